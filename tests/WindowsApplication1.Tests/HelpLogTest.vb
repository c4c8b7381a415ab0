' Help log, quick manual, report mail, web help; and the help log search rules.
Imports System.Reflection

Public Class HelpLogTest

    <Fact>
    Public Sub HelpLog_TrasferisceCercaMentreSiScriveECopiaIlLocatore()
        UI.Esegui(Sub()
                      NuovaCartella()
                      ' This preference is written before Avvia, so the file already holds it when
                      ' the form starts.
                      scriviParametroFileProperty("Preference", "ViewInfo", "-1")
                      Dim sFile As String = ScriviContest("help.gfc", RIGHE_ESEMPIO)
                      Dim f As frmContasst = Avvia(sFile)
                      ' Both transfers are confirmed with Si and then acknowledged with Ok.
                      ' Testi(3) is therefore the closing message of the second transfer.
                      Using m As New Modali(Modali.Si, Modali.Ok, Modali.Si, Modali.Ok)
                          f.TrasferisciSuHelpLogToolStripMenuItem.PerformClick()
                          f.TrasferisciSuHelpLogToolStripMenuItem.PerformClick()
                          Assert.Equal("Trasferimento eseguito con successo", m.Testi(3))
                      End Using
                      Dim righe() As String = File.ReadAllLines(logDataPath & "helplog.hlg")
                      ' Two transfers of the three-QSO sample leave six lines, so the second
                      ' transfer appends rather than replaces. Row 4 is the second QSO of the
                      ' second copy.
                      Assert.Equal(6, righe.Length)
                      ' Each record is a quoted comma-separated line holding call, locator, date,
                      ' band and note.
                      Assert.Equal("""IK2DEF/P"",""JN45NM"",""15-06-2018"",""144"",""RM""", righe(4))
                      Chiudi(f)
                      ' The form is reopened so that the search below reads the help log file
                      ' written above.
                      f = Avvia(sFile)
                      ' Typing lowercase "ik2d" in column 6 and leaving the cell runs the search.
                      ' Both stored copies of IK2DEF/P fill result slots 1 and 2, because
                      ' duplicates are not merged. Slot 3 stays empty.
                      Vai(f, 3, 6) : Digita(f, "ik2d") : Vai(f, 3, 7)
                      Assert.Equal({"IK2DEF/P", "JN45NM", "15-06-2018", "144", "RM"}, {f.txtHlpcall1.Text, f.txtHlpLocator1.Text, f.txtHlpData1.Text, f.txtHlpBanda1.Text, f.txtHlpNota1.Text})
                      Assert.Equal("IK2DEF/P", f.txtHlpcall2.Text)
                      Assert.Equal("", f.txtHlpcall3.Text)
                      Vai(f, 3, 9)
                      ' OnKeyDown is protected on DataGridView, so F12 is delivered through
                      ' reflection straight to the grid. The lambda is kept so the same keypress
                      ' can be sent again later.
                      Dim f12 = Sub() GetType(DataGridView).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.grdContest, {New KeyEventArgs(Keys.F12)})
                      f12()
                      Assert.Equal("JN45NM", f.grdContest.Rows(3).Cells(9).Value)
                      ' The cell is cleared so the next assertion can only pass if cmdHlp2 writes
                      ' the second result's locator. That locator is also JN45NM.
                      f.grdContest.Rows(3).Cells(9).Value = ""
                      f.cmdHlp2.PerformClick()
                      Assert.Equal("JN45NM", f.grdContest.Rows(3).Cells(9).Value)
                      ' Copying a locator into the row does not confirm the row.
                      Assert.False(rigaConfermata)
                      ' a call too short to search clears the results too: F12 then copies nothing
                      Vai(f, 3, 6) : Digita(f, "I3") : Vai(f, 3, 9)
                      ' The cell is emptied first so that a leftover JN45NM cannot hide a copy
                      ' made by F12.
                      f.grdContest.Rows(3).Cells(9).Value = ""
                      f12()
                      Assert.Equal("", f.grdContest.Rows(3).Cells(9).Value)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub HelpLog_TrasferimentoRifiutatoSeIlLogNonESalvato()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim f As frmContasst = Avvia(ScriviContest("help.gfc", RIGHE_ESEMPIO))
                      ' Setting iSaved to 0 marks the log as unsaved. The transfer then stops
                      ' after one Ok message and never creates helplog.hlg.
                      iSaved = 0
                      Using m As New Modali(Modali.Ok)
                          f.TrasferisciSuHelpLogToolStripMenuItem.PerformClick()
                          Assert.Contains("NON HAI SALVATO", m.Testi.Single())
                      End Using
                      Assert.False(File.Exists(logDataPath & "helplog.hlg"))
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub RicercaNellHelpLog_TreModiRisultatiOltreIlLimiteEFileMancante()
        NuovaCartella()
        ' The search reads the path from sCurrentHelplogFileName, not from the form. On the first
        ' call the file does not exist yet, so the search returns False.
        sCurrentHelplogFileName = logDataPath & "helplog.hlg"
        Dim risultati(2) As HelpLoglightType
        Assert.False(SearchInHelplogByCall("IK0ABC", risultati, 0))
        File.WriteAllLines(sCurrentHelplogFileName, {"""IK0ABC"",""JN61FW"",""01-06-2018"",""144"",""a""",
                                                     """IK0ABC/P"",""JN62AA"",""02-06-2018"",""432"",""b""",
                                                     """HB9/IK0ABC"",""JN36AA"",""03-06-2018"",""144"",""""",
                                                     """IK0ABD"",""JN63AA"",""04-06-2018"",""144"",""""",
                                                     """IZ0ABC"",""JN64AA"",""05-06-2018"",""144"",""""",
                                                     """IK0AB"",""JN65AA"",""06-06-2018"",""144"","""""})
        ' With mode 1 the lowercase "ik0abc" matches only the exact IK0ABC, so the comparison
        ' ignores case but not extra text. IK0ABC/P is not returned.
        Assert.True(SearchInHelplogByCall("ik0abc", risultati, 1))
        Assert.Equal({"IK0ABC", Nothing, Nothing}, risultati.Select(Function(r) r.sCall))
        ' ReDim clears the slots between searches, so each assertion sees only that search's
        ' results.
        ReDim risultati(2)
        ' Mode 2 matches calls that begin with the key. IK0ABC and IK0ABC/P match, while
        ' HB9/IK0ABC and IK0ABD do not.
        Assert.True(SearchInHelplogByCall("IK0ABC", risultati, 2))
        Assert.Equal({"IK0ABC", "IK0ABC/P", Nothing}, risultati.Select(Function(r) r.sCall))
        Assert.Equal("JN62AA", risultati(1).sLocat)
        ReDim risultati(2)
        ' In mode 0 all six calls contain "0AB", but the array has only three slots. It takes the
        ' first three in file order, and the call still returns True.
        Assert.True(SearchInHelplogByCall("0AB", risultati, 0))
        Assert.Equal({"IK0ABC", "IK0ABC/P", "HB9/IK0ABC"}, risultati.Select(Function(r) r.sCall))
        Assert.False(SearchInHelplogByCall("I5XYZ", risultati, 0))
    End Sub

    <Fact>
    Public Sub ManualeRapido_TastiEMenuInFrmView()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim f As frmContasst = Avvia()
                      Dim sTesto As String = ""
                      Using New Modali(Sub(d)
                                           sTesto = CType(d, frmView).txtView.Text
                                           d.DialogResult = DialogResult.OK
                                       End Sub)
                          f.ManualeRapidoToolStripMenuItem.PerformClick()
                      End Using
                      For Each s In {"F5", "F12", "Ctrl+F1", "Export EDI", "Trasferisci su Help Log"}
                          Assert.Contains(s, sTesto)
                      Next
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub InviaSegnalazione_ApreIlProgrammaDiPostaConIlMessaggio()
        Dim sBin As String = NuovaCartella() & "bin"
        Directory.CreateDirectory(sBin)
        Dim sTraccia As String = logDataPath & "posta.txt"
        ' A fake xdg-open script is placed in a private bin folder. It writes its first argument
        ' to the trace file, so the mailto link the form launches can be read back.
        File.WriteAllText(sBin & "/xdg-open", "#!/bin/sh" & vbLf & "echo ""$1"" > '" & sTraccia & "'" & vbLf)
        ' The script is made executable so the shell will run it.
        Process.Start("chmod", "+x " & sBin & "/xdg-open").WaitForExit()
        Dim sPath As String = Environment.GetEnvironmentVariable("PATH")
        ' The folder is prepended to PATH with the Unix ":" separator, so the fake opener is found
        ' before the system one.
        Environment.SetEnvironmentVariable("PATH", sBin & ":" & sPath)
        Try
            UI.Esegui(Sub()
                          Dim f As frmContasst = Avvia()
                          Using m As New Modali()
                              f.InviaSegnalazioneToolStripMenuItem.PerformClick()
                              ' The opener runs as a separate process, so the test polls until the
                              ' trace file appears.
                              Attendi(Function() File.Exists(sTraccia))
                              ' No dialog is recorded, which means the launch raised no error
                              ' message.
                              Assert.Empty(m.Testi)
                          End Using
                          Chiudi(f)
                      End Sub)
        Finally
            ' PATH is restored in Finally so later tests get the real opener even if an assertion
            ' failed.
            Environment.SetEnvironmentVariable("PATH", sPath)
        End Try
        ' The mailto text is percent-encoded, so it is unescaped before the subject is checked.
        Dim sMail As String = Uri.UnescapeDataString(File.ReadAllText(sTraccia).Trim())
        Assert.StartsWith("mailto:?subject=", sMail)
        Assert.Contains("CONTEST Assist versione 6.0 - IK0XYZ", sMail)
    End Sub

    <Fact>
    Public Sub AiutoWeb_ApreLaFinestraSenzaErrori()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim f As frmContasst = Avvia()
                      Dim bCaricata As Boolean
                      Using m As New Modali(Sub(d)
                                                ' ScriptErrorsSuppressed is read while the web help
                                                ' form is still open, just before the handler closes
                                                ' it with OK.
                                                bCaricata = CType(d, frmWebHelp).webBrowser.ScriptErrorsSuppressed
                                                d.DialogResult = DialogResult.OK
                                            End Sub)
                          f.AiutoWebToolStripMenuItem.PerformClick()
                          Assert.Single(m.Testi)
                      End Using
                      Assert.True(bCaricata)
                      Chiudi(f)
                  End Sub)
    End Sub
End Class
