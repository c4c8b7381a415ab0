' Builds a contest log export in the REG1TEST text layout (header keys, a Remarks section, then
' semicolon-separated QSO records) from the shared contest data, the computed log and the values
' typed into the dialog. On load the band list is filled and every field is restored through
' leggiParametroFileProperty under section ExpEDIopt. On every close the same keys are saved back
' through scriviParametroFileProperty. OK runs ExecuteExport: it validates the input, computes the
' log and the square bonus, and writes the file. ExecuteExport also stores, keyed by the
' uppercased contest name, the exchange code or "NO"; on the next load ifEsportaCodiceExchange
' reads it to preset the exchange controls.
Imports System.Windows.Forms

Public Class frmExpEDI

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ExecuteExport()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close, whether from Cancel, the window's close box or the error path in
    ''' ExecuteExport, so edits are kept even when no export happened.
    ''' </summary>
    Private Sub frmExpEDI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        WriteOptions()
    End Sub

    Private Sub frmExpEDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetupForm()
    End Sub

    ''' <summary>
    ''' The band list must be filled before ReadOptions assigns cboBanda.Text, so a stored band can
    ''' match one of the listed items.
    ''' </summary>
    Sub SetupForm()

        LoadCboBanda()

        ReadOptions()

        setToolTip()

    End Sub

    ''' <summary>
    ''' A fixed list in a fixed order; the chosen text is written unchanged into the PBand line of
    ''' the export.
    ''' </summary>
    Sub LoadCboBanda()

        cboBanda.Items.Add("50 MHz")
        cboBanda.Items.Add("70 MHz")
        cboBanda.Items.Add("144 MHz")
        cboBanda.Items.Add("435 MHz")
        cboBanda.Items.Add("1,3 GHz")
        cboBanda.Items.Add("2,3 GHz")
        cboBanda.Items.Add("3,4 GHz")
        cboBanda.Items.Add("5,7 GHz")
        cboBanda.Items.Add("10  GHz")
        cboBanda.Items.Add("24  GHz")
        cboBanda.Items.Add("47  GHz")
        cboBanda.Items.Add("76  GHz")
        cboBanda.Items.Add("120 GHz")
        cboBanda.Items.Add("144 GHz")
        cboBanda.Items.Add("248 GHz")

    End Sub

    ''' <summary>
    ''' Restores each dialog field from the ExpEDIopt section using the same key names WriteOptions
    ''' saves. A few keys get a fallback from stGenData or stContestData instead of an empty string.
    ''' The stored exchange choice for the current contest is read last, through
    ''' ifEsportaCodiceExchange.
    ''' </summary>
    Sub ReadOptions()

        Dim sSection, sArg, sDefault As String
        Dim sTmp As String = ""

        ' Any runtime error jumps to the empty label at the end, so the remaining fields keep
        ' their designer values and nothing is reported.
        On Error GoTo ErrManageReadOptions


        sSection = "ExpEDIopt"

        sArg = "AutoHour"
        sDefault = ""
        ' Val of an empty or non-numeric value yields 0, so a missing AutoHour key sets
        ' stPreference.iAutoHour to 0.
        stPreference.iAutoHour = Val(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "DtGGIni"
        sDefault = ""
        txtGGIni.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "DtMMIni"
        sDefault = ""
        txtMMIni.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "DtYYYYIni"
        sDefault = ""
        txtAAAAIni.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "DtGGEnd"
        sDefault = ""
        txtGGEnd.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "DtMMEnd"
        sDefault = ""
        txtMMEnd.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "DtYYYYEnd"
        sDefault = ""
        txtAAAAEnd.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "Band"
        sDefault = ""
        cboBanda.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "Club"
        sDefault = ""
        txtCLUB.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "Cap"
        sDefault = ""
        txtCAP.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "Citta"
        sDefault = ""
        txtCitta.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "State"
        sDefault = ""
        txtNAZIONE.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "Phone"
        sDefault = ""
        txtTEL.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "bbs"
        sDefault = ""
        txtBBS.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "File"
        sDefault = ""
        txtExpFile.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "ConAddrA"
        sDefault = ""
        txtAddrContestA.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "ConAddrB"
        sDefault = ""
        txtAddrContestB.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        ' From here on, some keys pass profile values as sDefault (the address, name and call from
        ' stGenData; the equipment, power, antenna and height from stContestData) rather than an
        ' empty string.
        sArg = "txtResAddrA"
        sDefault = stGenData.sAddress
        txtResAddrA.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtResName"
        sDefault = stGenData.sName
        txtResName.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtResCall"
        sDefault = stGenData.sCall
        txtResCall.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtTX"
        sDefault = stContestData.sRxTx
        txtTX.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtRX"
        sDefault = ""
        txtRX.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtPWR"
        ' Str puts a leading space before a non-negative number, for example Str(100) gives "
        ' 100"; the Trim around the result removes it.
        sDefault = Str(stContestData.lWatt)
        txtPWR.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtAnt"
        sDefault = stContestData.sAntena
        txtAnt.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtHground"
        sDefault = ""
        txtHground.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtHsea"
        sDefault = Str(stContestData.sASL)
        txtHsea.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtRem1"
        sDefault = ""
        txtRem1.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        sArg = "txtRem2"
        sDefault = ""
        txtRem2.Text = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))


        'Esporta codice exchange
        If ifEsportaCodiceExchange(sTmp) = True Then

            ' The checkbox, label and text box are turned red together to highlight that a note
            ' exchange will be exported.
            chkExportNote.Checked = True
            chkExportNote.ForeColor = Color.Red
            txtPExch.ForeColor = Color.Red
            lblPExch.ForeColor = Color.Red
            txtPExch.Enabled = True

            ' With no code stored for this contest, the exchange box is prefilled from
            ' stPreference.sRapOpz, reduced to printable ASCII by sfClearCharNoASCII7.
            If sTmp = "" Then
                txtPExch.Text = sfClearCharNoASCII7(RTrim(stPreference.sRapOpz))
            Else
                txtPExch.Text = sTmp
            End If

        Else
            ' When the note export is off, the exchange box stays disabled but keeps any text it
            ' already holds.
            chkExportNote.ForeColor = Color.Black
            txtPExch.ForeColor = Color.Black
            lblPExch.ForeColor = Color.Black

            chkExportNote.Checked = False
            txtPExch.Enabled = False
        End If

        Exit Sub

ErrManageReadOptions:

    End Sub

    ''' <summary>
    ''' Decides whether the Note column should be exported as an exchange code. It returns True only
    ''' when ifColNoteUsata returns -1 and the value stored under the uppercased contest name is not
    ''' "NO". The ByRef argument is written only when that stored value is a real code, so callers
    ''' must preset it (ReadOptions passes an empty string) to tell the two True cases apart.
    ''' </summary>
    Function ifEsportaCodiceExchange(ByRef sCodPExchUsed As String) As Boolean

        Dim i As Integer
        Dim bRet As Boolean = False

        ' Starts as False, so the early exit below and the "NO" case both return False.
        ifEsportaCodiceExchange = bRet

        'C'è una colonna 'Note' usata, in cui POSSONO essere presenti informazioni da esportare ?
        i = ifColNoteUsata()

        Dim sSection, sArg, sDefault As String
        Dim sTmp As String = ""

        sSection = "ExpEDIopt"

        sArg = UCase(stContestData.sContest)
        sDefault = ""
        sTmp = Trim(leggiParametroFileProperty(sSection, sArg, sDefault))

        ' Any result other than -1 from ifColNoteUsata returns False at once, and sCodPExchUsed is
        ' left unchanged.
        If i <> -1 Then
            ifEsportaCodiceExchange = bRet
            Exit Function
        End If

        If i = -1 Then

            ' Three cases for the stored value: empty gives True with no code (for example a
            ' contest never exported yet), "NO" gives False, and any other text such as a section
            ' code gives True and passes that text back.
            If sTmp = "" Then
                'Esporta codice exchange
                bRet = True

            ElseIf sTmp = "NO" Then
                bRet = False

            ElseIf sTmp <> "NO" And sTmp <> "" Then
                'Esporta codice exchange
                bRet = True
                sCodPExchUsed = sTmp
            End If

        End If

        Return bRet

    End Function

    ''' <summary>
    ''' Walks the string one character at a time and builds a copy in which every character whose
    ''' Asc code is below 32 or above 126 becomes a space. CR (13) and LF (10) are kept as they are.
    ''' An empty input returns an empty string.
    ''' </summary>
    Function sfClearCharNoASCII7(ByVal sString As String) As String

        Dim i As Integer
        Dim sChr As String = ""
        Dim sTmp As String = ""

        For i = 1 To Len(sString)
            sChr = Mid(sString, i, 1)

            ' For example, an accented letter (Asc above 126) or a tab (Asc 9) becomes " ", while
            ' a CR/LF pair passes through unchanged.
            If (Asc(sChr) < 32) Or (Asc(sChr) > 126) Then

                If Asc(sChr) <> 10 And Asc(sChr) <> 13 Then
                    sChr = " "
                End If

            End If

            sTmp = sTmp & sChr

        Next i

        Return sTmp

    End Function

    ''' <summary>
    ''' Unchecking clears the exchange code. The next export then finds an empty txtPExch and stores
    ''' "NO" for this contest, so the option comes back unchecked on the next load.
    ''' </summary>
    Private Sub chkExportNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExportNote.Click

        If chkExportNote.Checked = False Then
            txtPExch.Text = ""
            txtPExch.Enabled = False
        Else
            txtPExch.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Saves every dialog field under ExpEDIopt with the keys ReadOptions reads. AutoHour and the
    ''' per-contest exchange key are not written here; ExecuteExport writes the exchange key. As in
    ''' ReadOptions, a runtime error ends the sub silently and skips the remaining keys.
    ''' </summary>
    Sub WriteOptions()

        Dim sSection, sArg, sValue As String

        On Error GoTo ErrManageWriteOptions

        sSection = "ExpEDIopt"

        sArg = "DtGGIni"
        sValue = Trim(txtGGIni.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "DtMMIni"
        sValue = Trim(txtMMIni.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "DtYYYYIni"
        sValue = Trim(txtAAAAIni.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "DtGGEnd"
        sValue = Trim(txtGGEnd.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "DtMMEnd"
        sValue = Trim(txtMMEnd.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "DtYYYYEnd"
        sValue = Trim(txtAAAAEnd.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "Band"
        sValue = Trim(cboBanda.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "Club"
        sValue = Trim(txtCLUB.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "Cap"
        sValue = Trim(txtCAP.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "Citta"
        sValue = Trim(txtCitta.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "State"
        sValue = Trim(txtNAZIONE.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "Phone"
        sValue = Trim(txtTEL.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "bbs"
        sValue = Trim(txtBBS.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "File"
        sValue = Trim(txtExpFile.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "ConAddrA"
        sValue = Trim(txtAddrContestA.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "ConAddrB"
        sValue = Trim(txtAddrContestB.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtResAddrA"
        sValue = Trim(txtResAddrA.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtResName"
        sValue = Trim(txtResName.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtResCall"
        sValue = Trim(txtResCall.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtTX"
        sValue = Trim(txtTX.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtRX"
        sValue = Trim(txtRX.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtPWR"
        sValue = Trim(txtPWR.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtAnt"
        sValue = Trim(txtAnt.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtHground"
        sValue = Trim(txtHground.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtHsea"
        sValue = Trim(txtHsea.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtRem1"
        sValue = Trim(txtRem1.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)

        sArg = "txtRem2"
        sValue = Trim(txtRem2.Text)
        scriviParametroFileProperty(sSection, sArg, sValue)


        Exit Sub

ErrManageWriteOptions:

    End Sub

    ''' <summary>
    ''' An empty path is replaced by ".edi" before it is passed to sfCercaFile. The text box changes
    ''' only when sfCercaFile returns a non-blank name, so a blank result leaves the old path.
    ''' </summary>
    Private Sub cmdSfoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSfoglia.Click

        Dim sFileName As String = ""

        sFileName = Trim(txtExpFile.Text)

        If sFileName = "" Then
            sFileName = ".edi"
        End If

        sFileName = sfCercaFile(sFileName, "All files (*.*)|*.*|Edi files (*.edi)|*.edi", False)

        If Trim(sFileName) <> "" Then
            txtExpFile.Text = sFileName
        End If

    End Sub

    ''' <summary>
    ''' Splits the points gained above the raw QSO points (lPointsFinal - lPointsQSO) evenly across
    ''' the WWL and special multipliers selected by iMultOption. It returns the per-multiplier value
    ''' and the total for each kind. lMultWWL and lMultSPE are ByRef, and the option that excludes a
    ''' kind sets that count to 0 in the caller's variable. Outputs for a kind that is not computed
    ''' are never assigned, so they keep whatever the caller passed in.
    ''' </summary>
    Sub SquareBonusCalc(ByVal iMultOption As Integer, ByRef lMultWWL As Long, ByRef lMultSPE As Long, ByVal lPointsQSO As Long, ByVal lPointsFinal As Long, ByRef lPointsXmultWWLOut As Long, ByRef lPointsXmultSPEOut As Long, ByRef lTotPointsWWLout As Long, ByRef lTotPointsSPEout As Long)

        Dim iCalcMultWWL, iCalcMultSPE As Integer
        Dim lTotMult As Long
        Dim lTotPoints As Long
        Dim lDiffPoints As Long
        Dim lDeltaPoints As Long

        On Error GoTo ErrManageManageSquareBonusCalc

        'Moltiplica per quale molt ?
        If iMultOption = 0 Then
            ' Option 0 counts only WWL multipliers, option 1 only special ones, and option 2 both.
            ' The count of the excluded kind is zeroed so it does not enter lTotMult.
            iCalcMultWWL = -1
            iCalcMultSPE = 0
            lMultSPE = 0
        End If

        If iMultOption = 1 Then
            iCalcMultWWL = 0
            iCalcMultSPE = -1
            lMultWWL = 0
        End If

        If iMultOption = 2 Then
            iCalcMultWWL = -1
            iCalcMultSPE = -1
        End If

        ' Options 3 and above produce no bonus: both totals are set to 0 and the per-multiplier
        ' outputs are left untouched.
        If iMultOption = 3 Or iMultOption > 3 Then
            iCalcMultWWL = 0
            iCalcMultSPE = 0
            lTotPointsWWLout = 0
            lTotPointsSPEout = 0
            Exit Sub
        End If

        'Elimino mult già lavorati
        lTotMult = lMultWWL + lMultSPE

        ' Exits when no multipliers are counted, which also prevents the division by zero on the
        ' next steps.
        If lTotMult = 0 Then
            lTotPointsWWLout = 0
            lTotPointsSPEout = 0
            Exit Sub
        End If

        lTotPoints = lPointsFinal - lPointsQSO
        ' Integer division. With option 2, 10 WWL and 3 special, lPointsQSO = 1000 and
        ' lPointsFinal = 14005: lTotPoints = 13005, lTotMult = 13, and lDiffPoints = 1000.
        lDiffPoints = lTotPoints \ lTotMult


        If iCalcMultWWL <> 0 Then
            lPointsXmultWWLOut = lDiffPoints
            lTotPointsWWLout = lDiffPoints * lMultWWL
        End If

        If iCalcMultSPE <> 0 Then
            lPointsXmultSPEOut = lDiffPoints
            lTotPointsSPEout = lDiffPoints * lMultSPE
        End If

        'Calcolo delta punteggio disponibile
        If iMultOption <> 3 Then

            ' The remainder lost to the integer division goes to the larger total, or to the
            ' special total when the two are equal. Continuing the example: 13005 - 10000 - 3000 =
            ' 5, so the WWL total becomes 10005 and the two totals add up exactly to lTotPoints.
            lDeltaPoints = lTotPoints - lTotPointsWWLout - lTotPointsSPEout

            If lDeltaPoints <> 0 Then
                If lTotPointsWWLout > lTotPointsSPEout Then
                    If lTotPointsWWLout > 0 Then
                        lTotPointsWWLout = lTotPointsWWLout + lDeltaPoints
                    End If
                Else
                    If lTotPointsSPEout > 0 Then
                        lTotPointsSPEout = lTotPointsSPEout + lDeltaPoints
                    End If
                End If
            End If

        End If

        Exit Sub

ErrManageManageSquareBonusCalc:

    End Sub

    ''' <summary>
    ''' Performs the whole export. It runs the checks (exchange code, file name, overwrite
    ''' confirmation, ifCheckVideoFields), and each failed check jumps to EndManageExecuteExport
    ''' with the dialog still open. Then it opens the file, calls ComputeLogGenerico to fill
    ''' stLogExp and lTotPoint, writes the header keys, computes the multiplier counts and the
    ''' bonus, writes the remarks, and writes the records selected by ifManageLogForREG1TEST.
    ''' </summary>
    Sub ExecuteExport()

        Dim i, j, iRet As Integer
        Dim sDateOut As String = ""
        Dim iFileNum As Integer
        Dim sCall, sDate, sTime, sNote, sLocat, sQrb, sMode, sRSTs As String
        Dim sMolt, sSentExch, sRSTd, sSPoint, sRProg, sPoint, sNoteLog As String
        Dim lWWL, lSPE, lPointWWL, lPointSPE, lTotWWL, lTotSPE, lTotPoint As Long
        Dim iMoltCfgSave As Integer
        Dim lQRBTot As Long
        Dim iTot As Integer
        Dim sFileOut As String
        Dim sTmpResCall As String = ""
        Dim stLogExp() As ContestLOGType

        ' The array gets MAX_REC + 1 slots (indexes 0 to MAX_REC), which ComputeLogGenerico then
        ' fills.
        ReDim stLogExp(MAX_REC)

        On Error GoTo ErrManageExecuteExport

        sFileOut = txtExpFile.Text

        'Check codice relativo al campo 'note' scelto
        If chkExportNote.Checked = True Then
            ' An export of the Note column requires an exchange code; this stops before any file
            ' is touched.
            If Trim(txtPExch.Text) = "" Then
                MsgBox("Digitare il codice di scambio usato nel contest.")
                GoTo EndManageExecuteExport
            End If
        End If

        'Check filename di esportazione
        If FileNameIsOk(sFileOut, ".EDI") <> -1 Then
            ' The export continues only when FileNameIsOk returns -1 for the path with the ".EDI"
            ' extension.
            GoTo EndManageExecuteExport
        End If

        'File già esiste, lo cancello ? 
        If FileExists(sFileOut) = True Then
            ' Answering No cancels the export; answering Yes continues, and opening the file for
            ' Output below replaces its contents.
            If MessageBox.Show("Il file " & Trim(sFileOut) & vbCrLf & "ESISTE !!! - Il suo contenuto sarà cancellato." & vbCrLf & vbCrLf & "Vuoi Continuare ?", "", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                GoTo EndManageExecuteExport
            End If
        End If

        'Controlli preliminari
        iRet = ifCheckVideoFields()

        ' ifCheckVideoFields returns 0 only when every required field and both dates are valid; it
        ' has already shown the message for the first failure.
        If iRet <> 0 Then
            GoTo EndManageExecuteExport
        End If

        'Apro il file di export
        iFileNum = FreeFile()
        FileOpen(iFileNum, sFileOut, OpenMode.Output)

        'Calcolo del log
        ComputeLogGenerico(stLogExp, lTotPoint)

        ' The header is written only after ComputeLogGenerico, because CToSc, CODXC and the QSO
        ' records read lTotPoint and stLogExp.
        PrintLine(iFileNum, "[REG1TEST;1]")

        Print(iFileNum, "TName=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(stContestData.sContest)))
        PrintLine(iFileNum, "")


        ' The return value is not checked here because ifCheckVideoFields has already validated
        ' both dates. The TDate value is written as start;end, each in the yyyymmdd form built by
        ' ifGetDate.
        iRet = ifGetDate(txtGGIni.Text, txtMMIni.Text, txtAAAAIni.Text, sDateOut)
        sDateOut = sDateOut & ";"

        Print(iFileNum, "TDate=")
        Print(iFileNum, sDateOut)

        iRet = ifGetDate(txtGGEnd.Text, txtMMEnd.Text, txtAAAAEnd.Text, sDateOut)
        Print(iFileNum, sDateOut)
        PrintLine(iFileNum, "")

        Print(iFileNum, "PCall=")
        Print(iFileNum, UCase(stGenData.sCall))
        PrintLine(iFileNum, "")

        Print(iFileNum, "PWWLo=")
        Print(iFileNum, UCase(stGenData.sLocator))
        PrintLine(iFileNum, "")

        'Scrivo info automatica in file ini (potrebbe essere modificato nell'intestazione del file sotto)
        If RTrim(txtPExch.Text) = "" Then
            ' An empty exchange box stores "NO", which ifEsportaCodiceExchange later reads as "do
            ' not export the note"; any other value is stored as the code to preset next time.
            sTmp = "NO"
        Else
            sTmp = sfClearCharNoASCII7(RTrim(txtPExch.Text))
        End If
        scriviParametroFileProperty("ExpEDIopt", UCase(Trim(stContestData.sContest)), sTmp)

        Print(iFileNum, "PExch=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtPExch.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "PAdr1=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtAddrContestA.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "PAdr2=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtAddrContestB.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "PSect=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(stContestData.sCategory)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "PBand=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(cboBanda.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "PClub=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtCLUB.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "RName=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtResName.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "RCall=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtResCall.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "RAdr1=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtResAddrA.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "RAdr2=")
        Print(iFileNum, "")
        PrintLine(iFileNum, "")

        Print(iFileNum, "RPoCo=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtCAP.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "RCity=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtCitta.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "RCoun=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtNAZIONE.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "RPhon=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtTEL.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "RHBBS=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtBBS.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "MOpe1=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtOper1.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "MOpe2=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtOper2.Text)))
        PrintLine(iFileNum, "")


        Print(iFileNum, "STXEq=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtTX.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "SPowe=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtPWR.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "SRXEq=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtRX.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "SAnte=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtAnt.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "SAntH=")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtHground.Text)) & ";")
        Print(iFileNum, sfClearCharNoASCII7(RTrim(txtHsea.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, "CQSOs=")
        Print(iFileNum, iQSOTot & ";")
        Print(iFileNum, "" & stContestData.rEndMolt)
        PrintLine(iFileNum, "")

        Print(iFileNum, "CQSOP=")
        Print(iFileNum, "" & rQRBTot)
        PrintLine(iFileNum, "")


        'Calcolo i molt QUADRATI WWL (per banda se >2)+ modo presi durante il contest

        iMoltCfgSave = stContestData.iMoltCfg

        ' ifCountSquare(0) is called once with iMoltCfg set to 0 and once with it set to 1, to get
        ' the WWL count and then the special count.
        stContestData.iMoltCfg = 0
        lWWL = ifCountSquare(0)
        iTot = CInt(lWWL)

        stContestData.iMoltCfg = 1
        lSPE = ifCountSquare(0)


        ' The saved setting must be restored before SquareBonusCalc, which receives
        ' stContestData.iMoltCfg as its option.
        stContestData.iMoltCfg = iMoltCfgSave
        lQRBTot = CLng(rQRBTot)


        ' Because lWWL and lSPE are passed ByRef, the count of a kind excluded by the option is 0
        ' when it is printed below in CWWLs or CExcs.
        SquareBonusCalc(stContestData.iMoltCfg, lWWL, lSPE, lQRBTot, lTotPoint, lPointWWL, lPointSPE, lTotWWL, lTotSPE)

        Print(iFileNum, "CWWLs=")
        ' Written as count;points per multiplier;1. For example, 10 squares at 1000 points each
        ' gives "10;1000;1".
        Print(iFileNum, "" & lWWL & ";" & lPointWWL & ";1")
        PrintLine(iFileNum, "")

        Print(iFileNum, "CWWLB=")
        Print(iFileNum, "" & lTotWWL)
        PrintLine(iFileNum, "")

        'Calcolo eventuali SPECIAL moltiplicatori presi durante il contest
        Print(iFileNum, "CExcs=")
        Print(iFileNum, "" & lSPE & ";" & lPointSPE & ";1")
        PrintLine(iFileNum, "")

        Print(iFileNum, "CExcB=")
        Print(iFileNum, "" & lTotSPE)
        PrintLine(iFileNum, "")

        '2° part. finale campo DX Capt...
        'Calcolo punti QSO x moltiplicatore DX Capt
        Print(iFileNum, "CDXCs=")
        ' The DX fields are always written with fixed zero values.
        Print(iFileNum, "0;0;1")
        PrintLine(iFileNum, "")

        Print(iFileNum, "CDXCB=")
        Print(iFileNum, "0")
        PrintLine(iFileNum, "")

        '3° part. finale campo Punteggio finale
        Print(iFileNum, "CToSc=")
        Print(iFileNum, "" & lTotPoint)
        PrintLine(iFileNum, "")


        '4° part. finale campo defin. QSO da moltiplicare
        Print(iFileNum, "CODXC=")
        ' Uses the record at index iBestQSO in stLogExp, so ComputeLogGenerico must have left that
        ' index pointing at a filled record.
        Print(iFileNum, Trim(stLogExp(iBestQSO).sCall) & ";" & Trim(stLogExp(iBestQSO).sLocat) & ";" & Trim(stLogExp(iBestQSO).sQrb))
        PrintLine(iFileNum, "")

        '5° part. finale campo note
        Print(iFileNum, "[Remarks]")
        PrintLine(iFileNum, "")

        Print(iFileNum, sfClearCharNoASCII7(Trim(txtRem1.Text)))
        PrintLine(iFileNum, "")

        Print(iFileNum, sfClearCharNoASCII7(Trim(txtRem2.Text)))
        PrintLine(iFileNum, "")


        'Estrago solo il log della banda che mi interessa x il file di trasferimento
        j = ifManageLogForREG1TEST(stLogExp, iTot)

        'Scrivo i QSO ed Import
        Print(iFileNum, "[QSORecords;" & j & "]")
        PrintLine(iFileNum, "")


        ' j, the value returned by ifManageLogForREG1TEST, is both the count in the [QSORecords;j]
        ' header and the number of records written from index 0. An empty selection writes only
        ' the header.
        For i = 0 To j - 1

            sDate = sfFormatDate(Trim(stLogExp(i).sDate), 3)

            sTime = sfFormatTime(Trim(stLogExp(i).sTime), 0)

            sCall = Trim(stLogExp(i).sCall)
            sMode = GetModeCode(Trim(stLogExp(i).sMode))
            ' The sent report comes from the record's sRSTd field and the received report from its
            ' sRST field, in that order in the output line.
            sRSTs = Trim(stLogExp(i).sRSTd)

            sSPoint = sfFormatProg(Trim(stLogExp(i).sQSONum))

            sRSTd = Trim(stLogExp(i).sRST)
            sRProg = sfFormatProg(Trim(stLogExp(i).sProg))

            If chkExportNote.Checked = True Then
                ' Only the first six characters of the note are exported as the received exchange.
                ' The full note is still written in the last field.
                sNote = Trim(Mid(stLogExp(i).sNote, 1, 6))
            Else
                sNote = ""
            End If

            sLocat = Trim(stLogExp(i).sLocat)
            sQrb = Trim(stLogExp(i).sQrb)
            sMolt = ""
            sSentExch = Trim(stLogExp(i).sMolt)
            sPoint = ""
            sNoteLog = Trim(stLogExp(i).sNote)


            ' Fifteen fields separated by semicolons. The multiplier and points fields are always
            ' empty, and sSentExch takes the record's sMolt value.
            Print(iFileNum, sDate & ";" & sTime & ";" & sCall & ";" & sMode & ";" & sRSTs & ";" & sSPoint & ";" & sRSTd & ";" & sRProg & ";" & sNote & ";" & sLocat & ";" & sQrb & ";" & sMolt & ";" & sSentExch & ";" & sPoint & ";" & sNoteLog)
            PrintLine(iFileNum, "")

        Next i

        sTmpResCall = " (User: " & stGenData.sCall & ")"

        sDateOut = "[END;CONTEST Assist by DRARIREN - version 6.0" & sTmpResCall & "]"

        Print(iFileNum, sDateOut)
        PrintLine(iFileNum, "")
        FileClose(iFileNum)

        ' The file has already been closed. A final score below 1 is only reported as a warning;
        ' the file stays written.
        If lTotPoint < 1 Then
            MsgBox("Export terminato con successo, ma attenzione problema nel calcolo del punteggio finale (CToSc)")
        Else
            MsgBox("Export terminato con successo.")
        End If

        If chkView.Checked = True Then
            ViewFile(sFileOut)
        End If
        Exit Sub

ErrManageExecuteExport:

        ' The export file is closed; closing the form then triggers FormClosing, which saves the
        ' options, and then the generic error is shown.
        ChiudiFile(iFileNum)
        Me.Close()
        MsgBox("Errore/ Function : ExecuteExportEDI")

EndManageExecuteExport:

        Exit Sub

    End Sub

    ''' <summary>
    ''' Returns 0 when every check passes. Otherwise it returns -1 after showing a message for the
    ''' first failing check: destination file, band, responsible call, contest address, start date,
    ''' then end date.
    ''' </summary>
    Function ifCheckVideoFields() As Integer
        Dim iRet As Integer
        Dim sData As String = ""

        ifCheckVideoFields = -1

        If Trim(txtExpFile.Text) = "" Then
            MsgBox("Dichiarare il file di destinazione !")
            GoTo EndManageIfCheckVideoFields
        End If


        If Trim(cboBanda.Text) = "" Then
            MsgBox("Dichiarare la banda !")
            GoTo EndManageIfCheckVideoFields
        End If


        If Trim(txtResCall.Text) = "" Then
            MsgBox("Dichiarare il nominativo !")
            GoTo EndManageIfCheckVideoFields
        End If

        ' Either of the two contest address lines is enough to pass this check.
        If Trim(txtAddrContestA.Text) = "" And Trim(txtAddrContestB.Text) = "" Then
            MsgBox("Dichiarare l'indirizzo del QTH usato nel contest !")
            GoTo EndManageIfCheckVideoFields
        End If


        'Check campi data
        iRet = ifGetDate(txtGGIni.Text, txtMMIni.Text, txtAAAAIni.Text, sData)

        If iRet <> 0 Then
            GoTo EndManageIfCheckVideoFields
        End If

        sData = ""
        iRet = ifGetDate(txtGGEnd.Text, txtMMEnd.Text, txtAAAAEnd.Text, sData)

        If iRet <> 0 Then
            GoTo EndManageIfCheckVideoFields
        End If

        ifCheckVideoFields = 0

        Exit Function

EndManageIfCheckVideoFields:

    End Function


    ''' <summary>
    ''' Checks a date given as separate day, month and year strings and returns 0 with sDateOut set
    ''' to year, month and day joined, or -1 after showing a message. The year needs at least four
    ''' characters after trimming. The day and month are left-padded with zeros and reduced to their
    ''' last two characters.
    ''' </summary>
    Function ifGetDate(ByVal sGG As String, ByVal sMM As String, ByVal sAAAA As String, ByRef sDateOut As String) As Integer
        Dim sWrkDate As String

        ifGetDate = -1

        If Len(Trim(sAAAA)) < 4 Then
            MsgBox("Digitare l' anno completo (4 cifre) !")
            Exit Function
        End If

        ' For example, day "7" and month "9" become "07" and "09", so sDateOut ends in "0907"
        ' after the four-digit year. A three-character day such as "123" would keep only "23".
        sGG = Microsoft.VisualBasic.Right("0000" & sGG, 2)
        sMM = Microsoft.VisualBasic.Right("0000" & sMM, 2)
        sAAAA = Microsoft.VisualBasic.Right("0000" & sAAAA, 4)

        sWrkDate = sGG & "-" & sMM & "-" & sAAAA

        ' IsDate parses the dd-mm-yyyy string under the current culture's rules, so an impossible
        ' day or month is rejected here.
        If Not IsDate(sWrkDate) Then
            MsgBox("Data non valida !")
            Exit Function
        End If

        sDateOut = sAAAA & sMM & sGG

        ifGetDate = 0

    End Function

    ''' <summary>
    ''' The comparison is case-insensitive because of the UCase. Any mode not listed, including an
    ''' empty one, maps to an empty string, so the mode field of that record is blank.
    ''' </summary>
    Public Function GetModeCode(ByVal sMode As String) As String

        sMode = UCase(sMode)

        Select Case sMode

            Case "SSB"
                GetModeCode = "1"

            Case "CW"
                GetModeCode = "2"

            Case "AM"
                GetModeCode = "5"

            Case "FM"
                GetModeCode = "6"

            Case "RTTY"
                GetModeCode = "7"

            Case "SSTV"
                GetModeCode = "8"

            Case "ATV"
                GetModeCode = "9"

            Case Else
                GetModeCode = ""

        End Select

    End Function

    ''' <summary>
    ''' Creates a new ToolTip each time it runs. The delays are in milliseconds: a tip stays visible
    ''' for 10 s, appears 0.1 s after hovering, and reappears 0.5 s after moving between controls.
    ''' The same "mandatory" text is set on both the exchange box and its label.
    ''' </summary>
    Private Sub setToolTip()

        Dim ctl As System.Windows.Forms.ToolTip = New System.Windows.Forms.ToolTip
        Dim s As String
        Dim sObblig As String

        ctl.AutoPopDelay() = 10000
        ctl.InitialDelay() = 100       'ritardo prima di far comparire tooltip
        ctl.ReshowDelay() = 500
        ctl.ShowAlways() = True

        'Tip obbligatorietà
        s = "L'export del campo 'Note' deve essere scelto quando il regolamento prevede che nel rapporto di ascolto venga scambiato oltre all'rst + progressivo + locatore anche un ulteriore codice (ad esempio il codice sezione, nel Contest delle Sezioni)." & vbCrLf & "In questo caso il codice ricevuto dal corrispondente durante il contest, si sarà dovuto inserire nella colonna 'Note' del log."
        sObblig = " Se si è scelto di esportare il campo 'Note' è obbligatorio digitare il 'Codice di scambio' usato (ad esempio nel Contest delle sezioni, il codice della propria sezione di appartenenza)."


        ctl.SetToolTip(chkExportNote, s)
        ctl.SetToolTip(txtPExch, sObblig)
        ctl.SetToolTip(lblPExch, sObblig)


    End Sub


End Class
