''' <summary>
''' Export dialog that writes the contest log to a file the user chooses, as plain text, CSV or
''' ADIF, with the format picked by three option buttons. The browse button and the option handlers
''' keep the path box in step with the chosen format, and OK runs executeExport, which calls the
''' matching executeExport routine. Each of those checks the path, asks before overwriting, fills a
''' local record array through CONTASST_BAS.ComputeLogGenerico and passes it to a writer:
''' WriteContestLog for text, or this form's WriteCSVLog or WriteADIFLog. The writers take a
''' FreeFile number and close it at the end; on a runtime error the caller's handler calls
''' ChiudiFile and closes the form.
''' </summary>
Public Class frmExp

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        executeExport()

    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        ' Cancel only sets the result and closes the form; no export is attempted and nothing is
        ' written.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    '------------------------------------------------------------------
    'Imposta i valori per selezionare un file.
    '------------------------------------------------------------------
    Private Sub cmdSfoglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSfoglia.Click

        ' Both start empty and keep that value if setFiltro finds no format option checked.
        Dim sNomeFile As String = ""
        Dim filtro As String = ""

        Dim sFile As String = ""

        setFiltro(sNomeFile, filtro)
        sFile = Trim(txtExpFile.Text)

        ' A path already typed wins; otherwise the browser is seeded with the bare extension from
        ' setFiltro, e.g. ".csv" when the CSV option is checked.
        If sFile = "" Then sFile = sNomeFile

        sFile = contasstNewModule.sfCercaFile(sFile, filtro, False)

        ' The result replaces the text box only when it is non-blank, so a blank answer from the
        ' browser keeps the previous path.
        If Trim(sFile) <> "" Then
            txtExpFile.Text = sFile
        End If

    End Sub

    ''' <summary>
    ''' Returns the file-dialog filter and the default extension for the checked format through its
    ''' ByRef arguments. The checks are separate Ifs in ASCII, CSV, ADIF order, so a later match
    ''' overwrites an earlier one; with none checked, both arguments keep the values the caller
    ''' passed in.
    ''' </summary>
    Private Sub setFiltro(ByRef fileSet As String, ByRef filtroSet As String)

        Dim filtroOri As String = "All files (*.*)|*.*|Txt files (*.txt)|*.txt"

        If optExpASCII.Checked Then
            filtroSet = "All files (*.*)|*.*|Txt files (*.txt)|*.txt"
            fileSet = ".txt"
        End If

        If optExpCSV.Checked Then
            filtroSet = "All files (*.*)|*.*|Csv files (*.csv)|*.csv"
            fileSet = ".csv"
        End If

        If optExpADIF.Checked Then
            filtroSet = "All files (*.*)|*.*|Adif files (*.adif)|*.adif"
            fileSet = ".adif"
        End If

    End Sub

    ''' <summary>
    ''' Switching format clears the path, so a name picked for another format and its extension is
    ''' not reused.
    ''' </summary>
    Private Sub optExpASCII_Click(sender As Object, e As EventArgs) Handles optExpASCII.Click
        txtExpFile.Text = ""
        chkMoveNote.Visible = False
    End Sub

    Private Sub optExpCSV_Click(sender As Object, e As EventArgs) Handles optExpCSV.Click
        txtExpFile.Text = ""
        chkMoveNote.Visible = False
    End Sub

    Private Sub optExpADIF_Click(sender As Object, e As EventArgs) Handles optExpADIF.Click
        txtExpFile.Text = ""
        ' The note-moving option is shown only for ADIF, and only when CONTASST_BAS.ifColNoteUsata
        ' is True; in WriteADIFLog it decides whether notes go to NAME or COMMENT.
        chkMoveNote.Visible = CONTASST_BAS.ifColNoteUsata
    End Sub


    '------------------------------------------------------------------
    ' ESECUZIONE DELL'EXPORT
    '------------------------------------------------------------------
    '---------------------------------------------------------
    Public Sub executeExport()
        ' These are three separate Ifs rather than ElseIf, so each checked option runs its own
        ' export. With none checked, OK does nothing. On success the dialog is not closed here
        ' either.
        If optExpASCII.Checked Then executeExportASCII()

        If optExpCSV.Checked Then executeExportCSV()

        If optExpADIF.Checked Then executeExportADIF()
    End Sub
    '------------------------------------------------------------------
    ' Export del log in formato ASCII 
    '------------------------------------------------------------------
    '---------------------------------------------------------
    Public Sub executeExportASCII()

        ' Any runtime error, including one raised inside the writers, jumps to ErrorHandler, which
        ' closes the file the writer left open, closes the dialog and names the routine.
        On Error GoTo ErrorHandler

        Dim uscita As String

        ' Local buffer with indices 0 to MAX_REC, i.e. MAX_REC + 1 records, filled by
        ' ComputeLogGenerico and discarded when the routine ends.
        Dim stContestLOG(MAX_REC) As CONTASST_BAS.ContestLOGType
        Dim lScore As Long

        uscita = Trim(txtExpFile.Text)
        ' FileNameIsOk is given the expected extension .TXT; if it rejects the name, the routine
        ' returns without writing anything.
        If Not CONTASST_BAS.FileNameIsOk(uscita, ".TXT") Then Exit Sub

        ' An existing file is replaced only after the user answers Yes; No leaves the file
        ' untouched and the dialog open.
        If contasstNewModule.FileExists(uscita) Then
            If MessageBox.Show(CONTASST_BAS.messaggioFileEsistenteContinuo(uscita), "", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If


        ' Only a non-blank path is exported; a blank one gets the prompt in the Else branch
        ' instead.
        If Trim(uscita) <> "" Then

            ' Builds the records and the score from the program's log data; the array must be
            ' filled before any writer reads it.
            CONTASST_BAS.ComputeLogGenerico(stContestLOG, lScore)
            ' The text export uses the shared WriteContestLog rather than a writer in this form,
            ' with a fixed second argument of 0.
            CONTASST_BAS.WriteContestLog(stContestLOG, 0, uscita)

            MsgBox("Export terminato con successo.")

            ' MsgBox is modal, so chkView opens the written file only after the success message
            ' has been dismissed.
            If chkView.Checked Then CONTASST_BAS.ViewFile(uscita)

        Else
            MsgBox("Impostare il file di destinazione !")
        End If

        Exit Sub
ErrorHandler:
        ChiudiFile()
        ' The form is closed before the message box, so the error text appears after the dialog
        ' has gone.
        Me.Close()
        MsgBox("Errore in ExecuteExportASCII ")
        Exit Sub

    End Sub
    '------------------------------------------------------------------
    ' Export del log in formato CSV (comma separated value) 
    '------------------------------------------------------------------
    '---------------------------------------------------------
    Public Sub executeExportCSV()

        On Error GoTo ErrorHandler

        Dim uscita As String
        Dim stContestLOG(MAX_REC) As CONTASST_BAS.ContestLOGType

        Dim lScore As Long

        uscita = Trim(txtExpFile.Text)
        ' .CSV is the extension checked here, matching the .csv default that setFiltro offers for
        ' this option.
        If Not CONTASST_BAS.FileNameIsOk(uscita, ".CSV") Then Exit Sub

        If contasstNewModule.FileExists(uscita) Then
            If MessageBox.Show(CONTASST_BAS.messaggioFileEsistenteContinuo(uscita), "", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If


        If Trim(uscita) <> "" Then

            CONTASST_BAS.ComputeLogGenerico(stContestLOG, lScore)
            ' WriteCSVLog rewrites each record's date in place in stContestLOG before writing it.
            ' This local array is not read again afterwards, so the change stays inside this
            ' export.
            WriteCSVLog(stContestLOG, uscita)
            MsgBox("Export terminato con successo.")

            If chkView.Checked Then CONTASST_BAS.ViewFile(uscita)


        Else
            MsgBox("Impostare il file di destinazione !")
        End If

        Exit Sub
ErrorHandler:
        ChiudiFile()
        Me.Close()
        MsgBox("Errore in ExecuteExportCSV ")
        Exit Sub

    End Sub
    '------------------------------------------------------------------
    ' Export del log in formato ADIF
    '------------------------------------------------------------------
    '-----------------------------------------------------------
    Public Sub executeExportADIF()

        On Error GoTo ErrorHandler

        Dim uscita As String
        Dim stContestLOG(MAX_REC) As CONTASST_BAS.ContestLOGType

        Dim lScore As Long

        uscita = Trim(txtExpFile.Text)
        ' .ADIF is checked here, matching the .adif default that setFiltro offers when browsing
        ' for this format.
        If Not CONTASST_BAS.FileNameIsOk(uscita, ".ADIF") Then Exit Sub

        If contasstNewModule.FileExists(uscita) Then
            If MessageBox.Show(CONTASST_BAS.messaggioFileEsistenteContinuo(uscita), "", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If


        If Trim(uscita) <> "" Then

            CONTASST_BAS.ComputeLogGenerico(stContestLOG, lScore)
            ' The ADIF writer takes the path first and also receives the total score, an argument
            ' order different from WriteCSVLog.
            WriteADIFLog(uscita, stContestLOG, lScore)

            MsgBox("Export terminato con successo.")

            If chkView.Checked Then CONTASST_BAS.ViewFile(uscita)

        Else
            MsgBox("Impostare il file di destinazione !")
        End If

        Exit Sub
ErrorHandler:
        ChiudiFile()
        Me.Close()
        MsgBox("Errore in ExecuteExportADIF ")
        Exit Sub

    End Sub

    ''' <summary>
    ''' Writes the ADIF header, then one ADIF record per log entry, starting at index 0 and stopping
    ''' at the first index where stContest(i).sCall is blank, or after MAX_REC. Field values are
    ''' read from stContestLOG. No error handler is set here, so a runtime error reaches the calling
    ''' export routine, whose handler closes the file through ChiudiFile.
    ''' </summary>
    Private Sub WriteADIFLog(ByVal sFileName As String, ByVal stContestLOG() As CONTASST_BAS.ContestLOGType, ByVal lTotScore As Long)
        '---------------------------------------------------------
        ' scrive il log in formato ADIF
        ' 
        ' sFileName  nome del file di log
        ' stContestLOG log da scrivere
        ' lTotscore  score totale
        '---------------------------------------------------------

        Dim iFileNum As Integer
        Dim i As Integer
        Dim sTemp As String
        ' One structure is reused for every entry. Each field set in the loop is overwritten per
        ' entry, and whichever of NAME or COMMENT chkMoveNote does not select is never assigned
        ' here.
        Dim adifrec As ADIF_BAS.ADIFRecType

        ' FreeFile returns a file number not currently in use, so this file does not clash with
        ' others already open.
        iFileNum = FreeFile()
        ' Output mode creates the file or truncates an existing one, which is why the callers ask
        ' before overwriting.
        FileOpen(iFileNum, sFileName, OpenMode.Output)

        '--- scrive SOLO i parametri ADIFHeader
        ADIF_BAS.WriteADIFHeader(iFileNum, sFileName)

        '    Log for all rec
        For i = 0 To MAX_REC
            '=================================================================================================
            If Trim(stContest(i).sCall) = "" Then Exit For
            '=================================================================================================
            'QSO_DATE(YYYYMMDD)
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sDate)
            ' The date is converted with format code 0 for ADIF, while WriteCSVLog uses code 2 for
            ' the same field.
            adifrec.QSO_DATE = CONTASST_BAS.sfFormatDate(sTemp, 0)
            '=================================================================================================
            'TIME_ON(HHMMSS)
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sTime)
            adifrec.TIME_ON = CONTASST_BAS.sfFormatTime(sTemp, 0)
            ' Only one time is held per QSO, so the end time is set equal to the start time.
            adifrec.TIME_OFF = adifrec.TIME_ON
            '=================================================================================================
            'CALL
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sCall)
            adifrec.CALLN = sTemp
            '=================================================================================================
            'MODO
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sMode)
            adifrec.MODE = sTemp
            '=================================================================================================
            'MHZ
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sMhz)
            ' The band is derived from the frequency text by ADIF_BAS.DecodeBand rather than
            ' copied as it stands.
            sTemp = ADIF_BAS.DecodeBand(sTemp)
            adifrec.BAND = sTemp
            '=================================================================================================
            'RSTd
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sRSTd)
            adifrec.RST_SENT = sTemp
            '=================================================================================================
            'QSONum
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sQSONum)
            ' The sent serial number goes to STX; the received progressive goes to SRX further
            ' down.
            adifrec.STX = sTemp
            '=================================================================================================
            'RST
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sRST)
            adifrec.RST_RCVD = sTemp
            '=================================================================================================
            'Prog
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sProg)
            adifrec.SRX = sTemp
            '=================================================================================================
            'Locat
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sLocat)
            adifrec.GRIDSQUARE = sTemp
            '=================================================================================================
            'Note
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sNote)
            ' The checkbox cannot change while the loop runs, so every note in one export goes to
            ' the same field.
            If chkMoveNote.Checked Then
                adifrec.NAME = sTemp
            Else
                adifrec.COMMENT = sTemp
            End If
            '=================================================================================================
            'Watt
            '=================================================================================================
            sTemp = "" & CONTASST_BAS.stContestData.lWatt
            ' Power is the station-wide lWatt, the same for every record; concatenating with an
            ' empty string turns the Long into text, e.g. 100 becomes "100".
            adifrec.TX_PWR = sTemp

            ' The filled structure is written for this entry before the next pass overwrites its
            ' fields.
            ADIF_BAS.WriteADIFrecord(iFileNum, adifrec)

        Next i

        ' Reached only when no error occurs; otherwise the caller's ChiudiFile closes the file.
        FileClose(iFileNum)

    End Sub

    ''' <summary>
    ''' Writes a header row of 14 quoted column names, then one row per entry in the same column
    ''' order, stopping at the first index where stContest(i).sCall is blank, or after MAX_REC. The
    ''' array parameter refers to the caller's array, so the date rewriting done here is visible in
    ''' the caller's stContestLOG.
    ''' </summary>
    Private Sub WriteCSVLog(ByVal stContestLOG() As CONTASST_BAS.ContestLOGType, ByVal sFileName As String)
        '---------------------------------------------------------------
        ' scrive il log in formato CSV
        ' sFileName = nome del file CSV
        '---------------------------------------------------------------
        Dim iFileNum, i As Integer
        Dim sTemp As String
        Dim sRow As String
        ' The same separator is used for the header and for every data row, so changing it here
        ' changes all of them.
        Dim sepLista As String = ","

        iFileNum = FreeFile()
        FileOpen(iFileNum, sFileName, OpenMode.Output)

        '--- scrive l'intestazione 
        sRow = contasstNewModule.addApici("DATA") & sepLista
        sRow = sRow & contasstNewModule.addApici("ORA") & sepLista
        sRow = sRow & contasstNewModule.addApici("NOMINATIVO") & sepLista
        sRow = sRow & contasstNewModule.addApici("RST_DATO") & sepLista
        sRow = sRow & contasstNewModule.addApici("PROGRESSIVO_DATO") & sepLista
        sRow = sRow & contasstNewModule.addApici("RST_RICEVUTO") & sepLista
        sRow = sRow & contasstNewModule.addApici("PROGRESSIVO_RICEVUTO") & sepLista
        sRow = sRow & contasstNewModule.addApici("LOCATORE") & sepLista
        sRow = sRow & contasstNewModule.addApici("MODO") & sepLista
        sRow = sRow & contasstNewModule.addApici("BANDA") & sepLista
        sRow = sRow & contasstNewModule.addApici("MOLT") & sepLista
        sRow = sRow & contasstNewModule.addApici("QRB") & sepLista
        sRow = sRow & contasstNewModule.addApici("QRB_TOTALE") & sepLista
        ' NOTE is the last heading and gets no trailing separator, giving 14 names and 13 commas;
        ' the data rows below must keep this order.
        sRow = sRow & contasstNewModule.addApici("NOTE")

        ' Print writes the row without ending it, and the PrintLine call with an empty string then
        ' ends the line.
        Print(iFileNum, sRow)
        PrintLine(iFileNum, "")


        '--- scrive i record del log 
        For i = 0 To MAX_REC
            '=================================================================================================
            If Trim(stContest(i).sCall) = "" Then Exit For
            '=================================================================================================
            sRow = ""
            '=================================================================================================
            'Data
            '=================================================================================================
            sTemp = Trim(stContestLOG(i).sDate)
            ' The date is reformatted with code 2 and stored back into the record before it is
            ' written.
            stContestLOG(i).sDate = CONTASST_BAS.sfFormatDate(sTemp, 2)
            ' setCampoCSV is given the separator for every column except the last, which uses
            ' addApici alone. Columns follow the header order, so for example the Mhz value falls
            ' under BANDA.
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sDate, sepLista)
            '=================================================================================================
            'Time
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sTime, sepLista)
            '=================================================================================================
            'Call
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sCall, sepLista)
            '=================================================================================================
            'RSTd
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sRSTd, sepLista)
            '=================================================================================================
            'QSONum
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sQSONum, sepLista)
            '=================================================================================================
            'RST
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sRST, sepLista)
            '=================================================================================================
            'Prog
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sProg, sepLista)
            '=================================================================================================
            'Locat
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sLocat, sepLista)
            '=================================================================================================
            'Mode
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sMode, sepLista)
            '=================================================================================================
            'Mhz
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sMhz, sepLista)
            '=================================================================================================
            'Molt
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sMolt, sepLista)
            '=================================================================================================
            'QRB
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sQrb, sepLista)
            '=================================================================================================
            'QRB Totale
            '=================================================================================================
            sRow = sRow & contasstNewModule.setCampoCSV(stContestLOG(i).sQRBTot, sepLista)
            '=================================================================================================
            'Note
            '=================================================================================================
            sRow = sRow & contasstNewModule.addApici(stContestLOG(i).sNote)

            ' Each data row is ended the same way as the header.
            Print(iFileNum, sRow)
            PrintLine(iFileNum, "")

        Next i

        ' Reached only when no error occurs; otherwise the calling export's handler closes the
        ' file through ChiudiFile.
        FileClose(iFileNum)

    End Sub

End Class
