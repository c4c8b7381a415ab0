''' <summary>
''' Edits the shared stPreference record through a dialog. On load, loadForm copies its fields into
''' the checkboxes and text boxes. On OK, SaveForm copies the controls back and
''' CONTASST_BAS.WritePreference is called, then the dialog closes with OK. Cancel closes without
''' writing to stPreference, so changes made in the controls are dropped.
''' </summary>
Public Class frmPreference

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Saving runs before DialogResult is set, so stPreference has already been updated by the
        ' time the dialog closes with OK.
        Call SalvaeChiudiForm()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmPreference_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call loadForm()
    End Sub

    Private Sub loadForm()

        chkAUTOHOUR.Checked = stPreference.iAutoHour
        chkAUTOSAVE.Checked = stPreference.iAutoSave
        txtMin.Text = stPreference.iAutoSaveM
        txtPrefLoc.Text = stPreference.sPrefixLoc
        txtTZ.Text = stPreference.iTZOffset
        chkVIEWINFO.Checked = stPreference.iViewInfo
        ' The checkbox shows the inverse of iFreeRenum, and SaveForm inverts it back, so the two
        ' negations must stay paired.
        chkFREERENUM.Checked = (Not stPreference.iFreeRenum)
        chkEDQSO.Checked = stPreference.iEDQSO
        chkEDRSTD.Checked = stPreference.iEDRSTd
        chkEDDATE.Checked = stPreference.iEDDate
        chkEDHOUR.Checked = stPreference.iEDHour
        chkEDBAND.Checked = stPreference.iEDBand
        chkEDMODE.Checked = stPreference.iEDMode
        chkEDRST.Checked = stPreference.iEDRST
        chkEDMOLT.Checked = stPreference.iEDMolt
        chkEDNOTE.Checked = stPreference.iEDNote
        txtEditPRG.Text = stPreference.sEditPRG
        txtRapRST.Text = stPreference.sRapRST
        txtRapOpz.Text = stPreference.sRapOpz

    End Sub

    Private Sub SalvaeChiudiForm()
        ' SaveForm must run first, so that WritePreference is called only after stPreference holds
        ' the values from the controls.
        Call SaveForm()
        Call CONTASST_BAS.WritePreference()
    End Sub

    Private Sub SaveForm()

        stPreference.iAutoHour = chkAUTOHOUR.Checked
        stPreference.iAutoSave = chkAUTOSAVE.Checked
        ' Val returns 0 for text that does not start with a number, so "abc" saves 0 rather than
        ' failing, while "15min" saves 15.
        stPreference.iAutoSaveM = Val(Trim(txtMin.Text))
        stPreference.sPrefixLoc = Trim(txtPrefLoc.Text)
        stPreference.iTZOffset = Val(Trim(txtTZ.Text))

        stPreference.iEDQSO = chkEDQSO.Checked
        stPreference.iEDRSTd = chkEDRSTD.Checked
        stPreference.iEDDate = chkEDDATE.Checked
        stPreference.iEDHour = chkEDHOUR.Checked
        stPreference.iEDBand = chkEDBAND.Checked
        stPreference.iEDMode = chkEDMODE.Checked
        stPreference.iEDRST = chkEDRST.Checked
        stPreference.iEDMolt = chkEDMOLT.Checked
        stPreference.iEDNote = chkEDNOTE.Checked
        stPreference.sEditPRG = Trim(txtEditPRG.Text)

        stPreference.iViewInfo = chkVIEWINFO.Checked
        stPreference.iFreeRenum = Not chkFREERENUM.Checked
        stPreference.sRapRST = Trim(txtRapRST.Text)
        stPreference.sRapOpz = Trim(txtRapOpz.Text)

        ' The offset is clamped to -12..12 after parsing, so typing 14 stores 12 and typing -20
        ' stores -12.
        If stPreference.iTZOffset > 12 Then stPreference.iTZOffset = 12
        If stPreference.iTZOffset < -12 Then stPreference.iTZOffset = -12

    End Sub

End Class
