' The grid, the contest file and the locator; and the rules they rest on.
Imports System.Reflection

Public Class GrigliaTest

    ''' <summary>
    ''' Reads a cell as text, so assertions compare strings whatever type the grid holds.
    ''' </summary>
    Private Shared Function Cella(ByVal f As frmContasst, ByVal riga As Integer, ByVal colonna As Integer) As String
        Return CStr(f.grdContest.Rows(riga).Cells(colonna).Value)
    End Function

    <Fact>
    Public Sub LogQSO_DefaultQRBTotaleRapportoAzimutENominativoDoppio()
        UI.Esegui(Sub()
                      NuovaCartella()
                      ' An empty contest file leaves only the grid's new row.
                      Dim f As frmContasst = Avvia(ScriviContest("qso.gfc", {}))
                      ' Typing a call in the new row and leaving the cell fills the defaults:
                      ' number 1, report 59, today's date, time 00.00, band 144 and mode SSB.
                      Vai(f, 0, 6) : Digita(f, "IZ1ABC") : Vai(f, 0, 7)
                      Assert.Equal({"1", "59", Format(Now, "dd-MM-yyyy"), "00.00", "144", "SSB"}, Enumerable.Range(0, 6).Select(Function(c) Cella(f, 0, c)))
                      Assert.Equal("59", Cella(f, 0, 7))
                      ' Moving to row 1 ends row 0. The distance from the own locator JN61FW to
                      ' JN45OL is 472, and because this is the first QSO the running total is also
                      ' 472.
                      Vai(f, 0, 9) : Digita(f, "JN45OL") : Vai(f, 1, 9)
                      Assert.Equal("472", Cella(f, 0, 11))
                      Assert.Equal("472", Cella(f, 0, 12))
                      Assert.Equal(472, stContest(0).lQRB)
                      ' Returning to the row shows its three-digit progressive number, its locator
                      ' and the beam heading in both directions.
                      Vai(f, 0, 9)
                      Assert.Equal("001", f.lblRptProg.Text)
                      Assert.Equal("JN45OL", f.txtAntQsoLocator.Text)
                      Assert.Equal("328" & ChrW(176), f.txtAntMyAzimut.Text)
                      Assert.Equal("145" & ChrW(176), f.txtAntQsoAzimut.Text)
                      ' The same base call with a /p suffix is flagged as a duplicate in the
                      ' notification panel, while the new row still gets number 2.
                      Vai(f, 1, 6) : Digita(f, "iz1abc/p") : Vai(f, 1, 7)
                      Assert.Equal("2", Cella(f, 1, 0))
                      Assert.True(f.panNotifiche.Visible)
                      Assert.Contains("Nominativo esistente", f.txtNotifica.Text)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub CelleDellaGriglia_NumeriELunghezzeControllati()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim f As frmContasst = Avvia(ScriviContest("celle.gfc", RIGHE_ESEMPIO))
                      ' Letters in the numeric column 8 keep the current cell in that column and
                      ' set an error text on the row.
                      Vai(f, 0, 8) : Digita(f, "1x") : Vai(f, 0, 9)
                      Assert.Equal(8, f.grdContest.CurrentCell.ColumnIndex)
                      Assert.Equal("Inserire un valore numerico", f.grdContest.Rows(0).ErrorText)
                      ' A valid number clears the error and lets the move go ahead.
                      Digita(f, "15") : Vai(f, 0, 9)
                      Assert.Equal("", f.grdContest.Rows(0).ErrorText)
                      ' A 7-character locator is too long for column 9, so the cell stays current
                      ' with a length error.
                      Digita(f, "JN45OLX") : Vai(f, 0, 10)
                      Assert.Equal(9, f.grdContest.CurrentCell.ColumnIndex)
                      Assert.Equal("Valore troppo lungo", f.grdContest.Rows(0).ErrorText)
                      ' Drops the invalid text still in the editor before the window is closed.
                      f.grdContest.CancelEdit()
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Nuovo_RifiutaEstensioneEFileEsistenteAltrimentiLogVuoto()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim sVecchio As String = ScriviContest("vecchio.gfc", RIGHE_ESEMPIO)
                      Dim f As frmContasst = Avvia(sVecchio)
                      ' The four answers are used in order: a .txt name, the warning about the
                      ' extension, the name of an existing file, and the warning that it exists.
                      ' The warnings are therefore texts 1 and 3.
                      Using m As New Modali(ScegliFile(logDataPath & "nuovo.txt"), Modali.Ok, ScegliFile(sVecchio), Modali.Ok)
                          f.NuovoToolStripMenuItem.PerformClick()
                          f.NuovoToolStripMenuItem.PerformClick()
                          Assert.Contains(".GFC", m.Testi(1))
                          Assert.Contains("ESISTE", m.Testi(3))
                      End Using
                      ' Both refusals leave the old file and its 4 rows loaded.
                      Assert.Equal(sVecchio, sCurrentContestFileName)
                      Assert.Equal(4, f.grdContest.Rows.Count)
                      Using New Modali(ScegliFile(logDataPath & "nuovo.gfc"))
                          f.NuovoToolStripMenuItem.PerformClick()
                      End Using
                      Assert.Equal(logDataPath & "nuovo.gfc", sCurrentContestFileName)
                      Assert.Equal(sCurrentContestFileName, f.lblFileCorrente.Text)
                      ' An accepted new name gives an empty log: only the new row, no active
                      ' records and a total of 0.
                      Assert.Equal(1, f.grdContest.Rows.Count)
                      Assert.Equal(0, iCalcolaRecordAttivi(stContest))
                      Assert.Equal(0.0!, rQRBTot)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Apri_CaricaRecordDatiETotaliSoloSeIlLogESalvato()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim sFile As String = ScriviContest("apri.gfc", RIGHE_ESEMPIO)
                      Dim f As frmContasst = Avvia()
                      iSaved = 0
                      Using m As New Modali(Modali.Ok)
                          ' An unsaved log stops the open before any file dialog, with a single
                          ' warning.
                          f.ApriMenu.PerformClick()
                          Assert.Contains("NON HAI SALVATO", m.Testi.Single())
                      End Using
                      iSaved = -1
                      Using New Modali(ScegliFile(sFile))
                          f.ApriMenu.PerformClick()
                      End Using
                      Assert.Equal(sFile, sCurrentContestFileName)
                      Assert.Equal(4, f.grdContest.Rows.Count)
                      Assert.Equal("I3GHI", Cella(f, 2, 6))
                      Assert.Equal("Contest di prova", stContestData.sContest)
                      Assert.Equal(1351.0!, rQRBTot)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Salva_ScriveIlFileCheSiRiapreUgualeAncheDalTimer()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim sFile As String = ScriviContest("salva.gfc", RIGHE_ESEMPIO)
                      Dim f As frmContasst = Avvia(sFile)
                      ' The note contains a comma, to check that quoting keeps it as one field.
                      Vai(f, 0, 13) : Digita(f, "NOTA, FORTE") : Vai(f, 1, 13)
                      ' The multiplier is changed only in memory, so the reopened file shows
                      ' whether the save wrote it.
                      stContestData.rEndMolt = 1.5
                      f.SalvaToolStripMenuItem.PerformClick()
                      Dim righe() As String = File.ReadAllLines(sFile)
                      ' Index 23 is the last of the 24 header lines, so the QSO lines begin at
                      ' index 24.
                      Assert.Equal("6.0", righe(23))
                      ' text fields between double quotes, so that a comma in them is read back
                      Assert.Equal("1,""59"",""15-06-2018"",""10.05"",""144"",""SSB"",""IZ1ABC"",""59"",12,""JN45OL"","""",472,472,""NOTA, FORTE""", righe(24))
                      ' Text fields are quoted. The QSO number, the column 8 number, the distance
                      ' and the total are written bare.
                      Assert.Equal("2,""59"",""15-06-2018"",""10.20"",""144"",""SSB"",""IK2DEF/P"",""59"",7,""JN45NM"","""",480,952,""RM""", righe(25))
                      ' 27 lines are 24 header lines plus the three QSOs.
                      Assert.Equal(27, righe.Length)
                      Assert.Equal(-1, iSaved)
                      Chiudi(f)
                      f = Avvia(sFile)
                      ' After reopening, the quoted comma reads back as part of a single note.
                      Assert.Equal({"NOTA, FORTE", "IK2DEF/P", "RM", "I3GHI"}, {Cella(f, 0, 13), Cella(f, 1, 6), Cella(f, 1, 13), Cella(f, 2, 6)})
                      Assert.Equal("Contest di prova", stContestData.sContest)
                      Assert.Equal(1.5!, stContestData.rEndMolt)
                      File.Delete(sFile)
                      ' The file is deleted, the log marked unsaved and the timer set to fire
                      ' quickly, so the file's reappearance shows that the timer's autosave wrote
                      ' it.
                      stPreference.iAutoSaveM = 1
                      iSaved = 0
                      f.tTimer.Interval = 20
                      f.tTimer.Enabled = True
                      Attendi(Function() File.Exists(sFile))
                      f.tTimer.Enabled = False
                      ' Only the QSO lines are compared: those written by the timer must match the
                      ' menu save.
                      Assert.Equal(righe.Skip(24), File.ReadAllLines(sFile).Skip(24))
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub CancellaRiga_ConfermaSuLogSalvatoRicopiaERicalcolaIlTotale()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim f As frmContasst = Avvia(ScriviContest("cancella.gfc", RIGHE_ESEMPIO))
                      ' Invoke on the virtual method reaches the override of the grid's own type,
                      ' so this acts like pressing Delete.
                      Dim tasto = Sub() GetType(DataGridView).GetMethod("ProcessDataGridViewKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.grdContest, {New KeyEventArgs(Keys.Delete)})
                      ' from the new row, as after logging a QSO, a click on the header of row 2
                      Vai(f, 3, 6)
                      ' The point is 5 pixels inside the left edge of row 2's rectangle, so the
                      ' mouse-down falls on that row's header.
                      Dim r As Rectangle = f.grdContest.GetRowDisplayRectangle(2, False)
                      GetType(DataGridView).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.grdContest, {New MouseEventArgs(MouseButtons.Left, 1, r.X + 5, r.Y + r.Height \ 2, 0)})
                      iSaved = 0
                      ' With the log unsaved, Delete shows no message and removes nothing.
                      Using m As New Modali()
                          tasto()
                          Assert.Empty(m.Testi)
                      End Using
                      Assert.Equal(4, f.grdContest.Rows.Count)
                      iSaved = -1
                      ' With the log saved, the deletion is confirmed with Si and removes row 2
                      ' (I3GHI). That leaves 2 active records, a total of 952 (472 + 480) and an
                      ' unsaved log.
                      Using m As New Modali(Modali.Si)
                          tasto()
                          Assert.Contains("CONFERMI", m.Testi.Single())
                      End Using
                      Assert.Equal(3, f.grdContest.Rows.Count)
                      Assert.Equal(2, iCalcolaRecordAttivi(stContest))
                      Assert.Equal(952.0!, rQRBTot)
                      Assert.Equal(0, iSaved)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub RinumeraRicalcolaERefresh_NumeriQRBTotaliEStatistica()
        UI.Esegui(Sub()
                      NuovaCartella()
                      ' Each sample line's first character is replaced with 5, 9 and 13 (i * 4 +
                      ' 5), and the distance fields are set to 0, so Rinumera and Ricalcola have
                      ' work to do.
                      Dim sFile As String = ScriviContest("ricalcola.gfc", RIGHE_ESEMPIO.Select(Function(r, i) (i * 4 + 5) & Mid(r, 2).Replace(",472,", ",0,").Replace(",480,952,", ",0,0,").Replace(",399,1351,", ",0,0,")).ToArray())
                      Dim f As frmContasst = Avvia(sFile)
                      Assert.Equal("9", Cella(f, 1, 0))
                      f.RinumeraToolStripMenuItem.PerformClick()
                      Assert.Equal({"1", "2", "3"}, Enumerable.Range(0, 3).Select(Function(r) Cella(f, r, 0)))
                      f.RicalcolaToolStripMenuItem.PerformClick()
                      ' Ricalcola recomputes each distance from the locators and rebuilds the
                      ' running totals.
                      Assert.Equal({"472", "480", "399"}, Enumerable.Range(0, 3).Select(Function(r) Cella(f, r, 11)))
                      Assert.Equal({"472", "952", "1351"}, Enumerable.Range(0, 3).Select(Function(r) Cella(f, r, 12)))
                      Assert.Equal(1351, statistica.totQrb)
                      Assert.Equal(480, statistica.maxQrb)
                      ' The average is 1351 / 3 = 450.33, which gives 450.
                      Assert.Equal(450, statistica.avgQrb)
                      Assert.Equal(3, statistica.totQso)
                      ' The best QSO is index 1, the second row with the largest distance, 480.
                      Assert.Equal(1, iBestQSO)
                      stContest(0).iQSONum = 7
                      ' Refresh writes the in-memory record numbered 7 to the file, while the grid
                      ' cell still shows 1.
                      f.cmdRefresh.PerformClick()
                      Assert.StartsWith("7,", File.ReadAllLines(sFile)(24))
                      Assert.Equal("1", Cella(f, 0, 0))
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Rinumera_ConNumerazioneLiberaPartedalPrimoQSO()
        NuovaCartella()
        ' The record array is filled directly with three calls numbered 15, 18 and 21, followed by
        ' empty records.
        MAX_REC = 10
        ReDim stContest(MAX_REC)
        For i = 0 To 2
            stContest(i).sCall = "I" & i & "AA"
            stContest(i).iQSONum = 15 + i * 3
        Next
        stPreference.iFreeRenum = -1
        UI.Esegui(Sub()
                      Dim f As New frmContasst()
                      ' With free numbering on, the count starts from the first QSO's own number,
                      ' giving 15, 16 and 17. The empty fourth record stays at 0.
                      f.ReNumber(0)
                      Assert.Equal({15, 16, 17, 0}, stContest.Take(4).Select(Function(r) r.iQSONum))
                      stPreference.iFreeRenum = 0
                      ' With free numbering off, the count starts from 1.
                      f.ReNumber(0)
                      Assert.Equal({1, 2, 3, 0}, stContest.Take(4).Select(Function(r) r.iQSONum))
                      f.Dispose()
                  End Sub)
    End Sub

    <Fact>
    Public Sub Cerca_ElencaIQSODelNominativoERispostaVuotaNonFaNulla()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim f As frmContasst = Avvia(ScriviContest("cerca.gfc", RIGHE_ESEMPIO))
                      ' An empty answer to the search leaves the notification panel hidden.
                      Using New Modali(Modali.Scrivi(""))
                          f.cmdFind.PerformClick()
                      End Using
                      Assert.False(f.panNotifiche.Visible)
                      ' The lower-case search finds the call with its /p suffix and lists the QSO
                      ' number, the full call and the mode.
                      Using New Modali(Modali.Scrivi("ik2def"))
                          f.CercaToolStripMenuItem.PerformClick()
                      End Using
                      Assert.True(f.panNotifiche.Visible)
                      Assert.Contains("Nominativo IK2DEF Trovato", f.txtNotifica.Text)
                      Assert.Contains("QSO N° 2 : IK2DEF/P - SSB", f.txtNotifica.Text)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub AzimutDaLocatoreDigitato_PuntamentoNeiDueSensi()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim f As frmContasst = Avvia()
                      f.txtAntQsoLocator.Text = "jn45ol"
                      ' Enter in the locator box is sent through OnKeyPress. The lower-case
                      ' locator is accepted and gives the same headings as the grid.
                      GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.txtAntQsoLocator, {New KeyPressEventArgs(ChrW(13))})
                      Assert.Equal("328" & ChrW(176), f.txtAntMyAzimut.Text)
                      Assert.Equal("145" & ChrW(176), f.txtAntQsoAzimut.Text)
                      Assert.Equal("St. DX", f.txtAntQsoCall.Text)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Locatori_ValiditaDistanzaEAzimut()
        Dim rQrb As Single, rAz As Single
        ' A valid locator returns 0, lower case is accepted, and with factor 1 the distance is
        ' 472.
        Assert.Equal(0, ifComputeQRB("JN61FW", "jn45ol", 0, rQrb, 1))
        Assert.Equal(472.0!, rQrb)
        ' The last argument multiplies the distance: 472 × 1.5 = 708.
        ifComputeQRB("JN61FW", "JN45OL", 0, rQrb, 1.5)
        Assert.Equal(708.0!, rQrb)
        ' A four-character locator is accepted.
        ifComputeQRB("JN61FW", "JN61", 0, rQrb, 1)
        Assert.Equal(66.0!, rQrb)
        CalcolaAzimut("JN61FW", "JN45OL", rAz)
        Assert.Equal(328.0!, rAz)
        CalcolaAzimut("JN45OL", "JN61FW", rAz)
        Assert.Equal(145.0!, rAz)
        ' Each malformed locator, including the empty one, returns a non-zero value and leaves the
        ' distance at 0.
        For Each sErrato In {"ZZ99", "JN6", "JN61F", "JNA1", "JN61FZ", ""}
            Assert.NotEqual(0, ifComputeQRB("JN61FW", sErrato, 0, rQrb, 1))
            Assert.Equal(0.0!, rQrb)
        Next
        UI.Esegui(Sub()
                      Using m As New Modali(Modali.Ok)
                          ' With the third argument at -1, ZZ99 raises a message that names it,
                          ' while the blank locator raises none.
                          ifComputeQRB("JN61FW", "ZZ99", -1, rQrb, 1)
                          ifComputeQRB("JN61FW", " ", -1, rQrb, 1)
                          Assert.Contains("ZZ99", m.Testi.Single())
                      End Using
                  End Sub)
    End Sub

    <Fact>
    Public Sub FattoreMoltNominativoEConteggioRecord_Regole()
        Assert.Equal(2.0!, rGetMoltFactor("2"))
        ' The factor accepts a comma decimal with spaces around it. An empty or non-numeric text
        ' gives 1.
        Assert.Equal(1.5!, rGetMoltFactor(" 1,5 "))
        Assert.Equal(1.0!, rGetMoltFactor(""))
        Assert.Equal(1.0!, rGetMoltFactor("RM"))
        ' The cleaned call is trimmed, made upper case and stripped of /p. A /8 suffix gives the
        ' same result as no suffix.
        Assert.Equal("IK0ABC", sfClearCallSign(" ik0abc/p "))
        Assert.Equal(sfClearCallSign("IK0ABC"), sfClearCallSign("ik0abc/8"))
        Dim s As String = "1,5,6"
        ' The return value is the number of replacements, here 2.
        Assert.Equal(2, ifSearchAndReplace(s, ",", "."))
        Assert.Equal("1.5.6", s)
        Dim recs(5) As ContestType
        recs(0).sCall = "A" : recs(1).sCall = "B" : recs(3).sCall = "D"
        ' The count stops at the first record with no call, so D at index 3 is not counted.
        Assert.Equal(2, iCalcolaRecordAttivi(recs))
    End Sub

    <Fact>
    Public Sub FileNameIsOk_VuotoPassaEstensioneECartellaControllate()
        NuovaCartella()
        UI.Esegui(Sub()
                      Dim sPath As String = "", sNome As String = "", sEst As String = "", sCompleto As String = ""
                      Using m As New Modali(Modali.Ok, Modali.Ok)
                          ' A blank name passes (-1) without a message.
                          Assert.Equal(-1, FileNameIsOk("  ", ".GFC"))
                          Assert.Equal(0, FileNameIsOk(logDataPath & "a.txt", ".GFC"))
                          ' A wrong extension and a missing folder are each refused with a
                          ' message, which gives 2 texts.
                          Assert.Equal(0, FileNameIsOk(logDataPath & "manca/a.gfc", ".GFC"))
                          Assert.Equal(2, m.Testi.Count)
                          ' A valid name passes without a message. It returns the folder without
                          ' its trailing separator, the bare name, and the extension in its
                          ' original case.
                          Assert.Equal(-1, FileNameIsOk(logDataPath & "a.gfc", ".GFC", sPath, sNome, sEst, sCompleto))
                          Assert.Equal(2, m.Testi.Count)
                      End Using
                      Assert.Equal(logDataPath.TrimEnd(Path.DirectorySeparatorChar), sPath)
                      Assert.Equal("a", sNome)
                      Assert.Equal(".gfc", sEst)
                  End Sub)
    End Sub
End Class
