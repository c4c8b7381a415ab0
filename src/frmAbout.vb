' Shows the program's about dialog. On load it fills the labels and text boxes with a fixed
' version and build, the name, licence and author texts returned by deCriptString, and a list of
' the settings file, help log file and product version. OK sets DialogResult.OK and closes the
' form. Double-clicking the form makes panInfo visible, and nothing here hides it again.
Partial Public Class frmAbout

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmAbout_DoubleClick(sender As Object, e As System.EventArgs) Handles Me.DoubleClick
        Me.panInfo.Visible = True
    End Sub

    Private Sub frmAbout_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim descrizione As String
        Dim autore As String
        Dim licenza As String
        Dim sAppName As String

        ' Version and build are fixed literals, separate from Application.ProductVersion shown
        ' below, so the two versions can differ.
        lblVersione.Text = "Versione " & "6.0"
        lblBuild.Text = "     (build : " & "20180608" & ")"

        'dettagli Freeware
        sAppName = deCriptString("Q09OVEVTVCBBc3Npc3Q=")
        ' Each shown text is whatever deCriptString returns for its argument.
        autore = deCriptString("SUszU0NBLCBHaWFuZnJhbmNvIENhbGxpbm8=")
        licenza = deCriptString("UXVlc3RvIHByb2dyYW1tYSDDqCBkaSBwdWJibGljbyBkb21pbmlvIGUgcHXDsiBlc3NlcmUgZGlzdHJpYnVpdG8gbGliZXJhbWVudGUuIElsIHByb2dyYW1tYSBOT04gcHXDsiBlc3NlcmUgdXNhdG8gcGVyIHNjb3BvIGNvbW1lcmNpYWxlLiBM4oCZYXV0b3JlIG5vbiBzaSBhc3N1bWUgYWxjdW5hIHJlc3BvbnNhYmlsaXTDoCBzdSBldmVudHVhbGkgbWFsZnVuemlvbmFtZW50aS4gU29ubyBncmFkaXRlIHNlZ25hbGF6aW9uaSBlL28gc3VnZ2VyaW1lbnRp")
        ' Without a border the text box reads like a label.
        Me.txtShare.BorderStyle = BorderStyle.None

        Me.lblNamePRG.Text = sAppName
        ' Licence first, then a blank line, then the author.
        descrizione = licenza + vbCrLf + vbCrLf + autore
        Me.txtShare.Text = descrizione
        Me.txtPropertyfile.Text = "File di settings : " & CONTASST_BAS.sIniFileName & vbCrLf
        ' Lines append to the text set above, each ending in vbCrLf, so their order is the display
        ' order.
        Me.txtPropertyfile.Text = Me.txtPropertyfile.Text + "Helplog  : " & CONTASST_BAS.sCurrentHelplogFileName & vbCrLf
        Me.txtPropertyfile.Text = Me.txtPropertyfile.Text + "Versione  : " & Application.ProductVersion & vbCrLf
    End Sub

End Class
