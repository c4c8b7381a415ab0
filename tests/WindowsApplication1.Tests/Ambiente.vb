' Test helpers: a new data folder for each test, a sample contest file, and the main window started
' in that folder as the program starts it.
Friend Module Ambiente

    ' Three QSOs in two big squares (JN45, JN65), as the contest file stores them.
    Public ReadOnly RIGHE_ESEMPIO() As String = {
        "1,59,15-06-2018,10.05,144,SSB,IZ1ABC,59,12,JN45OL,,472,472,",
        "2,59,15-06-2018,10.20,144,SSB,IK2DEF/P,59,7,JN45NM,,480,952,RM",
        "3,599,15-06-2018,10.31,144,CW,I3GHI,599,21,JN65BM,,399,1351,"}

    Public Function NuovaCartella() As String
        logDataPath = Path.Combine(Path.GetTempPath(), "contasst-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(logDataPath)
        setupPropertyFile()
        Return logDataPath
    End Function

    ' A contest file in the data folder: contest data, then one line a QSO.
    Public Function ScriviContest(ByVal sNome As String, ByVal righe() As String) As String
        Dim sFile As String = logDataPath & sNome
        File.WriteAllLines(sFile, {"Contest di prova", "2018", "Giugno", "0", "-1", "-1", "Singolo", "0", "Roma", "RM", "50",
                                   "FT-847", "100", "Yagi", "", "1", "JN61FW", "", "", "", "", "", "", "6.0"}.Concat(righe))
        Return sFile
    End Function

    ' A later start (call sign and locator already set) with the given last contest file.
    Public Function Avvia(Optional ByVal sFile As String = Nothing) As frmContasst
        If sIniFileName Is Nothing OrElse Not sIniFileName.StartsWith(logDataPath) Then NuovaCartella()
        scriviParametroFileProperty("GenData", "Call", "IK0XYZ")
        scriviParametroFileProperty("GenData", "Locator", "JN61FW")
        If sFile IsNot Nothing Then scriviParametroFileProperty("LastFile", "File", sFile)
        Dim f As New frmContasst()
        Using m As New Modali(Modali.Ok)
            f.Show()
            Attendi(Function() m.Testi.Count = 1)
        End Using
        Return f
    End Function

    ' Ends a test's window without its closing questions.
    Public Sub Chiudi(ByVal f As frmContasst)
        iSaved = -1
        Using New Modali(Modali.Si)
            f.Close()
        End Using
    End Sub

    ' Answers a file dialog with the given path.
    Public Function ScegliFile(ByVal sFile As String) As Action(Of Form)
        Return Sub(f)
                   Dim controlli = Tutti(f).ToList()
                   controlli.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("(*.")).Text = sFile
                   controlli.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
               End Sub
    End Function

    Public Function Tutti(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) (New Control() {x}).Concat(Tutti(x)))
    End Function

    ' Moves the grid's current cell, as the keyboard does.
    Public Sub Vai(ByVal f As frmContasst, ByVal riga As Integer, ByVal colonna As Integer)
        f.grdContest.CurrentCell = f.grdContest.Rows(riga).Cells(colonna)
        Application.DoEvents()
    End Sub

    ' Types a value into the current cell of the grid.
    Public Sub Digita(ByVal f As frmContasst, ByVal valore As String)
        f.grdContest.BeginEdit(True)
        f.grdContest.EditingControl.Text = valore
        f.grdContest.NotifyCurrentCellDirty(True)
    End Sub

    ' An "Edit PRG" for the preferences: a script that appends the file it is given to sTraccia.
    Public Function EditorCheRegistra(ByVal sTraccia As String) As String
        Dim sScript As String = logDataPath & "editor.sh"
        File.WriteAllText(sScript, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & sTraccia & "'" & vbLf)
        Process.Start("chmod", "+x " & sScript).WaitForExit()
        Return sScript
    End Function
End Module
