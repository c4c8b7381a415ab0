' Drives the main contest-log window: at load it prepares the data folder and property file, reads
' general data and preferences, sizes the form and grid from saved values, and loads the last
' contest file into the grid. Contest records live in stContest and are copied row by row into
' grdContest, whose editable columns, colours and widths depend on stPreference and the property
' file. While the user works, entering a cell refreshes the report, azimuth and callsign panels,
' and starting an edit marks the log as unsaved. On closing, it writes the window and column sizes
' and the last file, offers to save, and then asks for confirmation.
Partial Public Class frmContasst
    Inherits System.Windows.Forms.Form

    Private Sub addRigaVuota()
        ' The array gives three values, so only the first three cells of the new row are filled.
        Dim row() As String = {"", "", ""}
        grdContest.Rows.Add(row)
    End Sub

    Private Sub setupForm()
        ' The window title is decoded at run time by deCriptString rather than held as plain text.
        Me.Text = deCriptString("Q09OVEVTVCBBc3Npc3QgZGkgSUszU0NB")

        ' The data folder is checked before the property file is set up, and every later read
        ' depends on that file.
        CheckContestLogDataDir()

        setupPropertyFile()

        ' Must be set before loadCurrentContestFile, because ClearContestDataAndGrid sizes
        ' stContest with ReDim stContest(MAX_REC), which gives 1001 slots.
        MAX_REC = 1000

        ClearPanNotifiche()
        ReadGenData()
        ' Preferences must be read before setupGrid, because ImpostaEditingColonne uses the
        ' stPreference flags to decide which columns can be edited.
        ReadPreference()

        ' dati di default

        sCurrentContestFileName = sfReadLastFile()
        ' The help-log and LOG.TXT paths are built from logDataPath, so they sit in the same
        ' folder that CheckContestLogDataDir checked.
        sCurrentHelplogFileName = logDataPath & "helplog.hlg"

        SetHlpFlag()

        sLogFileName = logDataPath & "LOG.TXT"

        ' Enlarges the font by one unit of its own measure, for example from 8.25 to 9.25 points,
        ' and keeps the same family and style.
        Me.Font = New Font(Me.Font.Name, Me.Font.Size + 1, Me.Font.Style, Me.Font.Unit)

        lblFileCorrente.Text = sCurrentContestFileName

        setupDimForm()

        ' The grid needs its columns in place before loadCurrentContestFile adds rows sized to
        ' GRD_NCOLS.
        setupGrid()

        lblRptRst.Text = ""
        lblRptProg.Text = ""
        lblRptLoc.Text = ""

        txtAntMyAzimut.BorderStyle = BorderStyle.None
        txtAntMyLocator.BorderStyle = BorderStyle.None
        txtAntMyCall.BorderStyle = BorderStyle.None

        txtAntQsoAzimut.BorderStyle = BorderStyle.None
        txtAntQsoCall.BorderStyle = BorderStyle.None

        txtAntMyAzimut.Text = ""
        ' Filled from stGenData, so it relies on ReadGenData having run above.
        txtAntMyLocator.Text = stGenData.sLocator
        txtAntMyCall.Text = stGenData.sCall

        ' Setting the current cell inside this call raises CellEnter, so the panels above it must
        ' already be prepared.
        loadCurrentContestFile()

        PrintStatusLabel(lblStatusBar, "")

        AccendiSemaforo()

        sYearConvIni = "1990"
        ' Because + binds tighter than &, the sum is worked out first: Val("1990") + 99 = 2089,
        ' which then becomes the string "2089".
        sYearConvEnd = "" & Val(sYearConvIni) + 99

        SetTimer()
        ' Set after the load, so the grid starts with its row marked as confirmed.
        rigaConfermata = True

        ClearOggettiRisultatoRicercaHelpLog()

    End Sub 'setupForm

    Private Sub setupDimForm()

        ' The report and azimuth frames get fixed sizes whatever size the window is restored to.
        fraRapporto.Width = 296
        fraRapporto.Height = 121

        fraAzimut.Width = 309
        fraAzimut.Height = 121

        ' recupera status dello schermo
        Dim varForm As Form = Me
        Dim varParagraph As String
        Dim varKey As String
        Dim varDefault As String

        varParagraph = varForm.Name
        varKey = "winState"
        ' When the property file has no winState key, the form's current state is used as the
        ' default.
        varDefault = varForm.WindowState
        Dim sValinRegistro As String
        sValinRegistro = leggiParametroFileProperty(varParagraph, varKey, varDefault)
        ' Val turns a missing or non-numeric entry into 0, which is FormWindowState.Normal.
        Dim winstate As Long = Val(sValinRegistro)

        ' A maximized window keeps its state and skips the saved width and height.
        If winstate = FormWindowState.Maximized Then
            varForm.WindowState = winstate
            ' Returning here skips the width and height entries, so a maximized window never takes
            ' a saved size.
            Exit Sub
        End If
        ' - - - - - WINDOW WIDTH - - - - - - 
        varKey = "winWidth"
        varDefault = varForm.Width
        sValinRegistro = leggiParametroFileProperty(varParagraph, varKey, varDefault)
        Dim lWidth As Long = Val(sValinRegistro)

        ' verifica che il width sia maggiore di valore minimo, altrimenti non prendo valore dal registro
        ' per salvaguardare disastro per risoluzione a 1024 x 768
        If lWidth > 1000 Then
            varForm.Width = lWidth
        End If

        ' - - - - - WINDOW HEIGHT - - - - - - 
        varKey = "winHeight"
        varDefault = varForm.Height
        sValinRegistro = leggiParametroFileProperty(varParagraph, varKey, varDefault)
        Dim lHeight As Long = Val(sValinRegistro)

        ' verifica che il height sia maggiore di valore minimo, altrimenti non prendo valore dal registro
        ' per salvaguardare disastro per risoluzione a 1024 x 768
        If lHeight > 600 Then
            varForm.Height = lHeight
        End If

    End Sub

    Private Sub setupGrid()
        ' aggiungi colonne
        '-----------------
        grdContest.ColumnCount = GRD_NCOLS

        ' - - - titoli colonne - - -
        ' col 0 - QSO Num
        grdContest.Columns(COL_QSONUM).Name = "Prog Dato"
        ' col 1 - RST Dato
        grdContest.Columns(COL_RSTD).Name = "RST Dato"
        ' col 2 - data
        grdContest.Columns(COL_DATE).Name = "Data"
        ' col 3 - Ora
        grdContest.Columns(COL_TIME).Name = "Ora"
        ' col 4 - banda
        grdContest.Columns(COL_MHZ).Name = "Banda"
        ' col 5 - modo
        grdContest.Columns(COL_MODE).Name = "Modo"
        ' col 6 - call
        grdContest.Columns(COL_CALL).Name = "Call"
        ' col 7 - RST ricevuto
        grdContest.Columns(COL_RST).Name = "RST ricevuto"
        ' col 8 - Prog ricevuto
        grdContest.Columns(COL_PROG).Name = "Prog ricevuto"
        ' col 9 - locatore
        grdContest.Columns(COL_LOC).Name = "Locatore"
        ' col - Molt
        grdContest.Columns(COL_MOLT).Name = "FMolt"
        ' col - QRB
        grdContest.Columns(COL_QRB).Name = "QRB"
        ' col - QRB Totale
        grdContest.Columns(COL_QRBTOT).Name = "QRB Tot"
        ' col - note
        grdContest.Columns(COL_NOTE).Name = "Note"

        'Accendi EDITING
        ImpostaEditingColonne()


        ' imposta ordinamento NO
        Dim i As Integer
        ' Sorting is turned off on every column, so rows stay in the order they were loaded from
        ' stContest.
        For i = 0 To grdContest.Columns.Count - 1
            grdContest.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' imposta dimensione colonne prelevando da registro
        SetDimGrdContest()

    End Sub 'setupGrid

    Private Sub ImpostaColoreColonneEdit(ByVal rowc As Integer)
        ' Colours every cell of the row being edited, including the read-only ones, so the whole
        ' row stands out until ReimpostaColoreColonneEdit sets it back.
        grdContest.Rows(rowc).Cells(COL_QSONUM).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_RSTD).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_DATE).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_TIME).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_MHZ).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_MODE).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_RST).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_MOLT).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_NOTE).Style.BackColor = Color.LightCoral

        grdContest.Rows(rowc).Cells(COL_QRB).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_QRBTOT).Style.BackColor = Color.LightCoral

        grdContest.Rows(rowc).Cells(COL_CALL).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_PROG).Style.BackColor = Color.LightCoral
        grdContest.Rows(rowc).Cells(COL_LOC).Style.BackColor = Color.LightCoral

    End Sub

    Private Sub ReimpostaColoreColonneEdit(ByVal rowc As Integer)
        ' Each column gets gray when its preference flag forbids editing and white when it allows
        ' it, the same rule ImpostaEditingColonne uses for the column defaults.
        If Not stPreference.iEDQSO Then
            grdContest.Rows(rowc).Cells(COL_QSONUM).Style.BackColor = Color.LightGray
        Else
            grdContest.Rows(rowc).Cells(COL_QSONUM).Style.BackColor = Color.White
        End If
        If Not stPreference.iEDRSTd Then
            grdContest.Rows(rowc).Cells(COL_RSTD).Style.BackColor = Color.LightGray
        Else
            grdContest.Rows(rowc).Cells(COL_RSTD).Style.BackColor = Color.White
        End If
        If Not stPreference.iEDDate Then
            grdContest.Rows(rowc).Cells(COL_DATE).Style.BackColor = Color.LightGray
        Else
            grdContest.Rows(rowc).Cells(COL_DATE).Style.BackColor = Color.White
        End If
        If Not stPreference.iEDHour Then
            grdContest.Rows(rowc).Cells(COL_TIME).Style.BackColor = Color.LightGray
        Else
            grdContest.Rows(rowc).Cells(COL_TIME).Style.BackColor = Color.White
        End If
        If Not stPreference.iEDBand Then
            grdContest.Rows(rowc).Cells(COL_MHZ).Style.BackColor = Color.LightGray
        Else
            grdContest.Rows(rowc).Cells(COL_MHZ).Style.BackColor = Color.White
        End If
        If Not stPreference.iEDMode Then
            grdContest.Rows(rowc).Cells(COL_MODE).Style.BackColor = Color.LightGray
        Else
            grdContest.Rows(rowc).Cells(COL_MODE).Style.BackColor = Color.White
        End If
        If Not stPreference.iEDRST Then
            grdContest.Rows(rowc).Cells(COL_RST).Style.BackColor = Color.LightGray
        Else
            grdContest.Rows(rowc).Cells(COL_RST).Style.BackColor = Color.White
        End If
        If Not stPreference.iEDMolt Then
            grdContest.Rows(rowc).Cells(COL_MOLT).Style.BackColor = Color.LightGray
        Else
            grdContest.Rows(rowc).Cells(COL_MOLT).Style.BackColor = Color.White
        End If
        If Not stPreference.iEDNote Then
            grdContest.Rows(rowc).Cells(COL_NOTE).Style.BackColor = Color.LightGray
        Else
            grdContest.Rows(rowc).Cells(COL_NOTE).Style.BackColor = Color.White
        End If

        ' QRB and QRB Tot are always gray, and Call, Prog and Locatore are always white, whatever
        ' the preferences say.
        grdContest.Rows(rowc).Cells(COL_QRB).Style.BackColor = Color.LightGray
        grdContest.Rows(rowc).Cells(COL_QRBTOT).Style.BackColor = Color.LightGray

        grdContest.Rows(rowc).Cells(COL_CALL).Style.BackColor = Color.White
        grdContest.Rows(rowc).Cells(COL_PROG).Style.BackColor = Color.White
        grdContest.Rows(rowc).Cells(COL_LOC).Style.BackColor = Color.White

    End Sub

    ''' <summary>
    ''' Call, Prog ricevuto and Locatore get no ReadOnly setting here, so they are never made read-only by
    ''' preference. QRB and QRB Tot always are.
    ''' </summary>
    Private Sub ImpostaEditingColonne()
        ' Each flag sets both ReadOnly and the default colour for its column, so the colour tells
        ' the user whether the cell can be edited.
        If Not stPreference.iEDQSO Then
            grdContest.Columns(COL_QSONUM).ReadOnly = True
            grdContest.Columns(COL_QSONUM).DefaultCellStyle.BackColor = Color.LightGray
        Else
            grdContest.Columns(COL_QSONUM).ReadOnly = False
            grdContest.Columns(COL_QSONUM).DefaultCellStyle.BackColor = Color.White
        End If
        If Not stPreference.iEDRSTd Then
            grdContest.Columns(COL_RSTD).ReadOnly = True
            grdContest.Columns(COL_RSTD).DefaultCellStyle.BackColor = Color.LightGray
        Else
            grdContest.Columns(COL_RSTD).ReadOnly = False
            grdContest.Columns(COL_RSTD).DefaultCellStyle.BackColor = Color.White
        End If
        If Not stPreference.iEDDate Then
            grdContest.Columns(COL_DATE).ReadOnly = True
            grdContest.Columns(COL_DATE).DefaultCellStyle.BackColor = Color.LightGray
        Else
            grdContest.Columns(COL_DATE).ReadOnly = False
            grdContest.Columns(COL_DATE).DefaultCellStyle.BackColor = Color.White
        End If
        If Not stPreference.iEDHour Then
            grdContest.Columns(COL_TIME).ReadOnly = True
            grdContest.Columns(COL_TIME).DefaultCellStyle.BackColor = Color.LightGray
        Else
            grdContest.Columns(COL_TIME).ReadOnly = False
            grdContest.Columns(COL_TIME).DefaultCellStyle.BackColor = Color.White
        End If
        If Not stPreference.iEDBand Then
            grdContest.Columns(COL_MHZ).ReadOnly = True
            grdContest.Columns(COL_MHZ).DefaultCellStyle.BackColor = Color.LightGray
        Else
            grdContest.Columns(COL_MHZ).ReadOnly = False
            grdContest.Columns(COL_MHZ).DefaultCellStyle.BackColor = Color.White
        End If
        If Not stPreference.iEDMode Then
            grdContest.Columns(COL_MODE).ReadOnly = True
            grdContest.Columns(COL_MODE).DefaultCellStyle.BackColor = Color.LightGray
        Else
            grdContest.Columns(COL_MODE).ReadOnly = False
            grdContest.Columns(COL_MODE).DefaultCellStyle.BackColor = Color.White
        End If
        If Not stPreference.iEDRST Then
            grdContest.Columns(COL_RST).ReadOnly = True
            grdContest.Columns(COL_RST).DefaultCellStyle.BackColor = Color.LightGray
        Else
            grdContest.Columns(COL_RST).ReadOnly = False
            grdContest.Columns(COL_RST).DefaultCellStyle.BackColor = Color.White
        End If
        If Not stPreference.iEDMolt Then
            grdContest.Columns(COL_MOLT).ReadOnly = True
            grdContest.Columns(COL_MOLT).DefaultCellStyle.BackColor = Color.LightGray
        Else
            grdContest.Columns(COL_MOLT).ReadOnly = False
            grdContest.Columns(COL_MOLT).DefaultCellStyle.BackColor = Color.White
        End If
        If Not stPreference.iEDNote Then
            grdContest.Columns(COL_NOTE).ReadOnly = True
            grdContest.Columns(COL_NOTE).DefaultCellStyle.BackColor = Color.LightGray
        Else
            grdContest.Columns(COL_NOTE).ReadOnly = False
            grdContest.Columns(COL_NOTE).DefaultCellStyle.BackColor = Color.White
        End If

        ' default
        grdContest.Columns(COL_QRB).ReadOnly = True
        grdContest.Columns(COL_QRB).DefaultCellStyle.BackColor = Color.LightGray

        ' default
        grdContest.Columns(COL_QRBTOT).ReadOnly = True
        grdContest.Columns(COL_QRBTOT).DefaultCellStyle.BackColor = Color.LightGray

        grdContest.Columns(COL_CALL).DefaultCellStyle.BackColor = Color.White
        grdContest.Columns(COL_PROG).DefaultCellStyle.BackColor = Color.White
        grdContest.Columns(COL_LOC).DefaultCellStyle.BackColor = Color.White

        ' imposta colore celle riga per riga

        ImpostaColoreCelle()

    End Sub

    Private Sub ImpostaColoreCelle()
        Dim iCount As Integer
        iCount = 0
        ' The wait cursor covers the loop, which touches every cell that needs colour in every
        ' row.
        Me.Cursor = Cursors.WaitCursor
        Dim row As DataGridViewRow
        For Each row In grdContest.Rows
            ' The row index comes from a counter, not from the row object, and it matches the
            ' order of the For Each.
            ReimpostaColoreColonneEdit(iCount)
            iCount = iCount + 1
        Next
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub SetDimGrdContest()
        ' default dimensioni colonne
        Dim sGrd(GRD_NCOLS - 1) As String
        ' Default widths in pixels, one per column and indexed by the COL_ constants; a width
        ' saved in the property file takes their place.
        sGrd(COL_QSONUM) = "51"
        sGrd(COL_RSTD) = "51"
        sGrd(COL_DATE) = "88"
        sGrd(COL_TIME) = "55"
        sGrd(COL_MHZ) = "63"
        sGrd(COL_MODE) = "55"
        sGrd(COL_CALL) = "136"
        sGrd(COL_RST) = "62"
        sGrd(COL_PROG) = "78"
        sGrd(COL_LOC) = "96"
        sGrd(COL_MOLT) = "90"
        sGrd(COL_QRB) = "84"
        sGrd(COL_QRBTOT) = "84"
        sGrd(COL_NOTE) = "200"

        ' preleva dimensioni colonne dal file di proprieta'
        ReadGridDim("grdcontest_dim", sGrd)

    End Sub

    Private Sub ReadGridDim(ByVal Paragraph As String, ByVal sDef() As String)
        Dim col As Integer
        For col = 0 To COL_NOTE
            ' Builds a three-digit key: Str(7) gives " 7", Mid drops the leading space, and
            ' Right("0007", 3) gives "007"; column 12 gives "012".
            Dim key As String = Strings.Right("000" & Mid(Str(col), 2), 3)
            ' The saved text, or the default when no key is found, goes through Val, so a
            ' non-numeric entry becomes a width of 0.
            grdContest.Columns(col).Width = Val(leggiParametroFileProperty(Paragraph, key, sDef(col)))
        Next
    End Sub

    Private Sub frmContasst_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

    End Sub

    Private Sub frmContasst_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Sizes and the last file name are written before either question, so they are saved even
        ' if the user then cancels the close.
        WriteFormDim(Me)
        WriteGridDim(grdContest, "grdcontest_dim")
        WriteLastFile(sCurrentContestFileName)

        NotificaRigaNonConfermata()

        ' iSaved is -1 right after a load and is set to 0 when a cell edit starts, so any other
        ' value means there are edits not yet saved.
        If iSaved <> -1 Then
            If MessageBox.Show("ATTENZIONE! NON HAI SALVATO LE ULTIME MODIFICHE - VUOI SALVARE ADESSO ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Salva(-1)
            End If
        End If

        If MessageBox.Show("Chiusura CONTEST Assist - Confermi ?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            ' Answering No keeps the form open and the timer running; only a confirmed close stops
            ' tTimer.
            e.Cancel = True
        Else
            tTimer.Enabled = False
        End If

    End Sub

    Private Sub frmContasst_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        setupForm()
    End Sub
    Private Sub loadGridContestData()
        Dim row(GRD_NCOLS - 1) As String

        ' gridIsLoading stays true while rows are added, so other code can tell program-made rows
        ' from user edits.
        gridIsLoading = True
        grdContest.Rows.Clear()

        Dim iCount As Integer
        ' Copies the first TOT_REC_COUNT records in order, so grid row i matches stContest(i).
        For iCount = 0 To TOT_REC_COUNT - 1
            ' Numeric fields such as iQSONum, iProg, lQRB and lQRBTot are turned into strings when
            ' they are stored in the String array.
            row(COL_QSONUM) = stContest(iCount).iQSONum
            row(COL_RSTD) = stContest(iCount).sRSTd
            row(COL_DATE) = stContest(iCount).sDate
            row(COL_TIME) = stContest(iCount).sTime
            row(COL_MHZ) = stContest(iCount).sMhz
            row(COL_MODE) = stContest(iCount).sMode
            row(COL_CALL) = stContest(iCount).sCall
            row(COL_RST) = stContest(iCount).sRST
            row(COL_PROG) = stContest(iCount).iProg
            row(COL_LOC) = stContest(iCount).sLocat
            row(COL_MOLT) = stContest(iCount).sMolt
            row(COL_QRB) = stContest(iCount).lQRB
            row(COL_QRBTOT) = stContest(iCount).lQRBTot
            row(COL_NOTE) = stContest(iCount).sNote
            grdContest.Rows.Add(row)
        Next
        gridIsLoading = False
    End Sub

    Private Sub grdContest_CellBeginEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdContest.CellBeginEdit
        ' Any edit marks the log as unsaved and the row as unconfirmed, which FormClosing later
        ' checks through iSaved.
        iSaved = 0
        rigaConfermata = False
        ImpostaColoreColonneEdit(e.RowIndex)
    End Sub

    Private Sub grdContest_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdContest.CellEnter

        ' On the first row, read-only cells are made editable, so only rows after the first skip
        ' read-only cells by tab.
        If e.RowIndex = 0 Then
            If grdContest.CurrentRow.Cells(e.ColumnIndex).ReadOnly Then
                grdContest.CurrentRow.Cells(e.ColumnIndex).ReadOnly = False
            End If
        End If

        If grdContest.CurrentRow.Cells(e.ColumnIndex).ReadOnly Then
            ' Sending Tab moves the focus to the next cell, which raises CellEnter again until an
            ' editable cell is reached.
            SendKeys.Send("{tab}")
        End If
        'determina quello deve essere mostrato nel riquadro rapporto
        rowCurrent = e.RowIndex
        colCurrent = e.ColumnIndex
        ' rowCurrent and colCurrent are saved first, because the panel updates below all read the
        ' current row.
        SetDefault(grdContest.Rows(rowCurrent))
        ' visualizza rapporto
        DisplayRap(grdContest.Rows(rowCurrent))

        ' visualizza Azimut
        ComputeAzimut(grdContest.Rows(rowCurrent).Cells(COL_LOC).Value, grdContest.Rows(rowCurrent))

        'ricerca call in lista
        CheckCallSign(rowCurrent, colLeave, grdContest.Rows(rowCurrent))

        ' ricerca in helplog flaggato
        SearchHlpCall(rowCurrent, colLeave, grdContest.Rows(rowCurrent).Cells(COL_CALL).Value)

    End Sub

    Public Sub loadCurrentContestFile()
        ' Order matters: the arrays are cleared, the file is read into stContest, the grid is
        ' filled, and then the QRB total is worked out from the loaded data.
        ClearContestDataAndGrid()
        loadContestData(sCurrentContestFileName)
        loadGridContestData()
        GetQRBTot()
        ' Needs at least one row in the grid; setting the current cell raises CellEnter for the
        ' Call column.
        grdContest.CurrentCell = grdContest.Rows(0).Cells(COL_CALL)
        ' Set last, so the freshly loaded file counts as saved even if something above changed
        ' iSaved.
        iSaved = -1
    End Sub

    Public Sub ClearContestDataAndGrid()
        grdContest.Rows.Clear()
        grdContest.Refresh()
        ' ReDim without Preserve throws away all earlier records and makes MAX_REC + 1 empty
        ' entries.
        ReDim stContest(MAX_REC)
    End Sub

    Public Sub ClearContestData()
        ' Clears only the records; the grid keeps whatever rows it already shows.
        ReDim stContest(MAX_REC)
    End Sub

End Class
