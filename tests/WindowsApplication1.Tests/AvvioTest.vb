' Start, contest data, preferences, About, map and exit; and the settings file rules they rest on.
Public Class AvvioTest

    <Fact>
    Public Sub PrimoAvvio_CreaCartellaChiedeNominativoEApreDatiDelContest()
        ' Runs a first start: the data folder is a "dati" folder inside a new temporary folder,
        ' and no settings file is prepared beforehand.
        UI.Esegui(Sub()
                      ' The "dati" folder does not exist yet, so the start itself must create it
                      ' along with contasst.ini, which is checked below.
                      logDataPath = Path.Combine(Path.GetTempPath(), "contasst-" & Guid.NewGuid().ToString("N"), "dati") & Path.DirectorySeparatorChar
                      Dim f As New frmContasst()
                      ' The answers are used in order: the call-sign prompt receives "ik0xyz",
                      ' then the contest-data dialog is accepted with its OK button.
                      Using m As New Modali(Modali.Scrivi("ik0xyz"),
                                            Sub(d) CType(d, frmContData).OK_Button.PerformClick())
                          f.Show()
                          Attendi(Function() m.Testi.Count = 2)
                          ' After the two expected dialogs, a third one gets a short time to
                          ' appear, so the exact count of 2 also proves that nothing else was
                          ' asked.
                          Attendi(Function() m.Testi.Count > 2, 0.5)
                          Assert.Equal(2, m.Testi.Count)
                          Assert.Contains("Nominativo", m.Testi(0))
                      End Using
                      Assert.True(File.Exists(logDataPath & "contasst.ini"))
                      ' The call sign typed in lower case is stored in upper case.
                      Assert.Equal("IK0XYZ", leggiParametroFileProperty("GenData", "Call", ""))
                      ' With no last file recorded, the start loads the sample contest ESEMPIO.GFC
                      ' from the data folder.
                      Assert.Equal("ESEMPIO", stContestData.sContest)
                      Assert.Equal(logDataPath & "ESEMPIO.GFC", sCurrentContestFileName)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub AvvioSuccessivo_CaricaUltimoFileEMostraAbout()
        UI.Esegui(Sub()
                      NuovaCartella()
                      ' The file holds 24 header lines and then the three sample QSOs, and Avvia
                      ' records it as the last file before the window opens.
                      Dim sFile As String = ScriviContest("prova.gfc", RIGHE_ESEMPIO)
                      Dim f As frmContasst = Avvia(sFile)
                      ' The grid has 4 rows: the three QSOs plus the grid's empty new row.
                      Assert.Equal(4, f.grdContest.Rows.Count)
                      Assert.Equal("IK2DEF/P", f.grdContest.Rows(1).Cells(6).Value)
                      Assert.Equal("Contest di prova", stContestData.sContest)
                      ' 1351 is the running total stored on the last sample line, which is 472 +
                      ' 480 + 399.
                      Assert.Equal(1351.0!, rQRBTot)
                      ' A log that was just loaded counts as saved (-1). Later tests show 0 after
                      ' a change and the "NON HAI SALVATO" warning when the value is 0.
                      Assert.Equal(-1, iSaved)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub DatiDelContest_RifiutaNominativoVuotoESalvaIDatiDellaStazione()
        UI.Esegui(Sub()
                      Dim f As frmContasst = Avvia()
                      Dim bRimastoAperto As Boolean
                      ' The first OK is pressed with a blank call sign and must leave the dialog
                      ' open. Modali.Ok answers the warning it raises, which is the second
                      ' recorded text. The second OK, with valid data, closes the dialog.
                      Using m As New Modali(Sub(d)
                                                Dim c = CType(d, frmContData)
                                                c.txtDatGenCALL.Text = " "
                                                c.OK_Button.PerformClick()
                                                bRimastoAperto = c.Visible
                                                c.txtDatGenCALL.Text = "IK9ZZZ"
                                                c.txtContCONTEST.Text = "Contest delle Sezioni"
                                                c.optMoltCfg2.Checked = True
                                                ' A comma decimal is accepted, so "1,5" becomes 1.5.
                                                c.txtContENDMOLT.Text = "1,5"
                                                c.OK_Button.PerformClick()
                                            End Sub, Modali.Ok)
                          f.DatiDelContestToolStripMenuItem.PerformClick()
                          Assert.Contains("obbligatorio", m.Testi(1))
                      End Using
                      Assert.True(bRimastoAperto)
                      Assert.Equal("Contest delle Sezioni", stContestData.sContest)
                      Assert.Equal(2, stContestData.iMoltCfg)
                      Assert.Equal(1.5!, stContestData.rEndMolt)
                      ' Changing the contest data marks the log as unsaved.
                      Assert.Equal(0, iSaved)
                      stGenData.sCall = ""
                      ' The call sign is cleared in memory and read back, which proves it was
                      ' written to the settings file.
                      ReadGenData()
                      Assert.Equal("IK9ZZZ", stGenData.sCall)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Preferenze_SalvateEColonneDellaGrigliaCheLeSeguono()
        UI.Esegui(Sub()
                      Dim f As frmContasst = Avvia()
                      Using New Modali(Sub(d)
                                           Dim p = CType(d, frmPreference)
                                           ' Turning off QSO-number editing and turning on
                                           ' autosave must change the grid columns and the timer.
                                           ' The offset 15 and the empty minutes test how
                                           ' out-of-range and empty values are stored.
                                           p.chkEDQSO.Checked = False
                                           p.chkAUTOSAVE.Checked = True
                                           p.txtTZ.Text = "15"
                                           p.txtMin.Text = ""
                                           Try
                                               p.OK_Button.PerformClick()
                                           Finally
                                               p.Close() ' an OK that fails leaves the dialog open
                                           End Try
                                       End Sub)
                          f.PreferenzeToolStripMenuItem.PerformClick()
                      End Using
                      Assert.Equal("0", leggiParametroFileProperty("Preference", "EDQSO", ""))
                      Assert.Equal("-1", leggiParametroFileProperty("Preference", "AutoSave", ""))
                      ' An offset of 15 is stored as 12, and the empty autosave minutes are stored
                      ' as 0.
                      Assert.Equal("12", leggiParametroFileProperty("Preference", "TZOffset", ""))
                      Assert.Equal("0", leggiParametroFileProperty("Preference", "AutoSaveM", ""))
                      ' With QSO-number editing off, column 0 becomes read-only and light grey,
                      ' while column 1 stays editable.
                      Assert.True(f.grdContest.Columns(0).ReadOnly)
                      Assert.Equal(Color.LightGray, f.grdContest.Columns(0).DefaultCellStyle.BackColor)
                      Assert.False(f.grdContest.Columns(1).ReadOnly)
                      ' Turning autosave on starts the form's timer.
                      Assert.True(f.tTimer.Enabled)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub About_MostraVersioneFileDiSettingsEHelpLog()
        UI.Esegui(Sub()
                      Dim f As frmContasst = Avvia()
                      Dim sTesto As String = "", sVersione As String = ""
                      Using New Modali(Sub(d)
                                           ' Both texts are read before the About box is closed by
                                           ' setting its DialogResult.
                                           sTesto = CType(d, frmAbout).txtPropertyfile.Text
                                           sVersione = CType(d, frmAbout).lblVersione.Text
                                           d.DialogResult = DialogResult.OK
                                       End Sub)
                          f.ToolStripMenuItem1.PerformClick()
                      End Using
                      Assert.Equal("Versione 6.0", sVersione)
                      ' The About text gives the full paths of the settings file and the help log
                      ' inside the current data folder.
                      Assert.Contains(logDataPath & "contasst.ini", sTesto)
                      Assert.Contains(logDataPath & "helplog.hlg", sTesto)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Mappa_AnnunciaLaProssimaVersione()
        UI.Esegui(Sub()
                      Dim f As frmContasst = Avvia()
                      Using m As New Modali(Modali.Ok)
                          ' The map button does nothing except show a single message.
                          f.cmdMap.PerformClick()
                          Assert.Contains("prossima versione", m.Testi.Single())
                      End Using
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Esci_SalvaDimensioniEUltimoFileChiedeSalvataggioEConferma()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim sFile As String = ScriviContest("esci.gfc", RIGHE_ESEMPIO)
                      Dim f As frmContasst = Avvia(sFile)
                      ' The width of column 6 is changed so that the exit path can be seen storing
                      ' it.
                      f.grdContest.Columns(6).Width = 150
                      ' The log is marked unsaved and its file deleted. Answering Si to the save
                      ' question must write the file again, and answering No to the exit
                      ' confirmation must keep the window open.
                      iSaved = 0
                      File.Delete(sFile)
                      Using m As New Modali(Modali.Si, Modali.No)
                          f.Close()
                          Assert.Contains("NON HAI SALVATO", m.Testi(0))
                          Assert.Contains("Confermi", m.Testi(1))
                      End Using
                      Assert.False(f.IsDisposed)
                      Assert.True(File.Exists(sFile))
                      ' Column widths are stored in the grdcontest_dim section under the column
                      ' index written with three digits.
                      Assert.Equal("150", leggiParametroFileProperty("grdcontest_dim", "006", ""))
                      Assert.Equal(CStr(f.Width), leggiParametroFileProperty("frmContasst", "winWidth", ""))
                      Assert.Equal(sFile, sfReadLastFile())
                      ' After the save, only the confirmation remains, and Si lets the form close
                      ' and be disposed.
                      Using New Modali(Modali.Si)
                          f.Close()
                      End Using
                      Assert.True(f.IsDisposed)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FileDiSettings_SezioniEChiaviMancantiDannoIlDefaultLeScrittureSostituiscono()
        NuovaCartella()
        ' A missing section or key returns the given default.
        Assert.Equal("def", leggiParametroFileProperty("A", "k", "def"))
        scriviParametroFileProperty("A", "k", "1")
        scriviParametroFileProperty("B", "k", "2")
        scriviParametroFileProperty("A", "j", "3")
        ' Section and key names match without regard to case, so this write replaces "k" in
        ' section "A". The line keeps its place but takes the new spelling "K".
        scriviParametroFileProperty("a", "K", "4")
        Assert.Equal("4", leggiParametroFileProperty("A", "k", "def"))
        Assert.Equal("3", leggiParametroFileProperty("A", "j", "def"))
        Assert.Equal("2", leggiParametroFileProperty("B", "k", "def"))
        Assert.Equal("def", leggiParametroFileProperty("B", "j", "def"))
        Assert.Equal("def", leggiParametroFileProperty("C", "k", "def"))
        ' Sections keep the order in which they were first written, and a new key is appended at
        ' the end of its own section.
        Assert.Equal({"[A]", "K=4", "j=3", "[B]", "k=2"}, File.ReadAllLines(sIniFileName))
    End Sub

    <Fact>
    Public Sub PrimoAvvio_DefaultDiPreferenzeEDatiGenerali()
        ' A folder with only a fresh settings file returns the built-in defaults for general data
        ' and preferences.
        NuovaCartella()
        ReadGenData()
        ReadPreference()
        Assert.Equal("DRARIREN", stGenData.sCall)
        Assert.Equal(-1, stPreference.iEDQSO)
        Assert.Equal(-1, stPreference.iEDNote)
        Assert.Equal(0, stPreference.iAutoSave)
        Assert.Equal(5, stPreference.iAutoSaveM)
        Assert.Equal("59", stPreference.sRapRST)
        Assert.Equal("notepad.exe", stPreference.sEditPRG)
        ' With no last file recorded, the last file defaults to ESEMPIO.GFC in the data folder.
        Assert.Equal(logDataPath & "ESEMPIO.GFC", sfReadLastFile())
    End Sub
End Class
