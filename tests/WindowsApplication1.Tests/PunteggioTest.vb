' Statistics, log and summary sheets, EDI and the other exports; and the score, format and check
' rules they rest on.
Public Class PunteggioTest

    ' The sample log, with its distances not yet computed.
    Private Shared Function AvviaSenzaQRB(ByVal sNome As String) As frmContasst
        ' Each sample row stores the QSO distance and then the running total: 472; 480 giving 952;
        ' 399 giving 1351. Replacing both with 0,0 makes the form compute distances itself.
        Return Avvia(ScriviContest(sNome, RIGHE_ESEMPIO.Select(Function(r) r.Replace(",472,472,", ",0,0,").Replace(",480,952,", ",0,0,").Replace(",399,1351,", ",0,0,")).ToArray()))
    End Function

    <Fact>
    Public Sub Statistica_MostraQSOTotaleQSOPiuLungoMediaEMoltiplicatori()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim f As frmContasst = AvviaSenzaQRB("stat.gfc")
                      Dim sTesto As String = ""
                      Using New Modali(Sub(d)
                                           sTesto = CType(d, frmView).txtView.Text
                                           d.DialogResult = DialogResult.OK
                                       End Sub)
                          ' The statistics come from the recomputed distances.
                          f.cmdStatistica.PerformClick()
                      End Using
                      Assert.Contains("QSO validi     : 3", sTesto)
                      Assert.Contains("QRB totale     : 1351 km", sTesto)
                      Assert.Contains("QSO piu' lungo : IK2DEF/P - 480 km", sTesto)
                      ' The average is 1351 km / 3 QSOs = 450.33, shown as 450.
                      Assert.Contains("QRB medio      : 450 km", sTesto)
                      ' The two multipliers are the big squares JN45 and JN65.
                      Assert.Contains("Moltiplicatori : 2", sTesto)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Log_ScrittoConIntestazioneEApertoConEditPRG()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim sTraccia As String = logDataPath & "aperti.txt"
                      ' EditPRG is set to the program made by EditorCheRegistra. The assertions
                      ' below expect it to write the path of the file it was given into sTraccia.
                      scriviParametroFileProperty("Preference", "EditPRG", EditorCheRegistra(sTraccia))
                      Dim f As frmContasst = AvviaSenzaQRB("log.gfc")
                      f.LogToolStripMenuItem.PerformClick()
                      Dim righe() As String = File.ReadAllLines(logDataPath & "LOG.TXT")
                      Assert.Contains("Nominativo        : IK0XYZ", righe)
                      Assert.Contains("Contest           : Contest di prova", righe)
                      Assert.Contains(righe, Function(r) r.StartsWith("QSO   RSTd Data       Ora   MHz   Modo  Call"))
                      ' The row reads: progressive, sent RST, date, time, MHz, mode, call,
                      ' received RST, received progressive, locator, distance 480, running total
                      ' 952 and note. This shows the zeroed distances were computed again.
                      Assert.Contains("2     59   15-06-2018 10.20 144   SSB   IK2DEF/P       59   7     JN45NM        480    952      RM", righe)
                      Attendi(Function() File.Exists(sTraccia))
                      Assert.Equal(logDataPath & "LOG.TXT", File.ReadAllText(sTraccia).Trim())
                      ' When EditPRG names a missing program, ViewFile shows a single "Impossibile
                      ' avviare" Ok message instead of failing silently.
                      stPreference.sEditPRG = "programma-che-non-esiste"
                      Using m As New Modali(Modali.Ok)
                          ViewFile(logDataPath & "LOG.TXT")
                          Assert.Contains("Impossibile avviare", m.Testi.Single())
                      End Using
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FoglioRiepilogativo_DatiKmMoltiplicatoriEPunteggio()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim sTraccia As String = logDataPath & "aperti.txt"
                      scriviParametroFileProperty("Preference", "EditPRG", EditorCheRegistra(sTraccia))
                      Dim f As frmContasst = AvviaSenzaQRB("riepilogo.gfc")
                      f.FoglioRiepilogativoToolStripMenuItem.PerformClick()
                      Dim righe() As String = File.ReadAllLines(logDataPath & "LOG.TXT")
                      Assert.Equal("FOGLIO RIEPILOGATIVO", righe(0))
                      Assert.Contains("Locatore          : JN61FW", righe)
                      Assert.Contains("QSO                   : 3", righe)
                      Assert.Contains("Km totali             : 1351", righe)
                      Assert.Contains("Moltiplicatori        : 2", righe)
                      Assert.Contains("Moltiplicatore finale : 1", righe)
                      ' The score is 1351 km × 2 multipliers × final multiplier 1 = 2702.
                      Assert.Contains("PUNTEGGIO             : 2702", righe)
                      ' a mistyped station locator: no km, no score
                      stGenData.sLocator = "JN6"
                      f.FoglioRiepilogativoToolStripMenuItem.PerformClick()
                      righe = File.ReadAllLines(logDataPath & "LOG.TXT")
                      Assert.Contains("Km totali             : 0", righe)
                      Assert.Contains("PUNTEGGIO             : 0", righe)
                      ' The test waits for the editor started by the sheet to leave its trace
                      ' before closing the form.
                      Attendi(Function() File.Exists(sTraccia))
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ExportEDI_ScriveIlFileREG1TESTESalvaLeOpzioni()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim sEdi As String = logDataPath & "contest.edi"
                      Dim f As frmContasst = AvviaSenzaQRB("edi.gfc")
                      ' iAutoHour is saved as -1. The last assertions check that the export leaves
                      ' it unchanged.
                      stPreference.iAutoHour = -1 : WritePreference()
                      Using m As New Modali(Sub(d)
                                                Dim x = CType(d, frmExpEDI)
                                                x.txtExpFile.Text = sEdi
                                                x.cboBanda.Text = "144 MHz"
                                                x.txtAddrContestA.Text = "Monte Cavo"
                                                x.txtGGIni.Text = "15" : x.txtMMIni.Text = "6" : x.txtAAAAIni.Text = "2018"
                                                x.txtGGEnd.Text = "16" : x.txtMMEnd.Text = "6" : x.txtAAAAEnd.Text = "2018"
                                                x.txtPExch.Text = "RM"
                                                ' OK runs the export and Cancel then closes the
                                                ' dialog. Modali.Ok acknowledges the success
                                                ' message, which is recorded as Testi(1).
                                                x.OK_Button.PerformClick()
                                                x.Cancel_Button.PerformClick()
                                            End Sub, Modali.Ok)
                          f.ExportEDIToolStripMenuItem.PerformClick()
                          Assert.Equal("Export terminato con successo.", m.Testi(1))
                      End Using
                      Dim righe() As String = File.ReadAllLines(sEdi)
                      Assert.Equal("[REG1TEST;1]", righe(0))
                      ' CQSOP and CWWLB equal the 1351 km total. CToSc is 1351 × 2 = 2702, and
                      ' CODXC names the longest QSO at 480 km.
                      For Each r In {"TName=Contest di prova", "TDate=20180615;20180616", "PCall=IK0XYZ", "PWWLo=JN61FW", "PExch=RM",
                                     "PBand=144 MHz", "RCall=IK0XYZ", "CQSOs=3;1", "CQSOP=1351", "CWWLs=2;675;1", "CWWLB=1351",
                                     "CToSc=2702", "CODXC=IK2DEF/P;JN45NM;480", "[QSORecords;3]"}
                          Assert.Contains(r, righe)
                      Next
                      Dim i As Integer = Array.IndexOf(righe, "[QSORecords;3]")
                      ' "N" marks the first QSO in each big square. IZ1ABC opens JN45 and I3GHI
                      ' opens JN65, while IK2DEF/P in JN45 gets none.
                      Assert.Equal("180615;1005;IZ1ABC;1;59;001;59;012;;JN45OL;472;;N;;", righe(i + 1))
                      Assert.Equal("180615;1020;IK2DEF/P;1;59;002;59;007;RM;JN45NM;480;;;;RM", righe(i + 2))
                      Assert.Equal("180615;1031;I3GHI;2;599;003;599;021;;JN65BM;399;;N;;", righe(i + 3))
                      Assert.Equal("[END;CONTEST Assist by DRARIREN - version 6.0 (User: IK0XYZ)]", righe(i + 4))
                      ' The destination file and the exchange are both persisted. The exchange is
                      ' stored under the contest name in upper case.
                      Assert.Equal(sEdi, leggiParametroFileProperty("ExpEDIopt", "File", ""))
                      Assert.Equal("RM", leggiParametroFileProperty("ExpEDIopt", "CONTEST DI PROVA", ""))
                      Assert.Equal(-1, stPreference.iAutoHour)
                      Chiudi(f)
                  End Sub)
    End Sub

    <Fact>
    Public Sub AltriExport_ASCIICSVADIFENomeVuotoRifiutato()
        UI.Esegui(Sub()
                      NuovaCartella()
                      Dim f As frmContasst = AvviaSenzaQRB("export.gfc")
                      ' Changing the third QSO to 903 MHz makes the ADIF file contain the 33cm
                      ' band alongside 2m.
                      stContest(2).sMhz = "903"
                      Using m As New Modali(Sub(d)
                                                Dim x = CType(d, frmExp)
                                                ' OK with an empty file name raises "Impostare il
                                                ' file di destinazione !", which is Testi(1). The
                                                ' ASCII, CSV and ADIF exports that follow are each
                                                ' acknowledged with Ok.
                                                x.OK_Button.PerformClick()
                                                x.txtExpFile.Text = logDataPath & "log.txt"
                                                x.OK_Button.PerformClick()
                                                x.optExpCSV.Checked = True
                                                x.txtExpFile.Text = logDataPath & "log.csv"
                                                x.OK_Button.PerformClick()
                                                x.optExpADIF.Checked = True
                                                x.txtExpFile.Text = logDataPath & "log.adif"
                                                x.OK_Button.PerformClick()
                                                ' A second OK on the existing log.adif asks an
                                                ' "ESISTE" question, which is Testi(5). It is
                                                ' answered No, so the file is not rewritten.
                                                x.OK_Button.PerformClick()
                                                x.Cancel_Button.PerformClick()
                                            End Sub, Modali.Ok, Modali.Ok, Modali.Ok, Modali.Ok, Modali.No)
                          f.AltriExportToolStripMenuItem.PerformClick()
                          Assert.Equal("Impostare il file di destinazione !", m.Testi(1))
                          Assert.Contains("ESISTE", m.Testi(5))
                      End Using
                      Dim ascii() As String = File.ReadAllLines(logDataPath & "log.txt")
                      ' The four lines are one header line plus the three QSOs.
                      Assert.Equal(4, ascii.Length)
                      Assert.StartsWith("1     59   15-06-2018 10.05 144   SSB   IZ1ABC", ascii(1))
                      Dim csv() As String = File.ReadAllLines(logDataPath & "log.csv")
                      Assert.StartsWith("""DATA"",""ORA"",""NOMINATIVO"",", csv(0))
                      ' CSV dates use slashes, and the progressives are written without zero
                      ' padding, as "1" and "12".
                      Assert.Equal("""15/06/2018"",""10.05"",""IZ1ABC"",""59"",""1"",""59"",""12"",""JN45OL"",""SSB"",""144"","""",""472"",""472"",""""", csv(1))
                      Dim adif As String = File.ReadAllText(logDataPath & "log.adif")
                      For Each campo In {"<EOH>", "<QSO_DATE:8>20180615", "<TIME_ON:4>1005", "<CALL:8>IK2DEF/P", "<BAND:2>2m", "<BAND:4>33cm", "<GRIDSQUARE:6>JN65BM", "<COMMENT:2>RM", "<TX_PWR:3>100"}
                          Assert.Contains(campo, adif)
                      Next
                      ' Splitting on "<EOR>" gives one more piece than there are markers, so 3
                      ' means one record per QSO.
                      Assert.Equal(3, adif.Split({"<EOR>"}, StringSplitOptions.None).Length - 1)
                      Chiudi(f)
                  End Sub)
    End Sub

    ' Three QSOs in two big squares (JN45, JN65), one additional multiplier, 1351 km.
    Private Shared Sub LogDiProva()
        ' MAX_REC sizes both stContest here and the stLog array in the score test.
        MAX_REC = 10
        ReDim stContest(MAX_REC)
        Dim dati = {({"IZ1ABC", "JN45OL", "", "472"}), ({"IK2DEF", "JN45NM", "A", "480"}), ({"I3GHI", "JN65BM", "", "399"})}
        For i = 0 To 2
            stContest(i).sCall = dati(i)(0) : stContest(i).sLocat = dati(i)(1)
            ' Only IK2DEF has "A" in sMolt, making it the one additional multiplier.
            stContest(i).sMolt = dati(i)(2) : stContest(i).lQRB = CLng(dati(i)(3))
        Next
        stContestData.rEndMolt = 1
        rQRBTot = 1351
    End Sub

    <Fact>
    Public Sub Punteggio_PerOgniConfigurazioneDeiMoltiplicatoriEMoltiplicatoreFinale()
        LogDiProva()
        Dim stLog(MAX_REC) As ContestLOGType, lScore As Long
        ' The pairs are configuration and expected score: 0 gives 1351 × 2, 1 gives 1351 × 1, 2
        ' gives 1351 × 3 (two squares plus the additional one), and 3 gives 1351.
        For Each caso In {({0, 2702}), ({1, 1351}), ({2, 4053}), ({3, 1351})}
            stContestData.iMoltCfg = caso(0)
            ComputeLogGenerico(stLog, lScore)
            Assert.Equal(CLng(caso(1)), lScore)
        Next
        stContestData.iMoltCfg = 0
        ' Configuration 0 with a final multiplier of 1.5 gives 1351 × 2 × 1.5 = 4053.
        stContestData.rEndMolt = 1.5
        ComputeLogGenerico(stLog, lScore)
        Assert.Equal(4053L, lScore)
        Assert.Equal("480", stLog(1).sQrb)
        ' Only the three QSOs are copied into stLog, so slot 3 stays Nothing.
        Assert.Null(stLog(3).sCall)
        ' ifColNoteUsata returns 0 while no QSO has a note, and -1 as soon as one does.
        Assert.Equal(0, ifColNoteUsata())
        stContest(2).sNote = "X"
        Assert.Equal(-1, ifColNoteUsata())
    End Sub

    <Fact>
    Public Sub FormatiDataOraProgressivo_AnniADueEQuattroCifre()
        ' Two-digit years fall in the window 1990 to 2089, so 90 becomes 1990 and 89 becomes 2089.
        sYearConvIni = "1990" : sYearConvEnd = "2089"
        ' Format 0 gives yyyymmdd, format 2 gives dd/mm/yyyy and format 3 gives yymmdd.
        ' Single-digit days and months are padded, so "5.6.95" becomes 950605.
        Assert.Equal("20180615", sfFormatDate("15-06-2018", 0))
        Assert.Equal("15/06/2018", sfFormatDate("15/06/18", 2))
        Assert.Equal("950605", sfFormatDate("5.6.95", 3))
        Assert.Equal("19900101", sfFormatDate("01-01-90", 0))
        Assert.Equal("20890101", sfFormatDate("01-01-89", 0))
        Assert.Equal("1005", sfFormatTime("10.05", 0))
        ' The "." or ":" separator is removed and the hour is padded, so "9:05" becomes 0905.
        Assert.Equal("0905", sfFormatTime("9:05", 0))
        Assert.Equal("1005", sfFormatTime("1005", 0))
        ' Progressives are padded to three digits; longer values such as 1234 are kept whole.
        Assert.Equal("007", sfFormatProg("7"))
        Assert.Equal("999", sfFormatProg("999"))
        Assert.Equal("1234", sfFormatProg("1234"))
    End Sub

    <Fact>
    Public Sub REG1TEST_NNelPrimoQSODiOgniQuadratoneEConteggioRecord()
        Dim stLog(5) As ContestLOGType
        ' jn45nm is in lowercase and ZZ99 has only four characters.
        Dim locatori = {"JN45OL", "jn45nm", "JN65BM", "ZZ99"}
        For i = 0 To 3
            stLog(i).sCall = "I" & i & "AA" : stLog(i).sLocat = locatori(i) : stLog(i).sMolt = "A"
        Next
        ' The call returns the 4 records and replaces every "A". With mode 2, "N" goes to the
        ' first QSO of JN45 and of JN65; the lowercase jn45nm counts as JN45, and ZZ99 gets none.
        Assert.Equal(4, ifManageLogForREG1TEST(stLog, 2))
        Assert.Equal({"N", "", "N", ""}, stLog.Take(4).Select(Function(r) r.sMolt))
        ' Run again with mode 1 on the already marked log, only the first record keeps its "N".
        ifManageLogForREG1TEST(stLog, 1)
        Assert.Equal({"N", "", "", ""}, stLog.Take(4).Select(Function(r) r.sMolt))
    End Sub

    <Fact>
    Public Sub ExportEDI_ControlliDeiCampiEDelleDate()
        UI.Esegui(Sub()
                      Dim x As New frmExpEDI()
                      x.LoadCboBanda()
                      Dim riempi = Sub(sFile As String, sBanda As String, sCall As String, sIndirizzo As String, sAnno As String, sGiorno As String)
                                       ' IndexOf of an empty band name is -1, which leaves no band
                                       ' selected.
                                       x.txtExpFile.Text = sFile : x.cboBanda.SelectedIndex = x.cboBanda.Items.IndexOf(sBanda) : x.txtResCall.Text = sCall
                                       x.txtAddrContestB.Text = sIndirizzo
                                       x.txtGGIni.Text = sGiorno : x.txtMMIni.Text = "2" : x.txtAAAAIni.Text = sAnno
                                       x.txtGGEnd.Text = "1" : x.txtMMEnd.Text = "3" : x.txtAAAAEnd.Text = "2018"
                                   End Sub
                      ' Each of the six rejected cases shows one Ok message, recorded in the order
                      ' of the assertion below.
                      Using m As New Modali(Modali.Ok, Modali.Ok, Modali.Ok, Modali.Ok, Modali.Ok, Modali.Ok)
                          riempi("", "144 MHz", "IK0XYZ", "Monte Cavo", "2018", "28") : Assert.Equal(-1, x.ifCheckVideoFields())
                          riempi("a.edi", "", "IK0XYZ", "Monte Cavo", "2018", "28") : Assert.Equal(-1, x.ifCheckVideoFields())
                          riempi("a.edi", "144 MHz", "", "Monte Cavo", "2018", "28") : Assert.Equal(-1, x.ifCheckVideoFields())
                          riempi("a.edi", "144 MHz", "IK0XYZ", "", "2018", "28") : Assert.Equal(-1, x.ifCheckVideoFields())
                          riempi("a.edi", "144 MHz", "IK0XYZ", "Monte Cavo", "18", "28") : Assert.Equal(-1, x.ifCheckVideoFields())
                          ' Day 30 of month 2 is rejected as an invalid date, while day 28 passes.
                          riempi("a.edi", "144 MHz", "IK0XYZ", "Monte Cavo", "2018", "30") : Assert.Equal(-1, x.ifCheckVideoFields())
                          riempi("a.edi", "144 MHz", "IK0XYZ", "Monte Cavo", "2018", "28") : Assert.Equal(0, x.ifCheckVideoFields())
                          Assert.Equal({"Dichiarare il file di destinazione !", "Dichiarare la banda !", "Dichiarare il nominativo !",
                                        "Dichiarare l'indirizzo del QTH usato nel contest !", "Digitare l' anno completo (4 cifre) !", "Data non valida !"}, m.Testi)
                      End Using
                      Dim sData As String = ""
                      ' ifGetDate returns 0 on success and pads the date to yyyymmdd, so day 5,
                      ' month 3, 2018 becomes 20180305.
                      Assert.Equal(0, x.ifGetDate("5", "3", "2018", sData))
                      Assert.Equal("20180305", sData)
                      ' The form was created directly and never shown through Modali, so it is
                      ' disposed here.
                      x.Dispose()
                  End Sub)
    End Sub
End Class
