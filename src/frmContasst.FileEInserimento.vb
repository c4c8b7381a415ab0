' Reads and writes the contest log file and keeps the contest grid in step with the in-memory
' arrays. loadContestData fills the stContestData header and the stContest records from a text
' file, and SaveContestData writes them back in exactly the same line and field order. The grid
' handlers share colLeave, rowLeave, rowCurrent and gridIsLoading. CellLeave records the last cell
' left, and SetDefault uses that to fill blank cells once a call has been typed. AssegnaArray
' copies a row back into stContest, while DisplayRap and ComputeAzimut refresh the report and
' bearing panels. The editing-control handler uppercases typing and hooks keyboard shortcuts.
Imports System.IO
Partial Public Class frmContasst
    Inherits System.Windows.Forms.Form

    Public Sub loadContestData(ByVal sFileName As String)
        ' Any failure while reading jumps to ferror, so TOT_REC_COUNT keeps the 0 set below unless
        ' the whole file was read.
        On Error GoTo ferror
        Dim iFn As Integer
        Dim rc As Integer
        Dim sTmp As String
        Dim rTmp As Single
        ' Reset before the existence check: a missing file leaves the count at 0 and leaves
        ' stContest and stContestData untouched.
        TOT_REC_COUNT = 0
        '
        If FileExists(sFileName) Then
            '
            iFn = FreeFile
            ' The header is one value per line, read with LineInput in the order SaveContestData
            ' prints it; each assignment converts the line to the field's type.
            FileOpen(iFn, sFileName, OpenMode.Input)
            stContestData.sContest = LineInput(iFn)
            stContestData.iYear = LineInput(iFn)
            stContestData.sMonth = LineInput(iFn)
            stContestData.iBand = LineInput(iFn)
            stContestData.iFixed = LineInput(iFn)
            stContestData.iSingleOp = LineInput(iFn)
            stContestData.sCategory = LineInput(iFn)
            stContestData.iMoltCfg = LineInput(iFn)
            stContestData.sLocation = LineInput(iFn)
            stContestData.sProvince = LineInput(iFn)
            stContestData.sASL = LineInput(iFn)
            stContestData.sRxTx = LineInput(iFn)
            stContestData.lWatt = LineInput(iFn)
            stContestData.sAntena = LineInput(iFn)
            stContestData.sOperators = LineInput(iFn)
            ' Val parses the leading number with a dot as the decimal point and ignores a leading
            ' space, so " 1.5" gives 1.5; a blank or non-numeric line gives 0, which is raised to
            ' 1 below.
            stContestData.rEndMolt = Val(LineInput(iFn))
            If stContestData.rEndMolt < 1 Then
                stContestData.rEndMolt = 1
            End If

            stContestData.sContLocator = LineInput(iFn)
            '
            sTmp = LineInput(iFn)
            sTmp = LineInput(iFn)
            sTmp = LineInput(iFn)
            sTmp = LineInput(iFn)
            sTmp = LineInput(iFn)
            sTmp = LineInput(iFn)
            rTmp = LineInput(iFn)
            '
            ' Carica la struttura dei QSO
            For rc = 0 To MAX_REC
                If (Not EOF(iFn)) Then
                    ' Input reads one comma-separated field at a time and removes the surrounding
                    ' double quotes, so the fields must come in the same order SaveContestData
                    ' prints them.
                    Input(iFn, stContest(rc).iQSONum)
                    Input(iFn, stContest(rc).sRSTd)
                    Input(iFn, stContest(rc).sDate)
                    Input(iFn, stContest(rc).sTime)
                    Input(iFn, stContest(rc).sMhz)
                    Input(iFn, stContest(rc).sMode)
                    Input(iFn, stContest(rc).sCall)
                    Input(iFn, stContest(rc).sRST)
                    Input(iFn, stContest(rc).iProg)
                    Input(iFn, stContest(rc).sLocat)
                    Input(iFn, stContest(rc).sMolt)
                    Input(iFn, stContest(rc).lQRB)
                    Input(iFn, stContest(rc).lQRBTot)
                    Input(iFn, stContest(rc).sNote)
                End If
            Next
            ' The record count comes from iCalcolaRecordAttivi over the loaded array, not from the
            ' number of lines read.
            TOT_REC_COUNT = iCalcolaRecordAttivi(stContest)
            FileClose(iFn)
        End If
        Exit Sub
ferror:
        ChiudiFile(iFn)
        MsgBox("Errore /  Function : LoadContestData")
    End Sub
    '
    Public Sub SaveContestData(ByVal sFileName As String, ByVal iForce As Integer)
        On Error GoTo ferror
        Dim iFn As Integer
        Dim rc As Integer
        Dim TmpStr As String
        '
        If Trim(sFileName) = "" Then
            MsgBox("ATTENZIONE ! Nessun file di log definito.", MsgBoxStyle.Information)
            Exit Sub
        End If
        '
        If iSaved = 0 Or iForce Then
            Me.Cursor = Cursors.WaitCursor
            iFn = FreeFile()
            ' OpenMode.Output replaces any existing file, so the whole header and all records are
            ' rewritten on every save.
            FileOpen(iFn, sFileName, OpenMode.Output)
            ' Intestazione file
            PrintLine(iFn, stContestData.sContest)
            PrintLine(iFn, stContestData.iYear)
            PrintLine(iFn, stContestData.sMonth)
            PrintLine(iFn, stContestData.iBand)
            PrintLine(iFn, stContestData.iFixed)
            PrintLine(iFn, stContestData.iSingleOp)
            PrintLine(iFn, stContestData.sCategory)
            PrintLine(iFn, stContestData.iMoltCfg)
            PrintLine(iFn, stContestData.sLocation)
            PrintLine(iFn, stContestData.sProvince)
            PrintLine(iFn, stContestData.sASL)
            PrintLine(iFn, stContestData.sRxTx)
            PrintLine(iFn, stContestData.lWatt)
            PrintLine(iFn, stContestData.sAntena)
            PrintLine(iFn, stContestData.sOperators)
            ' Str puts a leading space before a non-negative number, so 1.5 becomes " 1.5". The
            ' comma-to-dot replacement keeps the decimal point a dot so that Val reads it back in
            ' loadContestData.
            TmpStr = Str(stContestData.rEndMolt)
            rc = ifSearchAndReplace(TmpStr, ",", ".")
            PrintLine(iFn, TmpStr)
            PrintLine(iFn, stContestData.sContLocator)
            ' Six empty lines plus "6.0" bring the header to the 24 lines that loadContestData
            ' consumes before the records.
            PrintLine(iFn, "")
            PrintLine(iFn, "")
            PrintLine(iFn, "")
            PrintLine(iFn, "")
            PrintLine(iFn, "")
            PrintLine(iFn, "")
            PrintLine(iFn, "6.0")
            ' Salva la struttura dei QSO
            TOT_REC_COUNT = iCalcolaRecordAttivi(stContest)
            ' Only the first TOT_REC_COUNT records are written, one line each: thirteen
            ' comma-terminated fields, then the note, in the same order loadContestData reads
            ' them. Text fields go between double quotes, so Input reads a comma in them back.
            For rc = 0 To TOT_REC_COUNT - 1
                ' Numeric fields (QSO number, progressive, QRB, QRB total) are written without
                ' quotes and read back into numeric fields by Input.
                Print(iFn, stContest(rc).iQSONum & ",")
                Print(iFn, addApici(stContest(rc).sRSTd) & ",")
                Print(iFn, addApici(stContest(rc).sDate) & ",")
                Print(iFn, addApici(stContest(rc).sTime) & ",")
                Print(iFn, addApici(stContest(rc).sMhz) & ",")
                Print(iFn, addApici(stContest(rc).sMode) & ",")
                Print(iFn, addApici(stContest(rc).sCall) & ",")
                Print(iFn, addApici(stContest(rc).sRST) & ",")
                Print(iFn, stContest(rc).iProg & ",")
                Print(iFn, addApici(stContest(rc).sLocat) & ",")
                Print(iFn, addApici(stContest(rc).sMolt) & ",")
                Print(iFn, stContest(rc).lQRB & ",")
                Print(iFn, stContest(rc).lQRBTot & ",")
                PrintLine(iFn, addApici(stContest(rc).sNote))
            Next rc
            FileClose(iFn)
            ' -1 marks the log as saved, so later calls with iForce = 0 skip writing until iSaved
            ' is set back to 0.
            iSaved = -1
            Me.Cursor = Cursors.Default
        End If
        Exit Sub
ferror:
        ChiudiFile(iFn)
        ' The error path also restores the cursor, so a failed save does not leave the wait cursor
        ' showing.
        Me.Cursor = Cursors.Default
        MsgBox("Error /Function : SaveContestData")
    End Sub

    Private Sub grdContest_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContest.CellLeave
        ' SetDefault compares these with COL_CALL and rowCurrent to tell whether the call cell was
        ' the one just left.
        colLeave = e.ColumnIndex
        rowLeave = e.RowIndex
    End Sub

    Private Sub grdContest_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContest.CellContentClick

    End Sub
    ''' <summary>
    ''' Defaults are filled only when the call cell (COL_CALL) has just been left on the current row
    ''' and is not blank; cells already filled are never overwritten.
    ''' </summary>
    Private Sub SetDefault(ByVal row As DataGridViewRow)
        ' Setta valori di default
        If colLeave = COL_CALL And rowLeave = rowCurrent And rowCurrent > 0 And Trim(row.Cells(COL_CALL).Value) <> "" Then
            ' Progressivo QSO
            If Trim(row.Cells(COL_QSONUM).Value) = "" Then
                ' The number comes from the previous record in stContest, not from the grid, so
                ' the previous row must already have been stored by AssegnaArray; for example,
                ' previous 41 gives 42.
                row.Cells(COL_QSONUM).Value = stContest(rowCurrent - 1).iQSONum + 1
            End If
            ' RST Inviato
            If Trim(row.Cells(COL_RSTD).Value) = "" Then
                row.Cells(COL_RSTD).Value = stContest(rowCurrent - 1).sRSTd
            End If
            ' Data
            If Trim(row.Cells(COL_DATE).Value) = "" Then
                row.Cells(COL_DATE).Value = stContest(rowCurrent - 1).sDate
            End If
            ' Ora
            If Trim(row.Cells(COL_TIME).Value) = "" Then
                If stPreference.iAutoHour <> 0 Then
                    ' With iAutoHour set, the time comes from ComputeUtcTime instead of being
                    ' copied from the previous QSO.
                    row.Cells(COL_TIME).Value = ComputeUtcTime()
                Else
                    row.Cells(COL_TIME).Value = stContest(rowCurrent - 1).sTime
                End If
            End If

            ' Mhz
            If Trim(row.Cells(COL_MHZ).Value) = "" Then
                row.Cells(COL_MHZ).Value = stContest(rowCurrent - 1).sMhz
            End If
            ' Mode
            If Trim(row.Cells(COL_MODE).Value) = "" Then
                row.Cells(COL_MODE).Value = stContest(rowCurrent - 1).sMode
            End If
            ' RST Ricevuto
            If Trim(row.Cells(COL_RST).Value) = "" Then
                row.Cells(COL_RST).Value = stContest(rowCurrent - 1).sRST
            End If
            ' Prefisso locator  
            If Trim(row.Cells(COL_LOC).Value) = "" Then
                ' The locator always starts from the preference prefix rather than the previous
                ' station's locator.
                row.Cells(COL_LOC).Value = stPreference.sPrefixLoc
            End If

        End If
        ' The first row has no previous record to copy, so fixed defaults are used instead.
        If colLeave = COL_CALL And rowLeave = rowCurrent And rowCurrent = 0 And Trim(row.Cells(COL_CALL).Value) <> "" Then
            ' Progressivo QSO
            If Trim(row.Cells(COL_QSONUM).Value) = "" Then
                row.Cells(COL_QSONUM).Value = "1"
            End If
            ' Mode
            If Trim(row.Cells(COL_MODE).Value) = "" Then
                row.Cells(COL_MODE).Value = "SSB"
            End If
            ' sRst is chosen after Mode has been filled, so the default SSB gives "59" and only a
            ' mode of exactly "CW" gives "599".
            Dim sRst As String
            ' RST 
            If Trim(row.Cells(COL_MODE).Value) = "CW" Then
                sRst = "599"
            Else
                sRst = "59"
            End If
            ' RST Inviato
            If Trim(row.Cells(COL_RSTD).Value) = "" Then
                row.Cells(COL_RSTD).Value = sRst
            End If
            ' Data
            If Trim(row.Cells(COL_DATE).Value) = "" Then
                ' Uses the local date from Now, formatted day-month-year, for example 05-03-2024.
                row.Cells(COL_DATE).Value = Format(Now(), "dd-MM-yyyy")
            End If
            ' Ora
            If Trim(row.Cells(COL_TIME).Value) = "" Then
                If stPreference.iAutoHour <> 0 Then
                    row.Cells(COL_TIME).Value = ComputeUtcTime()
                Else
                    ' Without automatic hour, the time cell gets the fixed text "00.00".
                    row.Cells(COL_TIME).Value = "00.00"
                End If
            End If

            ' Mhz
            If Trim(row.Cells(COL_MHZ).Value) = "" Then
                ' iBand 0 gives "144" and 2 gives "430"; any other value leaves the MHz cell
                ' blank.
                sTmp = ""
                Select Case stContestData.iBand
                    Case 0
                        sTmp = "144"
                    Case 2
                        sTmp = "430"
                End Select
                row.Cells(COL_MHZ).Value = sTmp
            End If

            ' RST Ricevuto
            If Trim(row.Cells(COL_RST).Value) = "" Then
                row.Cells(COL_RST).Value = sRst
            End If
            ' Prefisso locator  
            If Trim(row.Cells(COL_LOC).Value) = "" Then
                row.Cells(COL_LOC).Value = stPreference.sPrefixLoc
            End If
        End If
    End Sub
    Private Sub DisplayRap(ByVal row As DataGridViewRow)
        On Error GoTo ferror
        Dim iLen As Integer
        Dim sRap As String
        ' Mostra il rapporto se richiesto
        If gridIsLoading = False Then
            If fraRapporto.Visible = True Then
                lblRptRst.Text = stPreference.sRapRST
                ' Pads with zeros and then keeps the last 3 digits below 1000, or the last 4
                ' otherwise: 7 becomes "00007" and then "007", and 1234 becomes "00001234" and
                ' then "1234".
                sRap = "0000" & row.Cells(COL_QSONUM).Value
                If Val(row.Cells(COL_QSONUM).Value) < 1000 Then
                    iLen = 3

                Else
                    iLen = 4

                End If
                lblRptProg.Text = sRap.Substring(sRap.Length - iLen, iLen)
                lblRptLoc.Text = stGenData.sLocator
                lblRptOpz.Text = stPreference.sRapOpz
            End If
        End If
        Exit Sub
' Any error just ends the method, with no message and the labels left as they were.
ferror:
    End Sub
    ' Gestione di inizializzazione edit Text dalla griglia SPREAD
    Private Sub grdContest_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles grdContest.EditingControlShowing
        ' Rende maiuscole le colonne testo
        If TypeOf e.Control Is TextBox Then
            ' Every TextBox editor in the grid types in uppercase, not only the four columns
            ' handled below.
            DirectCast(e.Control, TextBox).CharacterCasing = CharacterCasing.Upper
        End If
        If (grdContest.CurrentCell.ColumnIndex = COL_CALL _
              Or grdContest.CurrentCell.ColumnIndex = COL_PROG _
              Or grdContest.CurrentCell.ColumnIndex = COL_NOTE _
              Or grdContest.CurrentCell.ColumnIndex = COL_LOC) And Not (e.Control Is Nothing) Then
            ' Call, Prog ricevuto, Locatore and Note are assumed to edit through a TextBox.
            Dim ctrTb As TextBox = DirectCast(e.Control, TextBox)
            ' The grid reuses its editing control, so the handler is removed before it is added to
            ' keep one KeyDown subscription per control.
            RemoveHandler ctrTb.KeyDown, AddressOf TextBoxGrid_KeyDown
            AddHandler ctrTb.KeyDown, New KeyEventHandler(AddressOf TextBoxGrid_KeyDown)
        End If
    End Sub

    Private Sub TextBoxGrid_KeyDown(sender As Object, e As KeyEventArgs)
        ' Ctrl+F1, F2 and F3 move to the note column and open GetFormHlpLog with 0, 1 or 2; only
        ' Ctrl+F1 also sets CurrentCell first. Setting Handled stops the key from reaching the
        ' editor.
        If My.Computer.Keyboard.CtrlKeyDown = True Then
            If e.KeyCode = Keys.F1 Then
                grdContest.CurrentCell = grdContest.Rows(rowCurrent).Cells(COL_NOTE)
                PosizionaSuColonna(COL_NOTE)
                Call GetFormHlpLog(0, True)
                e.Handled = True
            End If
            If e.KeyCode = Keys.F2 Then
                PosizionaSuColonna(COL_NOTE)
                Call GetFormHlpLog(1, True)
                e.Handled = True
            End If
            If e.KeyCode = Keys.F3 Then
                PosizionaSuColonna(COL_NOTE)
                Call GetFormHlpLog(2, True)
                e.Handled = True
            End If
        End If
        ' F5 works with or without Ctrl.
        If e.KeyCode = Keys.F5 Then
            ClearTimeERiposiziona()
            e.Handled = True
        End If
    End Sub
    Private Sub AssegnaArray(ByVal rowIndex As Integer, ByVal row As DataGridViewRow)
        ' Skipped while the grid is being filled from stContest, so loading never writes back into
        ' the array it reads from.
        If gridIsLoading = False Then
            ' Val turns a blank or non-numeric QSO number into 0.
            stContest(rowIndex).iQSONum = Val(row.Cells(COL_QSONUM).Value)
            stContest(rowIndex).sRSTd = row.Cells(COL_RSTD).Value
            stContest(rowIndex).sDate = row.Cells(COL_DATE).Value
            stContest(rowIndex).sTime = row.Cells(COL_TIME).Value
            stContest(rowIndex).sMhz = row.Cells(COL_MHZ).Value
            stContest(rowIndex).sMode = row.Cells(COL_MODE).Value
            stContest(rowIndex).sCall = row.Cells(COL_CALL).Value
            stContest(rowIndex).sRST = row.Cells(COL_RST).Value
            ' Se il numero progressivo e' vuoto lo mette a '0'
            If IsNumeric(row.Cells(COL_PROG).Value) Then
                stContest(rowIndex).iProg = Val(row.Cells(COL_PROG).Value)
            Else
                stContest(rowIndex).iProg = 0
                row.Cells(COL_PROG).Value = 0
            End If
            stContest(rowIndex).sLocat = row.Cells(COL_LOC).Value
            stContest(rowIndex).sMolt = row.Cells(COL_MOLT).Value
            stContest(rowIndex).lQRB = Val(row.Cells(COL_QRB).Value)
            stContest(rowIndex).lQRBTot = Val(row.Cells(COL_QRBTOT).Value)
            stContest(rowIndex).sNote = row.Cells(COL_NOTE).Value
        End If

    End Sub
    Private Sub ComputeAzimut(ByVal sDXLoc As String, ByVal row As DataGridViewRow)
        Dim sCall As String = ""
        Dim rAzimutDE As Single
        Dim rAzimutDX As Single
        Dim iRetDE As Integer
        Dim iRetDX As Integer
        ' Does nothing while the grid is loading, so bulk filling does not refresh the bearing
        ' panel for every row.
        If gridIsLoading = False Then
            If row IsNot Nothing Then
                ' row may be Nothing; the call then stays empty and the panel shows "St. DX"
                ' instead.
                sCall = Trim(row.Cells(COL_CALL).Value)
            End If

            ' The other station's locator must be non-blank and the azimuth panel visible;
            ' otherwise none of the panel fields change.
            If Trim(sDXLoc) <> "" And fraAzimut.Visible = True Then
                txtAntQsoLocator.Text = UCase(sDXLoc)
                Dim sDE As String
                Dim sDX As String
                sDE = UCase(stGenData.sLocator)
                sDX = UCase(sDXLoc)
                ' Both locators are uppercased before they are checked, so lowercase input is
                ' accepted.
                LocatorToXY(sDE, iRetDE, 0, 0)
                LocatorToXY(sDX, iRetDX, 0, 0)
                ' Bearings are computed only when neither LocatorToXY result equals 1; otherwise
                ' both stay 0 and 0° is shown.
                If iRetDE <> 1 And iRetDX <> 1 Then
                    ' rAzimutDE is the bearing from the own locator to the other station, and
                    ' rAzimutDX is the reverse bearing.
                    CalcolaAzimut(sDE, sDX, rAzimutDE)
                    CalcolaAzimut(sDX, sDE, rAzimutDX)
                End If
                ' ChrW(176) is the degree sign appended to each bearing.
                txtAntMyAzimut.Text = rAzimutDE & ChrW(176)
                txtAntMyLocator.Text = stGenData.sLocator
                txtAntMyCall.Text = stGenData.sCall
                If sCall <> "" Then
                    txtAntQsoCall.Text = sCall
                Else
                    txtAntQsoCall.Text = "St. DX"
                End If
                txtAntQsoAzimut.Text = rAzimutDX & ChrW(176)

            End If

        End If

    End Sub

    Private Sub SalvaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaToolStripMenuItem.Click
        ' Passes -1, the value VB gives True as an Integer, the same flag form that iSaved and
        ' iForce use in SaveContestData.
        Salva(-1)
    End Sub
End Class
