' Handles the commands and grid events of the contest-log form, keeping the grid grdContest and
' the record array stContest in step. Cell validation checks each edit; RowValidated then computes
' the row's distance (QRB) and running total and hands the row to AssegnaArray. Deletion,
' renumbering and recalculation rework the array and reload the grid. The shared iSaved flag (-1
' saved, 0 unsaved) drives the status light and blocks open, new and help-log transfer while
' changes are unsaved, and rigaConfermata marks a row that is still unconfirmed. File, export,
' statistics and help-log commands stop the autosave timer around their work, and call-sign
' searches fill a notification panel and three help-log result rows that can be copied into the
' Locatore cell.
Imports WindowsApplication1.CONTASST_BAS
Imports WindowsApplication1.contasstNewModule


Partial Public Class frmContasst
    Inherits System.Windows.Forms.Form

    Private Sub ApriMenu_Click(sender As System.Object, e As System.EventArgs) Handles ApriMenu.Click

        ' The unsaved check runs before the timer is stopped, so an early exit leaves the autosave
        ' timer as it was.
        If MessaggioContestNONsalvato() Then Exit Sub
        SetTimerOff()
        NotificaRigaNonConfermata()
        Dim sNewFileName As String = sfCercaFile("", "All files (*.*)|*.*|Contest files (*.gfc)|*.gfc", True)
        ' A blank path, such as from a cancelled dialog, keeps the current file and its data. The
        ' timer is restarted on both branches.
        If Trim(sNewFileName) <> "" Then
            sCurrentContestFileName = sNewFileName
            lblFileCorrente.Text = sCurrentContestFileName
            loadCurrentContestFile()
        End If
        SetTimer()

    End Sub

    Public Sub PrintDebugStatusBar(etichetta As String)
    End Sub

    Private Sub grdContest_RowValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContest.RowValidated

        ' The QRB computation writes into the row first, so the values are already in the cells
        ' when AssegnaArray receives the row. Both calls use rowCurrent rather than e.RowIndex.
        ProcessLocator(rowCurrent, grdContest.Rows(rowCurrent))
        AssegnaArray(rowCurrent, grdContest.Rows(rowCurrent))
        AccendiSemaforo()
        ' Edit-column colours are reset only for a row that GetFormHlpLog or other code marked
        ' unconfirmed. The row then counts as confirmed again.
        If rigaConfermata = False Then ReimpostaColoreColonneEdit(rowCurrent)
        rigaConfermata = True
    End Sub

    Private Sub grdContest_RowValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdContest.RowValidating
    End Sub

    Private Sub lblStatusBar_Click(sender As System.Object, e As System.EventArgs) Handles lblStatusBar.Click

    End Sub

    Private Sub ChiudiMenu_Click(sender As System.Object, e As System.EventArgs) Handles ChiudiMenu.Click
        Esci()
    End Sub


    Private Sub NuovoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoToolStripMenuItem.Click

        If MessaggioContestNONsalvato() Then Exit Sub
        SetTimerOff()
        NotificaRigaNonConfermata()
        Dim sNewFileName As String = sfCercaFile(".gfc", "All files (*.*)|*.*|Contest files (*.gfc)|*.gfc", False)
        ' A new file must pass FileNameIsOk with the .GFC extension, be non-blank and not exist
        ' yet. An existing file is refused, so it is never overwritten here.
        If FileNameIsOk(sNewFileName, ".GFC") <> 0 Then
            If Trim(sNewFileName) <> "" Then
                If FileExists(sNewFileName) = False Then
                    sCurrentContestFileName = sNewFileName
                    lblFileCorrente.Text = sCurrentContestFileName
                    SetNewContestFile()

                    ' After the reset, focus goes to the Call cell of the first row, ready for the
                    ' first QSO.
                    grdContest.CurrentCell = grdContest.Rows(0).Cells(COL_CALL)
                Else
                    MsgBox("IL FILE SPECIFICATO ESISTE, non è possibile procedere.")
                End If

            End If
        End If
        SetTimer()

    End Sub

    Private Sub SetNewContestFile()
        ' gridIsLoading is raised only while the data and grid are cleared, and lowered right
        ' after.
        gridIsLoading = True
        ClearContestDataAndGrid()
        gridIsLoading = False
        ' Recomputing rQRBTot from the cleared array and setting iSaved to -1 gives the new file a
        ' starting total and marks it as saved.
        GetQRBTot()
        iSaved = -1
    End Sub

    Private Sub AccendiSemaforo()

        ' With iSaved at -1 the lit light is hidden and the off light shown. Any other value shows
        ' the red-dot image.
        If iSaved = -1 Then
            lblSemaforo.Visible = False
            lblSemaforoSpento.Visible = True
        Else
            lblSemaforo.Image = lblPuntorosso.Image
            lblSemaforo.Visible = True
            lblSemaforoSpento.Visible = False

        End If

    End Sub

    Private Sub grdContest_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles grdContest.KeyPress
    End Sub

    Private Sub cmdExit_Click(sender As System.Object, e As System.EventArgs) Handles cmdExit.Click
        Esci()
    End Sub

    Private Sub cmdSave_Click(sender As System.Object, e As System.EventArgs) Handles cmdSave.Click
        Salva()
    End Sub

    ''' <summary>
    ''' iforce is passed straight to SaveContestData. Manual saves use -1, while autosave and
    ''' refresh pass 0.
    ''' </summary>
    Private Sub Salva(Optional iforce As Integer = -1)
        SaveContestData(sCurrentContestFileName, iforce)
        iSaved = -1
        lblSemaforo.Image = lblImageComplete.Image
    End Sub

    Private Sub Esci()
        Application.Exit()
    End Sub

    ''' <summary>
    ''' rQRBTot is a running total shared with GetQRBTot and ReCalculate, and ifComputeQRB returning
    ''' 0 counts as success. For example, with rQRBTot at 350 and a new row at 120 km whose QRBTOT
    ''' cell is still below 1, the row gets QRB 120 and QRBTOT 470.
    ''' </summary>
    Public Sub ProcessLocator(ByVal rowIndex As Integer, ByVal row As DataGridViewRow)
        Dim rMolt As Single : Dim rQrb As Single
        Dim sLocDa As String = stGenData.sLocator : Dim sLocA As String
        sLocA = Trim(row.Cells(COL_LOC).Value)
        rMolt = rGetMoltFactor(Trim(row.Cells(COL_MOLT).Value))
        If ifComputeQRB(sLocDa, sLocA, -1, rQrb, rMolt) = 0 Then
            row.Cells(COL_QRB).Value = rQrb
            ' Only a row with no total yet (QRBTOT below 1) adds to rQRBTot, so validating the
            ' same row again does not count its distance twice.
            If row.Cells(COL_QRBTOT).Value < 1 Then
                rQRBTot = rQRBTot + rQrb
                row.Cells(COL_QRBTOT).Value = rQRBTot
            End If
        Else
            ' When the QRB cannot be computed, both distance cells are zeroed. A zero QRBTOT lets
            ' a later successful validation add the row to the total.
            row.Cells(COL_QRB).Value = 0
            row.Cells(COL_QRBTOT).Value = 0
        End If


    End Sub

    ''' <summary>
    ''' The total is taken as the largest lQRBTot in the whole array, not a sum. ReCalculate stores
    ''' a running sum in lQRBTot, so the largest value is the total reached so far, and
    ''' ProcessLocator continues from it.
    ''' </summary>
    Public Sub GetQRBTot()
        rQRBTot = 0
        Dim i As Integer
        For i = 0 To MAX_REC
            If stContest(i).lQRBTot > rQRBTot Then
                rQRBTot = stContest(i).lQRBTot
            End If
        Next i

    End Sub

    Private Sub grdContest_RowsRemoved(sender As Object, e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles grdContest.RowsRemoved

        ' rowDeleted is -1 unless UserDeletingRow just approved a deletion. Row removals from any
        ' other cause therefore skip the rebuild.
        If rowDeleted <> -1 Then
            ' The array is rebuilt from the grid because the deleted row leaves a gap. The total
            ' is then recomputed, the contest is marked unsaved, and the sentinel is reset.
            CopyGridToDataArray()
            GetQRBTot()
            iSaved = 0
            AccendiSemaforo()
            rowDeleted = -1
        End If


    End Sub

    Private Sub CopyGridToDataArray()
        Dim iRowIndex As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        ' The array is cleared first so that no records past the last grid row survive. Rows are
        ' then copied in grid order from index 0.
        ClearContestData()
        Dim row As System.Windows.Forms.DataGridViewRow
        For Each row In Me.grdContest.Rows
            AssegnaArray(iRowIndex, row)
            iRowIndex = iRowIndex + 1
        Next row
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub grdContest_RowStateChanged(sender As Object, e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles grdContest.RowStateChanged

    End Sub

    Private Sub grdContest_UserDeletingRow(sender As Object, e As System.Windows.Forms.DataGridViewRowCancelEventArgs) Handles grdContest.UserDeletingRow

        ' Deletion is refused for a row whose QSO number is below 1, or while there are unsaved
        ' changes, so the log must be saved before a row can be deleted.
        If (stContest(rowCurrent).iQSONum < 1 Or iSaved = 0) Then
            e.Cancel = True
        Else
            If MsgBox("Cancellazione della riga corrente. CONFERMI ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
                e.Cancel = True
            Else
                ' The approved row index is stored for RowsRemoved, which performs the array
                ' rebuild once the grid has removed the row.
                rowDeleted = rowCurrent
            End If
        End If

    End Sub

    Private Sub DatiDelContestToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DatiDelContestToolStripMenuItem.Click
        editaDatiDelContest()
    End Sub

    Private Sub editaDatiDelContest()

        ' The contest-data dialog is modal. The light and status bar are refreshed after it
        ' closes.
        frmContData.ShowDialog()
        AccendiSemaforo()
        PrintStatusLabel(lblStatusBar, "")

    End Sub

    Private Sub PreferenzeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PreferenzeToolStripMenuItem.Click
        frmPreference.ShowDialog()
        ' After preferences change, the grid layout, help-log results, help-log enable flag and
        ' autosave timer are all set up again from the new values.
        setupGrid()
        ClearOggettiRisultatoRicercaHelpLog()
        SetHlpFlag()
        SetTimer()
    End Sub


    Private Sub grdContest_CellValidating(ByVal sender As System.Object,
                                                ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdContest.CellValidating

        ' Empty cells skip validation. Setting e.Cancel keeps the user in the cell, and the
        ' message is shown through the row's ErrorText.
        If Trim(e.FormattedValue) <> "" Then
            ' The QSO number and progressive columns accept only numeric text. For other columns
            ' only the length is checked.
            If e.ColumnIndex = COL_QSONUM Or e.ColumnIndex = COL_PROG Then
                If Not IsNumeric(e.FormattedValue) Then
                    grdContest.Rows(e.RowIndex).ErrorText = "Inserire un valore numerico"
                    e.Cancel = True
                Else
                    grdContest.Rows(e.RowIndex).ErrorText = ""
                End If
            Else
                If Not cellaDiTestoIsOk(e.ColumnIndex, e.FormattedValue) Then
                    grdContest.Rows(e.RowIndex).ErrorText = "Valore troppo lungo"
                    e.Cancel = True
                Else
                    grdContest.Rows(e.RowIndex).ErrorText = ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Maximum text length per column. Unlisted columns accept any length.
    ''' </summary>
    Private Function cellaDiTestoIsOk(currentColIndex As Integer, valore As String) As Boolean
        ' For example, an RST of "59" passes (2 <= 3) while "5999" fails, and a locator up to 6
        ' characters passes.
        Dim ritorno As Boolean = True
        Select Case currentColIndex
            Case COL_RSTD : If Len(valore) > 3 Then ritorno = False
            Case COL_DATE : If Len(valore) > 10 Then ritorno = False
            Case COL_TIME : If Len(valore) > 5 Then ritorno = False
            Case COL_MHZ : If Len(valore) > 12 Then ritorno = False
            Case COL_MODE : If Len(valore) > 5 Then ritorno = False
            Case COL_CALL : If Len(valore) > 20 Then ritorno = False
            Case COL_RST : If Len(valore) > 3 Then ritorno = False
            Case COL_LOC : If Len(valore) > 6 Then ritorno = False
            Case COL_MOLT : If Len(valore) > 6 Then ritorno = False
            Case COL_NOTE : If Len(valore) > 50 Then ritorno = False

        End Select
        cellaDiTestoIsOk = ritorno
    End Function

    ''' <summary>
    ''' Returns -1 when at least one record matches after both sides go through sfClearCallSign, and
    ''' 0 otherwise. lFirstRowFound gets the first matching index. iNumFound is added to, not reset,
    ''' so callers must start it at 0.
    ''' </summary>
    Public Function ifFindCallSign(ByVal sCall As String, ByRef iNumFound As Integer, ByRef lFirstRowFound As Long) As Integer
        Dim i As Integer : Dim sCallFound As String : Dim j As Integer
        ' sView is rebuilt as lines for MostraNotifica. Index 0 holds the heading, index 1 is left
        ' blank, and matches start at index 2 because j is incremented before use.
        ReDim sView(500)

        j = 1
        ifFindCallSign = 0
        lFirstRowFound = -1
        sCall = Trim(sCall) : sCall = sfClearCallSign(sCall)
        If RTrim(sCall) <> "" Then
            For i = 0 To MAX_REC
                sCallFound = sfClearCallSign(CONTASST_BAS.stContest(i).sCall)
                If Trim(sCallFound) = "" Then
                    ' The scan ends at the first record with a blank call sign, so records after a
                    ' gap are not searched.
                    Exit For
                End If
                If sCallFound = sCall Then
                    j = j + 1
                    iNumFound = iNumFound + 1
                    If lFirstRowFound < 0 Then lFirstRowFound = i
                    sView(0) = "Nominativo " + sCall + " Trovato"
                    sView(1) = ""
                    ' Only matches while j is below 100 get a line, that is at most 98 lines
                    ' (indices 2 to 99). MostraNotifica shows indices 0 to 10 only, so at most
                    ' nine matches appear.
                    If j < 100 Then sView(j) = "QSO N°" + Str(stContest(i).iQSONum) + " : " + Trim(stContest(i).sCall) + " - " + Trim(stContest(i).sMode)
                    ifFindCallSign = -1
                End If
            Next i
        End If
        If ifFindCallSign <> -1 Then
            sView(0) = "Nominativo " + sCall + " NON Trovato"
        End If

    End Function

    Public Sub CheckCallSign(ByVal rowNow As Long, ByVal colLeave As Integer, ByVal row As DataGridViewRow)
        Dim sCall As String
        Dim ifTrovato As Integer : Dim iNumFound As Integer : Dim lFirstRowFound As Long
        ' Runs only when leaving the Call column on the row recorded in rowLeave.
        If colLeave = COL_CALL And rowLeave = rowNow Then
            sCall = row.Cells(COL_CALL).Value
            ifTrovato = ifFindCallSign(sCall, iNumFound, lFirstRowFound)
            ' sView is cleared before use, so the MostraNotifica calls below replace the panel
            ' text with sTmp instead of listing the matches.
            sView = Nothing
            ' A warning is shown only when the first match is a different record from the row
            ' being edited, so a call sign that appears only on its own row raises no duplicate
            ' notice.
            If ifTrovato = -1 And lFirstRowFound <> rowNow Then

                sTmp = "Nominativo esistente :  - " + stContest(lFirstRowFound).sTime + " - Qso num : " + CStr(stContest(lFirstRowFound).iQSONum) + vbCrLf + "Progressivo ricevuto : " + Trim(stContest(lFirstRowFound).iProg)
                MostraNotifica(sTmp, sView)

            ElseIf InStr(UCase(sCall), "DRARIREN") > 0 Then
                sTmp = "Complimenti ! " + vbCrLf + "Hai collegato l'autore di CONTEST Assist"
                MostraNotifica(sTmp, sView)
            End If

        End If

    End Sub

    Public Sub ClearPanNotifiche()
        panNotifiche.Visible = False
        ' The text must be cleared here because MostraNotifica appends when given an array.
        txtNotifica.Text = ""

    End Sub

    ''' <summary>
    ''' enfatizza changes only the text colour to red; both background colours are light grey either
    ''' way.
    ''' </summary>
    Public Sub MostraNotifica(ByVal notifica As String, ByVal arrayNotifiche() As String, Optional enfatizza As Boolean = False)
        Dim i As Integer
        If enfatizza Then
            txtNotifica.ForeColor = Color.Red
            txtNotifica.BackColor = Color.LightGray
            panNotifiche.BackColor = Color.LightGray
        Else
            txtNotifica.ForeColor = Color.Black
            txtNotifica.BackColor = Color.LightGray
            panNotifiche.BackColor = Color.LightGray
        End If
        panNotifiche.Visible = True
        ' With an array, notifica is ignored, and entries 0 to 10 are appended to whatever
        ' text is already there. Without one, the text is replaced.
        If IsNothing(arrayNotifiche) Then
            txtNotifica.Text = notifica
        Else
            ' The array must have at least 11 entries (indices 0 to 10), or indexing fails.
            ' ifFindCallSign sizes sView to 501.
            For i = 0 To 10
                txtNotifica.Text = txtNotifica.Text + arrayNotifiche(i) + vbNewLine
            Next

        End If
    End Sub

    Public Sub ReNumber(ByVal iRefresh As Integer)
        Dim i As Integer
        Dim iStart As Integer : Dim l As Long
        ' With free renumbering, numbering continues from the first record's current number, and a
        ' negative one becomes 1. Otherwise it restarts at 1. For example, a first number of 5
        ' with three active records gives 5, 6 and 7.
        If stPreference.iFreeRenum <> 0 Then
            iStart = stContest(0).iQSONum : If iStart < 0 Then iStart = 1
        Else
            iStart = 1
        End If
        TOT_REC_COUNT = iCalcolaRecordAttivi(stContest)
        For i = 0 To TOT_REC_COUNT - 1
            l = i + iStart
            ' Numbers of 32000 or more are not written, so those records keep their old QSO
            ' number.
            If l < 32000 Then stContest(i).iQSONum = i + iStart
        Next
        If iRefresh <> 0 Then
            loadGridContestData()
        End If
        ' Renumbering always marks the contest unsaved and lights the status indicator, even when
        ' no number changed.
        iSaved = 0
        AccendiSemaforo()
    End Sub

    Public Sub ReCalculate(ByVal iRefresh As Integer)
        Dim i As Integer
        Dim rMolt As Single : Dim rQrb As Single : Dim sLocDa As String


        ' All totals are rebuilt from zero over the active records, so this overwrites whatever
        ' ProcessLocator accumulated row by row.
        rQRBTot = 0
        rQRBMax = 0
        iQSOTot = 0
        sLocDa = stGenData.sLocator
        TOT_REC_COUNT = iCalcolaRecordAttivi(stContest)
        For i = 0 To TOT_REC_COUNT - 1

            rMolt = rGetMoltFactor(stContest(i).sMolt)
            ' And binds tighter than Or, so a QSO counts when its locator is longer than 2
            ' characters or its multiplier factor is 0 or less. A record with locator "JN" and a
            ' positive factor is not counted.
            If Trim(stContest(i).sLocat) <> "" And Len(Trim(stContest(i).sLocat)) > 2 Or rMolt <= 0 Then
                iQSOTot = iQSOTot + 1
            End If
            ' Records whose QRB cannot be computed keep their old lQRB and lQRBTot values and add
            ' nothing to the running sum.
            If ifComputeQRB(sLocDa, stContest(i).sLocat, 0, rQrb, rMolt) = 0 Then
                stContest(i).lQRB = rQrb
                rQRBTot = rQRBTot + rQrb
                stContest(i).lQRBTot = rQRBTot
                ' iBestQSO ends as the index of the first record with the largest QRB, because
                ' only a strictly larger value replaces it.
                If rQrb > rQRBMax Then
                    rQRBMax = rQrb
                    iBestQSO = i
                End If
            End If
        Next
        statistica.totQrb = rQRBTot
        statistica.maxQrb = rQRBMax
        statistica.totQso = iQSOTot
        If iQSOTot > 0 Then
            ' The \ operator gives an integer average, so 1000 km over 3 QSOs gives 333.
            statistica.avgQrb = rQRBTot \ iQSOTot
        Else
            statistica.avgQrb = 0
        End If
        If iRefresh <> 0 Then
            loadGridContestData()
        End If
        iSaved = 0
        AccendiSemaforo()
    End Sub

    Public Sub RefreshContest()
        ' Renumbering runs before recalculation. With -1 each step reloads the grid, so the grid
        ' is loaded twice.
        ReNumber(-1)
        ReCalculate(-1)
    End Sub

    Private Sub RinumeraToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RinumeraToolStripMenuItem.Click
        ReNumber(-1)
    End Sub

    Private Sub RicalcolaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RicalcolaToolStripMenuItem.Click
        ReCalculate(-1)
    End Sub


    Private Sub cmdRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRefresh.Click
        ' The data is saved with iforce 0 before renumbering and recalculating, then the grid is
        ' reloaded from the result.
        SaveContestData(sCurrentContestFileName, 0)
        RefreshContest()
    End Sub

    Private Sub grdContest_RowLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContest.RowLeave



        ' Only leaving the first row calls ImpostaEditingColonne. Other rows leave the column
        ' editing settings unchanged.
        If e.RowIndex = 0 Then
            ImpostaEditingColonne()
        End If

    End Sub

    Private Sub ExportEDIToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExportEDIToolStripMenuItem.Click
        ' Export warns about an unconfirmed row but still goes ahead. It renumbers, recalculates
        ' and saves, and only then stops the timer, so autosave cannot fire while the modal EDI
        ' dialog is open.
        NotificaRigaNonConfermata()
        ReNumber(-1)
        ReCalculate(-1)

        Salva()
        SetTimerOff()
        frmExpEDI.ShowDialog()
        SetTimer()

    End Sub

    Private Sub grdContest_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles grdContest.KeyDown
        ' Ctrl+F1, Ctrl+F2 and Ctrl+F3 choose help-log results 0, 1 and 2, the same as cmdHlp1 to
        ' cmdHlp3. Handled keys are not passed on to the grid.
        If My.Computer.Keyboard.CtrlKeyDown Then
            If e.KeyCode = Keys.F1 Then 'ctrl+F1
                GetFormHlpLog(0)
                e.Handled = True
            End If
            If e.KeyCode = Keys.F2 Then 'ctrl+F2
                GetFormHlpLog(1)
                e.Handled = True
            End If
            If e.KeyCode = Keys.F3 Then 'ctrl+F3
                GetFormHlpLog(2)
                e.Handled = True
            End If
        End If
        ' F12 is the same as Ctrl+F1. GetFormHlpLog ignores these keys unless the current column
        ' is the Locatore column.
        If e.KeyCode = Keys.F12 Then
            GetFormHlpLog(0)
            e.Handled = True
        End If
        ' F5 works in any column and clears the Ora cell of the current row.
        If e.KeyCode = Keys.F5 Then
            ClearTimeERiposiziona()
            e.Handled = True
        End If

    End Sub

    Private Sub ClearTimeERiposiziona()
        ' Only a non-empty Ora cell is cleared. Focus then moves to the Call column and the
        ' notifications are hidden.
        If grdContest.Rows(rowCurrent).Cells(COL_TIME).Value <> "" Then
            grdContest.Rows(rowCurrent).Cells(COL_TIME).Value = ""
            grdContest.CurrentCell = grdContest.Rows(rowCurrent).Cells(COL_CALL)
            ClearPanNotifiche()
        End If
    End Sub

    Private Sub Cerca()
        ' No search starts while the notification panel is shown. The user must first dismiss it
        ' with cmdOkNotifiche.
        If panNotifiche.Visible Then Exit Sub
        Dim sCallCercato As String : Dim iColRif As Integer
        Dim sCallRiga As String
        ' Only the Call case is handled. When the current column is Progressive, Locatore or Note,
        ' ifTypeFind returns that column and nothing happens.
        iColRif = ifTypeFind()
        Select Case iColRif
            Case COL_CALL 'stazione stor sf
                sCallRiga = grdContest.Rows(rowCurrent).Cells(COL_CALL).Value
                sCallCercato = UCase(InputBox("Digitare il nominativo da cercare nel Log.", "Cerca Nominativo", sCallRiga))
                ' An empty entry, which InputBox also returns on Cancel, ends the search without a
                ' notification.
                If sCallCercato = "" Then Exit Sub
                ifFindCallSign(sCallCercato, 0, 0)
                ' sView is passed as an array, so its lines are appended to the panel text, which
                ' ClearPanNotifiche last emptied.
                MostraNotifica("", sView)
                sView = Nothing
        End Select

    End Sub

    ''' <summary>
    ''' Returns the current column for the Call, Progressive, Locatore and Note columns, and falls
    ''' back to the Call column for every other column.
    ''' </summary>
    Public Function ifTypeFind() As Integer
        ifTypeFind = colCurrent
        Select Case colCurrent
            Case COL_CALL, COL_PROG, COL_LOC, COL_NOTE
                ifTypeFind = colCurrent
            Case Else
                ifTypeFind = COL_CALL
        End Select
    End Function


    Private Sub cmdFind_Click(sender As System.Object, e As System.EventArgs) Handles cmdFind.Click
        Cerca()
    End Sub

    Private Sub CercaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CercaToolStripMenuItem.Click
        Cerca()

    End Sub

    Private Sub cmdOkNotifiche_Click(sender As System.Object, e As System.EventArgs) Handles cmdOkNotifiche.Click
        ClearPanNotifiche()

    End Sub

    Private Sub txtAntQsoLocator_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAntQsoLocator.KeyPress

        If e.KeyChar = ControlChars.Cr Then
            ' Pressing Enter in the locator box computes the azimuth for that text, with Nothing
            ' as the second argument.
            ComputeAzimut(txtAntQsoLocator.Text, Nothing)
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        frmAbout.ShowDialog()

    End Sub
    ''' <summary>
    ''' Counts timer ticks since the last automatic save and is shared only by tTimer_Tick.
    ''' </summary>
    Dim iContatoreAutoSave As Integer


    Private Sub tTimer_Tick(sender As System.Object, e As System.EventArgs) Handles tTimer.Tick


        ' The counter is capped at 32000 so it cannot overflow. When it reaches the preference
        ' iAutoSaveM it resets and saves with iforce 0. For example, with iAutoSaveM at 5, every
        ' fifth tick saves.
        If iContatoreAutoSave < 32000 Then iContatoreAutoSave = iContatoreAutoSave + 1
        If iContatoreAutoSave >= stPreference.iAutoSaveM Then
            iContatoreAutoSave = 0
            Salva(0)
        End If
    End Sub

    Private Sub SetTimer()
        ' Any non-zero iAutoSave enables the timer. Otherwise the timer is turned off, so SetTimer
        ' is also how a disabled preference takes effect.
        If stPreference.iAutoSave Then
            tTimer.Enabled = True
        Else
            SetTimerOff()
        End If
    End Sub

    Private Sub SetTimerOff()
        tTimer.Enabled = False

    End Sub
    Private Sub NotificaRigaNonConfermata()
        ' This only warns, in emphasized red text. Callers go on with their command afterwards.
        If rigaConfermata = False Then
            MostraNotifica("ATTENZIONE! Una riga di qso non è stata confermata.", Nothing, True)
        End If
    End Sub

    Private Sub SearchHlpCall(ByVal rowNow As Long, ByVal colLeave As Integer, ByVal sCallS As String)

        Dim ifTrovato As Boolean
        ifTrovato = False

        ' Help-log searching is gated by bManageHlp, which SetHlpFlag sets.
        If Not bManageHlp Then Exit Sub
        ' Call signs of 2 characters or fewer clear the results instead of searching.
        If Len(Trim(sCallS)) <= 2 Then
            ReDim risultatoRicercaHlp(10)
            ClearOggettiRisultatoRicercaHelpLog()
            Exit Sub
        End If
        If colLeave <> 6 Then Exit Sub
        ' Results are sized to 11 entries, indices 0 to 10.
        ReDim risultatoRicercaHlp(10)
        ' SearchInHelplogByCall fills risultatoRicercaHlp using HELPLOG_PATTERN. When it finds
        ' nothing, stale results are cleared so they cannot be copied by GetFormHlpLog.
        If Trim(sCallS) <> "" And bManageHlp = True Then
            ifTrovato = SearchInHelplogByCall(sCallS, risultatoRicercaHlp, HELPLOG_PATTERN)
            If ifTrovato Then
                visualizzaRisultatoRicercaHelpLog(risultatoRicercaHlp)
            Else
                ClearOggettiRisultatoRicercaHelpLog()
            End If
        End If

    End Sub


    Private Sub visualizzaRisultatoRicercaHelpLog(risultatoArr As HelpLoglightType())
        ' The boxes are cleared first so that fewer results leave no old values behind. The loop
        ' runs from 0 to 5, but only results 0 to 2 have text boxes.
        ClearOggettiRisultatoRicercaHelpLog()
        For i = 0 To 5
            Select Case i
                Case 0
                    txtHlpcall1.Text = risultatoArr(i).sCall
                    txtHlpLocator1.Text = risultatoArr(i).sLocat
                    txtHlpData1.Text = risultatoArr(i).sDate
                    txtHlpBanda1.Text = risultatoArr(i).sMhz
                    txtHlpNota1.Text = risultatoArr(i).sNote
                Case 1
                    txtHlpcall2.Text = risultatoArr(i).sCall
                    txtHlpLocator2.Text = risultatoArr(i).sLocat
                    txtHlpData2.Text = risultatoArr(i).sDate
                    txtHlpBanda2.Text = risultatoArr(i).sMhz
                    txtHlpNota2.Text = risultatoArr(i).sNote
                Case 2
                    txtHlpcall3.Text = risultatoArr(i).sCall
                    txtHlpLocator3.Text = risultatoArr(i).sLocat
                    txtHlpData3.Text = risultatoArr(i).sDate
                    txtHlpBanda3.Text = risultatoArr(i).sMhz
                    txtHlpNota3.Text = risultatoArr(i).sNote
            End Select
        Next

    End Sub

    Private Sub ClearOggettiRisultatoRicercaHelpLog()
        txtHlpcall1.Text = ""
        txtHlpLocator1.Text = ""
        txtHlpData1.Text = ""
        txtHlpBanda1.Text = ""
        txtHlpNota1.Text = ""
        txtHlpcall2.Text = ""
        txtHlpLocator2.Text = ""
        txtHlpData2.Text = ""
        txtHlpBanda2.Text = ""
        txtHlpNota2.Text = ""
        txtHlpcall3.Text = ""
        txtHlpLocator3.Text = ""
        txtHlpData3.Text = ""
        txtHlpBanda3.Text = ""
        txtHlpNota3.Text = ""
    End Sub

    Public Sub SetHlpFlag()
        Dim ifExist As Boolean
        ifExist = FileExists(sCurrentHelplogFileName)
        ' Help-log lookups are on only when the iViewInfo preference is set and the help-log file
        ' exists on disk. A missing file disables them even when the preference is on.
        If stPreference.iViewInfo = True And ifExist = True Then
            bManageHlp = True
        Else
            bManageHlp = False
        End If
    End Sub

    Private Sub GetFormHlpLog(iIndice As Integer, Optional bForce As Boolean = False)
        Dim sLoc As String = ""

        ' Acts only in the Locatore column unless bForce is set. A blank locator from the help log leaves the
        ' cell as it is.
        If rowCurrent >= 0 AndAlso (colCurrent = COL_LOC Or bForce) Then
            ' iIndice selects result 0, 1 or 2 from the last help-log search, and
            ' risultatoRicercaHlp must already have been dimensioned.
            sLoc = Trim(risultatoRicercaHlp(iIndice).sLocat)
            If Trim(sLoc) <> "" Then
                grdContest.Rows(rowCurrent).Cells(COL_LOC).Value = sLoc
                ' Copying a locator counts as an edit. The contest becomes unsaved and the row
                ' unconfirmed, so RowValidated later resets the edit colours.
                iSaved = 0
                rigaConfermata = False
                ImpostaColoreColonneEdit(rowCurrent)
            End If
        End If


    End Sub

    Private Function MessaggioContestNONsalvato() As Boolean
        ' iSaved must be exactly -1 or 0, because Not on the integer gives 0 (False) for -1 and -1
        ' (True) for 0. Returns True when changes are unsaved, and callers then abort.
        If Not iSaved Then
            MessageBox.Show("ATTENZIONE! NON HAI SALVATO LE ULTIME MODIFICHE.", "",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information)
        End If
        MessaggioContestNONsalvato = Not iSaved
    End Function


    Private Sub cmdHlp2_Click(sender As System.Object, e As System.EventArgs) Handles cmdHlp2.Click
        GetFormHlpLog(1)
    End Sub

    Private Sub cmdHlp1_Click(sender As System.Object, e As System.EventArgs) Handles cmdHlp1.Click
        GetFormHlpLog(0)
    End Sub

    Private Sub cmdHlp3_Click(sender As System.Object, e As System.EventArgs) Handles cmdHlp3.Click
        GetFormHlpLog(2)
    End Sub

    Private Sub PosizionaSuColonna(colonna As Integer)

        ' Moves the current cell to the given column of rowCurrent.
        grdContest.CurrentCell = grdContest.Rows(rowCurrent).Cells(colonna)
    End Sub

    Private Sub TrasferisciSuHelpLogToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TrasferisciSuHelpLogToolStripMenuItem.Click
        ' The transfer needs a saved log and the user's confirmation. The timer stays off during
        ' AlimentaHelplog and is restarted whether or not the transfer succeeds.
        If MessaggioContestNONsalvato() Then Exit Sub
        If MessageBox.Show("Trasferimento nell' 'Help Log' dei qso presenti nel 'Contest Log' corrente. CONFERMI ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            SetTimerOff()
            If AlimentaHelplog() Then
                MessageBox.Show("Trasferimento eseguito con successo", "",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            End If
            SetTimer()

        End If
    End Sub

    Private Sub cmdStatistica_Click(sender As System.Object, e As System.EventArgs) Handles cmdStatistica.Click
        ElaboraStatistica()
    End Sub

    Private Sub ElaboraStatistica()
        Dim lQso As Long
        ' The local array has MAX_REC + 1 entries, matching stContest, and ComputeLogGenerico
        ' fills it along with the QSO count in lQso.
        Dim contestLOG(MAX_REC) As ContestLOGType

        ' Statistics use the same preparation as the EDI export: warn, renumber, recalculate, then
        ' save, so the figures in statistica are up to date before they are shown.
        NotificaRigaNonConfermata()
        ReNumber(-1)
        ReCalculate(-1)
        Salva()
        ComputeLogGenerico(contestLOG, lQso)
        SetTimerOff()
        VisualizzaStatistica()
        SetTimer()
    End Sub

    Private Sub StatisticaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StatisticaToolStripMenuItem.Click
        ElaboraStatistica()
    End Sub
End Class
