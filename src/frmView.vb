''' <summary>
''' Dialog that, on load, joins entries 0 through 40 of CONTASST_BAS.sView into one block of text
''' and shows it in txtView; OK closes it with an OK result.
''' </summary>
Public Class frmView

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmView_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Dim i As Integer
        Dim s As String = ""
        ' The bounds are inclusive, giving 41 lines, and each one is followed by CRLF, so the text
        ' ends with a line break.
        For i = 0 To 40
            s = s & CONTASST_BAS.sView(i) & vbCrLf
        Next
        txtView.Text = s

    End Sub
End Class
