''' <summary>
''' Lets the user edit two shared records, stGenData (station details) and stContestData (contest
''' settings), through text boxes and radio-button groups. On load, each stored value is copied into
''' its control, and the integer codes pick which option button is checked. OK refuses a blank
''' callsign; otherwise it copies the trimmed values back, writes the general data with
''' WriteGenData, sets iSaved to 0 and closes with DialogResult OK. Cancel closes without copying
''' anything back, so both records keep their earlier values.
''' </summary>
Public Class frmContData

    ''' <summary>
    ''' Band codes stored in stContestData.iBand; each maps to one optBand button in both
    ''' directions.
    ''' </summary>
    Const B_VHF = 0
    Const B_SHF = 1
    Const B_UHF = 2
    Const B_EHF = 3

    ''' <summary>
    ''' Fixed/portable codes stored in iFixed.
    ''' </summary>
    Const M_FIX = -1
    Const M_PORT = 0

    ''' <summary>
    ''' Single/multi-operator codes stored in iSingleOp.
    ''' </summary>
    Const M_SINGOP = -1
    Const M_MULTOP = 0

    ''' <summary>
    ''' Multiplier configuration codes stored in iMoltCfg, matching optMoltCfg0 through optMoltCfg3
    ''' in order.
    ''' </summary>
    Const MOLT_QUADRATONI = 0
    Const MOLT_AGGIUNTIVI = 1
    Const MOLT_QUADRATONI_PIU_AGGIUNTIVI = 2
    Const MOLT_NESSUNO = 3

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Trim makes a callsign of only spaces count as empty; Exit Sub leaves the dialog open
        ' with nothing saved.
        If Trim(txtDatGenCALL.Text) = "" Then
            MessageBox.Show("ATTENZIONE! Il Nominativo è un dato obbligatorio", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Saving runs before DialogResult is set, so the caller sees updated records as soon as
        ' the dialog returns OK.
        SalvaeChiudiForm()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmContData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGenData()
        LoadContestData()
    End Sub
    Public Sub LoadGenData()

        txtDatGenNAME.Text = stGenData.sName
        txtDatGenCALL.Text = stGenData.sCall
        txtDatGenADDRESS.Text = stGenData.sAddress
        txtDatGenPROV.Text = stGenData.sProvince
        txtDatGenLOCATOR.Text = stGenData.sLocator

    End Sub
    Public Sub LoadContestData()
        txtContCONTEST.Text = stContestData.sContest
        txtContYEAR.Text = stContestData.iYear
        txtContMONTH.Text = stContestData.sMonth
        txtContCATEGORY.Text = stContestData.sCategory

        ' A stored code outside 0 to 3 matches no Case, so this Select checks no band button.
        Select Case (stContestData.iBand)
            Case B_VHF
                optBandVHF.Checked = True
            Case B_SHF
                optBandSHF.Checked = True
            Case B_UHF
                optBandUHF.Checked = True
            Case B_EHF
                optBandEHF.Checked = True
        End Select

        Select Case (stContestData.iFixed)
            Case M_FIX
                optFixPortFIX.Checked = True
            Case M_PORT
                optFixPortPORT.Checked = True
        End Select

        Select Case (stContestData.iSingleOp)
            Case M_SINGOP
                optSingMulSINGOP.Checked = True
            Case M_MULTOP
                optSingMulMULTOP.Checked = True
        End Select

        Select Case (stContestData.iMoltCfg)
            Case MOLT_QUADRATONI
                optMoltCfg0.Checked = True
            Case MOLT_AGGIUNTIVI
                optMoltCfg1.Checked = True
            Case MOLT_QUADRATONI_PIU_AGGIUNTIVI
                optMoltCfg2.Checked = True
            Case MOLT_NESSUNO
                optMoltCfg3.Checked = True
        End Select

        txtContLOCATION.Text = stContestData.sLocation
        txtContCONT_LOCATOR.Text = stContestData.sContLocator
        txtContPROV.Text = stContestData.sProvince
        txtContASL.Text = stContestData.sASL
        txtContRXTX.Text = stContestData.sRxTx
        txtContWATT.Text = stContestData.lWatt
        txtContANTENA.Text = stContestData.sAntena

        txtContOPERATORS.Text = stContestData.sOperators
        txtContENDMOLT.Text = stContestData.rEndMolt
    End Sub

    Public Sub SaveGenData()
        stGenData.sName = Trim(txtDatGenNAME.Text)
        stGenData.sCall = Trim(txtDatGenCALL.Text)
        stGenData.sAddress = Trim(txtDatGenADDRESS.Text)
        stGenData.sProvince = Trim(txtDatGenPROV.Text)
        stGenData.sLocator = Trim(txtDatGenLOCATOR.Text)

    End Sub

    Public Sub SaveContestData()
        stContestData.sContest = Trim(txtContCONTEST.Text)
        ' Val reads the leading number and ignores trailing text, so "12abc" gives 12 and an empty
        ' box gives 0.
        stContestData.iYear = Val(Trim(txtContYEAR.Text))
        stContestData.sMonth = Trim(txtContMONTH.Text)

        ' If no band button is checked, iBand keeps its previous value.
        If optBandVHF.Checked Then
            stContestData.iBand = B_VHF
        End If

        If optBandSHF.Checked Then
            stContestData.iBand = B_SHF
        End If

        If optBandUHF.Checked Then
            stContestData.iBand = B_UHF
        End If

        If optBandEHF.Checked Then
            stContestData.iBand = B_EHF
        End If

        ' The Else makes any state other than FIX checked store M_PORT, so iFixed always gets a
        ' value; iSingleOp below works the same way.
        If optFixPortFIX.Checked Then
            stContestData.iFixed = M_FIX
        Else
            stContestData.iFixed = M_PORT
        End If

        If optSingMulSINGOP.Checked Then
            stContestData.iSingleOp = M_SINGOP
        Else
            stContestData.iSingleOp = M_MULTOP
        End If

        If optMoltCfg0.Checked Then
            stContestData.iMoltCfg = MOLT_QUADRATONI
        End If
        If optMoltCfg1.Checked Then
            stContestData.iMoltCfg = MOLT_AGGIUNTIVI
        End If
        If optMoltCfg2.Checked Then
            stContestData.iMoltCfg = MOLT_QUADRATONI_PIU_AGGIUNTIVI
        End If
        If optMoltCfg3.Checked Then
            stContestData.iMoltCfg = MOLT_NESSUNO
        End If

        stContestData.sLocation = Trim(txtContLOCATION.Text)
        stContestData.sContLocator = Trim(txtContCONT_LOCATOR.Text)
        stContestData.sProvince = Trim(txtContPROV.Text)
        ' sASL is stored as the text of the Val result, so "150 m" becomes "150" and non-numeric
        ' input becomes "0".
        stContestData.sASL = "" & Val(Trim(txtContASL.Text))
        stContestData.sRxTx = Trim(txtContRXTX.Text)
        stContestData.lWatt = Val(Trim(txtContWATT.Text))
        stContestData.sAntena = Trim(txtContANTENA.Text)

        stContestData.sOperators = Trim(txtContOPERATORS.Text)
        stContestData.sCategory = Trim(txtContCATEGORY.Text)

        ' ricerca della virgola
        Dim sNumero As String
        sNumero = Trim(txtContENDMOLT.Text)
        ' Val reads only a period as the decimal separator: without this swap, "1,5" would become
        ' 1 instead of 1.5.
        ifSearchAndReplace(sNumero, ",", ".")

        stContestData.rEndMolt = Val(sNumero)

    End Sub

    ''' <summary>
    ''' Only the general data is written out here; the contest data is only copied into
    ''' stContestData.
    ''' </summary>
    Public Sub SalvaeChiudiForm()
        SaveGenData()
        WriteGenData()

        SaveContestData()
        iSaved = 0
    End Sub

    Private Sub txtDatGenCall_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatGenCALL.TextChanged
        ' The label turns red while the callsign is blank, matching the check done in
        ' OK_Button_Click.
        If Trim(txtDatGenCALL.Text) = "" Then
            lblNominativo.ForeColor = Color.Red
        Else
            lblNominativo.ForeColor = Color.Black
        End If
    End Sub
End Class
