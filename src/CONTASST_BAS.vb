Option Strict Off
Option Explicit On

Imports System.IO

''' <summary>
''' Holds a contest logger's shared state and the routines that work on it: QSO records, contest and
''' station data, and preferences, kept in module-level variables that forms read and write
''' directly. Settings live in a sectioned key=value file in the documents folder, and each single
''' key is read or rewritten through iRigaChiave. setupPropertyFile must set sIniFileName before any
''' setting is read or written. Maidenhead locators become coordinates in LocatorToXY, which drives
''' the distance, azimuth and multiplier counts. Log and summary output first copy the active rows
''' of stContest into text through ComputeLogGenerico, while the help log is a comma-separated file
''' written and read back in the same five-field order.
''' </summary>
Module CONTASST_BAS

    ' Un QSO del contest
    Structure ContestType
        ''' <summary>
        ''' Copied to text by ComputeLogGenerico as the QSO column of the log.
        ''' </summary>
        Dim iQSONum As Integer
        Dim sRSTd As String
        Dim sDate As String
        Dim sTime As String
        Dim sMhz As String
        Dim sMode As String
        ''' <summary>
        ''' A blank call ends the active records: iCalcolaRecordAttivi, the log writers and the help
        ''' log all stop at the first row whose trimmed call is empty.
        ''' </summary>
        Dim sCall As String
        Dim sRST As String
        Dim iProg As Integer
        ''' <summary>
        ''' Checked by LocatorToXY (4 or 6 characters); its first four characters are the square
        ''' counted as a multiplier when the locator is valid.
        ''' </summary>
        Dim sLocat As String
        ''' <summary>
        ''' Counted case-insensitively as an extra multiplier by ifCountSquare and read as a number
        ''' by rGetMoltFactor; in the text copy, ifManageLogForREG1TEST replaces it with "N" or "".
        ''' </summary>
        Dim sMolt As String
        ''' <summary>
        ''' Whole kilometres; written to the log as text by ComputeLogGenerico.
        ''' </summary>
        Dim lQRB As Long
        Dim lQRBTot As Long
        Dim sNote As String
    End Structure

    ' Dati del contest
    Structure ContestDataType
        Dim sContest As String
        Dim iYear As Integer
        Dim sMonth As String
        ''' <summary>
        ''' 0 to 3, printed by ScriviIntestazioneLog through Choose as VHF, SHF, UHF, EHF; any other
        ''' value prints nothing after the label.
        ''' </summary>
        Dim iBand As Integer
        ''' <summary>
        ''' Any non-zero value prints as fixed station, 0 as portable; iSingleOp works the same way
        ''' for single or multi operator.
        ''' </summary>
        Dim iFixed As Integer
        Dim iSingleOp As Integer
        Dim sCategory As String
        ''' <summary>
        ''' Chooses what ifCountSquare counts: 0 squares, 1 FMolt entries, 2 both, anything else
        ''' none.
        ''' </summary>
        Dim iMoltCfg As Integer
        Dim sLocation As String
        Dim sProvince As String
        Dim sASL As String
        Dim sRxTx As String
        Dim lWatt As Long
        Dim sAntena As String
        Dim sOperators As String
        ''' <summary>
        ''' Final factor in the score of ComputeLogGenerico, applied after QRB points and
        ''' multipliers.
        ''' </summary>
        Dim rEndMolt As Single
        Dim sContLocator As String
    End Structure

    ' Dati generali della stazione
    Structure GenDataType
        Dim sName As String
        Dim sCall As String
        Dim sAddress As String
        Dim sProvince As String
        Dim sLocator As String
    End Structure

    ' Preferenze: i flag valgono -1 (True) o 0 (False)
    Structure PreferenceType
        Dim iAutoHour As Integer
        Dim iAutoSave As Integer
        Dim iAutoSaveM As Integer
        Dim sPrefixLoc As String
        Dim iTZOffset As Integer
        Dim iViewInfo As Integer
        Dim iFreeRenum As Integer
        Dim iEDQSO As Integer
        Dim iEDRSTd As Integer
        Dim iEDDate As Integer
        Dim iEDHour As Integer
        Dim iEDBand As Integer
        Dim iEDMode As Integer
        Dim iEDRST As Integer
        Dim iEDMolt As Integer
        Dim iEDNote As Integer
        Dim sEditPRG As String
        Dim sRapRST As String
        Dim sRapOpz As String
    End Structure

    ''' <summary>
    ''' Values shown by VisualizzaStatistica; the QRB fields are in km.
    ''' </summary>
    Structure StatisticaType
        Dim totQso As Long
        Dim totQrb As Long
        Dim maxQrb As Long
        Dim avgQrb As Long
    End Structure

    ' Un QSO in forma di testo, per log ed export
    Structure ContestLOGType
        ''' <summary>
        ''' Text mirror of ContestType, so numbers are already strings when the log columns are
        ''' padded.
        ''' </summary>
        Dim sQSONum As String
        Dim sRSTd As String
        Dim sDate As String
        Dim sTime As String
        Dim sMhz As String
        Dim sMode As String
        Dim sCall As String
        Dim sRST As String
        Dim sProg As String
        Dim sLocat As String
        Dim sMolt As String
        Dim sQrb As String
        Dim sQRBTot As String
        Dim sNote As String
    End Structure

    ' Un record dell'help log
    Structure HelpLoglightType
        ''' <summary>
        ''' Fields are written and read in this order (call, locator, date, MHz, note) by
        ''' AlimentaHelplog and SearchInHelplogByCall; changing the order breaks existing help-log
        ''' files.
        ''' </summary>
        Dim sCall As String
        Dim sLocat As String
        Dim sDate As String
        Dim sMhz As String
        Dim sNote As String
    End Structure

    ''' <summary>
    ''' Grid records; the active ones are the leading run with a non-blank call, so a blank row
    ''' hides every row after it.
    ''' </summary>
    Public stContest() As ContestType
    Public stContestData As ContestDataType
    Public stGenData As GenDataType
    Public stPreference As PreferenceType
    Public statistica As StatisticaType

    ''' <summary>
    ''' Upper index of the stLog arrays built in LogAssembly and SummaryAssembly, so they hold
    ''' MAX_REC + 1 records.
    ''' </summary>
    Public MAX_REC As Integer
    ''' <summary>
    ''' Set by ComputeLogGenerico to the active record count and printed by SummaryAssembly after
    ''' that call.
    ''' </summary>
    Public TOT_REC_COUNT As Integer
    Public iSaved As Integer            ' -1 salvato, 0 modificato
    Public rigaConfermata As Boolean
    ''' <summary>
    ''' QRB points total; ComputeLogGenerico multiplies it by the multipliers and rEndMolt to get
    ''' the score.
    ''' </summary>
    Public rQRBTot As Single
    Public rQRBMax As Single
    Public iQSOTot As Integer
    ''' <summary>
    ''' Index into stContest of the longest QSO, read by VisualizzaStatistica without a range check.
    ''' </summary>
    Public iBestQSO As Integer
    ''' <summary>
    ''' Lines shown by frmView; unset indices stay Nothing and show as empty lines.
    ''' </summary>
    Public sView() As String
    Public sTmp As String

    ' cartella dei dati del programma, terminata dal separatore
    Public logDataPath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & Path.DirectorySeparatorChar & "ContestLogData" & Path.DirectorySeparatorChar
    Public sIniFileName As String
    Public sCurrentContestFileName As String
    Public sCurrentHelplogFileName As String
    Public sLogFileName As String
    ''' <summary>
    ''' Window for two-digit years in sfFormatDate: a short year is placed in the century of
    ''' sYearConvIni, then moved by 100 years to fall between the two.
    ''' </summary>
    Public sYearConvIni As String
    Public sYearConvEnd As String

#Region "Avvio e file di settings"
    Public Sub CheckContestLogDataDir()
        ' Must run before the settings file is written, since sIniFileName sits inside this
        ' folder; CreateDirectory also creates any missing parent folders.
        If Not Directory.Exists(logDataPath) Then Directory.CreateDirectory(logDataPath)
    End Sub

    Public Sub setupPropertyFile()
        sIniFileName = logDataPath & "contasst.ini"
    End Sub

    ''' <summary>
    ''' Indice della riga "chiave=valore" della sezione nel file di settings, -1 se manca; in
    ''' iFineSezione l'indice dopo l'ultima riga della sezione (-1 se la sezione manca).
    ''' </summary>
    Private Function iRigaChiave(ByVal righe As IList(Of String), ByVal sSezione As String, ByVal sChiave As String, ByRef iFineSezione As Integer) As Integer
        ' Keys before the first header belong to the section named "", which a named section never
        ' matches.
        Dim sSezCorrente As String = ""
        Dim i, j As Integer
        Dim sRiga As String
        ' Stays -1 unless the requested header is seen, which tells scriviParametroFileProperty to
        ' append a new section.
        iFineSezione = -1
        For i = 0 To righe.Count - 1
            sRiga = Trim(righe(i))
            ' A line of the form [name] changes the current section; names compare without regard
            ' to case.
            If Left(sRiga, 1) = "[" And Right(sRiga, 1) = "]" Then
                sSezCorrente = Mid(sRiga, 2, Len(sRiga) - 2)
                ' Set to the line after the header, so an empty section still gives the place to
                ' insert right under it.
                If StrComp(sSezCorrente, sSezione, CompareMethod.Text) = 0 Then iFineSezione = i + 1
            ElseIf StrComp(sSezCorrente, sSezione, CompareMethod.Text) = 0 Then
                j = InStr(sRiga, "=")
                ' Only the text before the first "=" is the key, compared case-insensitively, so
                ' the value may itself contain "=".
                If j > 0 AndAlso StrComp(Trim(Left(sRiga, j - 1)), sChiave, CompareMethod.Text) = 0 Then Return i
                ' Blank lines do not move the end, so a new key goes after the last non-blank line
                ' of the section. Example: lines "[A]", "x=1", "", "[B]" with section A and key y
                ' give -1 and an end of 2, so y is inserted before the blank line.
                If sRiga <> "" Then iFineSezione = i + 1
            End If
        Next
        Return -1
    End Function

    ' Legge una chiave dal file di settings ([sezione], chiave=valore); sezione o chiave mancanti
    ' danno il default.
    Public Function leggiParametroFileProperty(ByVal sSezione As String, ByVal sChiave As String, ByVal sDefault As String) As String
        Dim righe() As String
        Dim i, iFineSezione As Integer
        leggiParametroFileProperty = sDefault
        ' A missing file gives the default without creating anything.
        If Not FileExists(sIniFileName) Then Exit Function
        righe = File.ReadAllLines(sIniFileName)
        i = iRigaChiave(righe, sSezione, sChiave, iFineSezione)
        ' The value is everything after the first "=", trimmed at both ends.
        If i >= 0 Then leggiParametroFileProperty = Trim(Mid(righe(i), InStr(righe(i), "=") + 1))
    End Function

    ' Scrive una chiave nel file di settings: la sostituisce se c'e', altrimenti la aggiunge in
    ' fondo alla sua sezione (creata se manca).
    Public Sub scriviParametroFileProperty(ByVal sSezione As String, ByVal sChiave As String, ByVal sValore As String)
        Dim righe As New List(Of String)
        Dim i, iFineSezione As Integer
        ' Each call reads and rewrites the whole file, so WritePreference does one full round per
        ' key.
        If FileExists(sIniFileName) Then righe.AddRange(File.ReadAllLines(sIniFileName))
        i = iRigaChiave(righe, sSezione, sChiave, iFineSezione)
        If i >= 0 Then
            ' The key is rewritten with the caller's spelling, replacing any different case
            ' already in the file.
            righe(i) = sChiave & "=" & sValore
        Else
            If iFineSezione < 0 Then
                righe.Add("[" & sSezione & "]")
                ' The new key is then inserted at the end of the list, right after the new header.
                iFineSezione = righe.Count
            End If
            righe.Insert(iFineSezione, sChiave & "=" & sValore)
        End If
        ' Rewrites the file in full; the file is created if it did not exist.
        File.WriteAllLines(sIniFileName, righe)
    End Sub

    Public Sub ReadGenData()
        stGenData.sName = leggiParametroFileProperty("GenData", "Name", "")
        ' Default call used when the settings file or the key is missing.
        stGenData.sCall = leggiParametroFileProperty("GenData", "Call", "DRARIREN")
        stGenData.sAddress = leggiParametroFileProperty("GenData", "Address", "")
        stGenData.sProvince = leggiParametroFileProperty("GenData", "Province", "")
        stGenData.sLocator = leggiParametroFileProperty("GenData", "Locator", "")
    End Sub

    Public Sub WriteGenData()
        scriviParametroFileProperty("GenData", "Name", stGenData.sName)
        scriviParametroFileProperty("GenData", "Call", stGenData.sCall)
        scriviParametroFileProperty("GenData", "Address", stGenData.sAddress)
        scriviParametroFileProperty("GenData", "Province", stGenData.sProvince)
        scriviParametroFileProperty("GenData", "Locator", stGenData.sLocator)
    End Sub

    ' I flag valgono -1 (colonna editabile, opzione attiva) o 0.
    Public Sub ReadPreference()
        Const S As String = "Preference"
        ' AutoHour sta in [ExpEDIopt], dove lo legge anche frmExpEDI.ReadOptions
        stPreference.iAutoHour = Val(leggiParametroFileProperty("ExpEDIopt", "AutoHour", "0"))
        stPreference.iAutoSave = Val(leggiParametroFileProperty(S, "AutoSave", "0"))
        stPreference.iAutoSaveM = Val(leggiParametroFileProperty(S, "AutoSaveM", "5"))
        stPreference.sPrefixLoc = leggiParametroFileProperty(S, "PrefixLoc", "")
        stPreference.iTZOffset = Val(leggiParametroFileProperty(S, "TZOffset", "0"))
        stPreference.iViewInfo = Val(leggiParametroFileProperty(S, "ViewInfo", "0"))
        stPreference.iFreeRenum = Val(leggiParametroFileProperty(S, "FreeRenum", "0"))
        ' Edit flags default to -1, so every column is editable until the user changes it.
        stPreference.iEDQSO = Val(leggiParametroFileProperty(S, "EDQSO", "-1"))
        stPreference.iEDRSTd = Val(leggiParametroFileProperty(S, "EDRSTd", "-1"))
        stPreference.iEDDate = Val(leggiParametroFileProperty(S, "EDDate", "-1"))
        stPreference.iEDHour = Val(leggiParametroFileProperty(S, "EDHour", "-1"))
        stPreference.iEDBand = Val(leggiParametroFileProperty(S, "EDBand", "-1"))
        stPreference.iEDMode = Val(leggiParametroFileProperty(S, "EDMode", "-1"))
        stPreference.iEDRST = Val(leggiParametroFileProperty(S, "EDRST", "-1"))
        stPreference.iEDMolt = Val(leggiParametroFileProperty(S, "EDMolt", "-1"))
        stPreference.iEDNote = Val(leggiParametroFileProperty(S, "EDNote", "-1"))
        stPreference.sEditPRG = leggiParametroFileProperty(S, "EditPRG", "notepad.exe")
        stPreference.sRapRST = leggiParametroFileProperty(S, "RapRST", "59")
        stPreference.sRapOpz = leggiParametroFileProperty(S, "RapOpz", "")
    End Sub

    Public Sub WritePreference()
        Const S As String = "Preference"
        ' Integer flags are turned into text by the implicit conversion allowed by Option Strict
        ' Off, for example -1 becomes "-1".
        scriviParametroFileProperty("ExpEDIopt", "AutoHour", stPreference.iAutoHour)
        scriviParametroFileProperty(S, "AutoSave", stPreference.iAutoSave)
        scriviParametroFileProperty(S, "AutoSaveM", stPreference.iAutoSaveM)
        scriviParametroFileProperty(S, "PrefixLoc", stPreference.sPrefixLoc)
        scriviParametroFileProperty(S, "TZOffset", stPreference.iTZOffset)
        scriviParametroFileProperty(S, "ViewInfo", stPreference.iViewInfo)
        scriviParametroFileProperty(S, "FreeRenum", stPreference.iFreeRenum)
        scriviParametroFileProperty(S, "EDQSO", stPreference.iEDQSO)
        scriviParametroFileProperty(S, "EDRSTd", stPreference.iEDRSTd)
        scriviParametroFileProperty(S, "EDDate", stPreference.iEDDate)
        scriviParametroFileProperty(S, "EDHour", stPreference.iEDHour)
        scriviParametroFileProperty(S, "EDBand", stPreference.iEDBand)
        scriviParametroFileProperty(S, "EDMode", stPreference.iEDMode)
        scriviParametroFileProperty(S, "EDRST", stPreference.iEDRST)
        scriviParametroFileProperty(S, "EDMolt", stPreference.iEDMolt)
        scriviParametroFileProperty(S, "EDNote", stPreference.iEDNote)
        scriviParametroFileProperty(S, "EditPRG", stPreference.sEditPRG)
        scriviParametroFileProperty(S, "RapRST", stPreference.sRapRST)
        scriviParametroFileProperty(S, "RapOpz", stPreference.sRapOpz)
    End Sub

    Public Function sfReadLastFile() As String
        ' With no LastFile entry, the sample file in the data folder is proposed.
        sfReadLastFile = leggiParametroFileProperty("LastFile", "File", logDataPath & "ESEMPIO.GFC")
    End Function

    Public Sub WriteLastFile(ByVal sFileName As String)
        scriviParametroFileProperty("LastFile", "File", sFileName)
    End Sub

    ' Scrive quello che setupDimForm rilegge.
    Public Sub WriteFormDim(ByVal varForm As Form)
        ' The enum value is stored as a number: Normal 0, Minimized 1, Maximized 2; the section is
        ' the form's Name, so forms with different names keep separate entries.
        scriviParametroFileProperty(varForm.Name, "winState", CInt(varForm.WindowState))
        scriviParametroFileProperty(varForm.Name, "winWidth", varForm.Width)
        scriviParametroFileProperty(varForm.Name, "winHeight", varForm.Height)
    End Sub

    ' Larghezze delle colonne con le chiavi "000", "001", ... lette da ReadGridDim.
    Public Sub WriteGridDim(ByVal grd As DataGridView, ByVal sSezione As String)
        Dim col As Integer
        For col = 0 To grd.Columns.Count - 1
            ' The key is the column index padded to three digits: column 7 becomes "007", column
            ' 12 becomes "012".
            scriviParametroFileProperty(sSezione, Right("000" & col, 3), grd.Columns(col).Width)
        Next
    End Sub

    ' Le stringhe del programma restano come sono: nessuna decodifica.
    Public Function deCriptString(ByVal s As String) As String
        ' Returns its input unchanged.
        deCriptString = s
    End Function

    Public Sub PrintStatusLabel(ByVal lbl As ToolStripStatusLabel, ByVal sTesto As String)
        lbl.Text = sTesto
    End Sub
#End Region

#Region "File e dialoghi"
    ''' <summary>
    ''' -1 quando il nome si puo' usare, altrimenti 0 dopo un messaggio. Un nome vuoto passa: i
    ''' chiamanti controllano il vuoto da se'. Riempie le parti opzionali del nome.
    ''' </summary>
    Public Function FileNameIsOk(ByVal sFileName As String, ByVal sExt As String, Optional ByRef sPath As String = "", Optional ByRef sNomeFile As String = "", Optional ByRef sEstensione As String = "", Optional ByRef sNomeCompleto As String = "") As Integer
        ' -1 and 0 follow the VB convention for True and False held in an Integer.
        FileNameIsOk = -1
        If Trim(sFileName) = "" Then Exit Function
        sNomeCompleto = Trim(sFileName)
        ' A bare file name has an empty directory, so the folder check below is skipped and the
        ' name is relative to the current folder.
        sPath = Path.GetDirectoryName(sNomeCompleto)
        sNomeFile = Path.GetFileNameWithoutExtension(sNomeCompleto)
        sEstensione = Path.GetExtension(sNomeCompleto)
        ' GetExtension includes the dot, so sExt must too; the comparison ignores case, so ".edi"
        ' accepts "LOG.EDI".
        If StrComp(sEstensione, sExt, CompareMethod.Text) <> 0 Then
            MsgBox("Il file deve avere estensione " & UCase(sExt) & " !", MsgBoxStyle.Exclamation)
            FileNameIsOk = 0
        ElseIf sPath <> "" AndAlso Not Directory.Exists(sPath) Then
            MsgBox("La cartella " & sPath & " non esiste !", MsgBoxStyle.Exclamation)
            FileNameIsOk = 0
        End If
    End Function

    Public Function messaggioFileEsistenteContinuo(ByVal sFileName As String) As String
        messaggioFileEsistenteContinuo = "Il file " & Trim(sFileName) & vbCrLf & "ESISTE !!! - Il suo contenuto sarà cancellato." & vbCrLf & vbCrLf & "Vuoi Continuare ?"
    End Function

    ' Apre il file con il programma delle Preferenze (Edit PRG).
    Public Sub ViewFile(ByVal sFileName As String)
        Try
            ' Quoting keeps a path with spaces as one argument; without shell execution, sEditPRG
            ' must be an executable that can be started directly, not a document.
            Process.Start(New ProcessStartInfo(stPreference.sEditPRG, Chr(34) & sFileName & Chr(34)) With {.UseShellExecute = False})
        Catch
            ' Any failure to start the program ends here, including a missing or unset editor.
            MsgBox("Impossibile avviare il programma '" & stPreference.sEditPRG & "' (Preferenze, Edit PRG) per il file " & sFileName, MsgBoxStyle.Exclamation)
        End Try
    End Sub
#End Region

#Region "Regole della griglia"
    ' Sostituisce ogni occorrenza di sCerca in sStringa; rende quante sono.
    Public Function ifSearchAndReplace(ByRef sStringa As String, ByVal sCerca As String, ByVal sSostituto As String) As Integer
        Dim i As Integer
        ifSearchAndReplace = 0
        ' An empty search string would match at every position, so it returns 0 without changing
        ' anything.
        If Len(sCerca) = 0 Then Exit Function
        i = InStr(1, sStringa, sCerca)
        Do While i > 0
            sStringa = Left(sStringa, i - 1) & sSostituto & Mid(sStringa, i + Len(sCerca))
            ifSearchAndReplace = ifSearchAndReplace + 1
            ' The search resumes after the inserted text, so a replacement that contains sCerca is
            ' not searched again. Example: "1,2,3" with "," to "." becomes "1.2.3" and returns 2.
            i = InStr(i + Len(sSostituto), sStringa, sCerca)
        Loop
    End Function

    ' Numero dei record iniziali con il nominativo non vuoto.
    Public Function iCalcolaRecordAttivi(ByVal records() As ContestType) As Integer
        Dim i As Integer
        For i = 0 To UBound(records)
            ' The loop leaves i at the first blank row, or at UBound + 1 when every row has a
            ' call, which is the count in both cases.
            If Trim(records(i).sCall) = "" Then Exit For
        Next
        iCalcolaRecordAttivi = i
    End Function

    ' Nominativo maiuscolo, senza il suffisso dopo l'ultima "/" (/P, /M, /8 ...).
    Public Function sfClearCallSign(ByVal sCall As String) As String
        Dim i As Integer
        sCall = UCase(Trim(sCall))
        i = InStrRev(sCall, "/")
        ' Only the part after the last "/" is dropped: "IK2ABC/P" gives "IK2ABC", while a prefix
        ' form like "F/IK2ABC" gives "F".
        If i > 0 Then sCall = Left(sCall, i - 1)
        sfClearCallSign = Trim(sCall)
    End Function

    ' Ora UTC "HH.MM": ora locale meno iTZOffset ore.
    Public Function ComputeUtcTime() As String
        ' A positive offset means local time is ahead of UTC; with an offset of 2, 14:30 local
        ' gives "12.30".
        Dim d As Date = DateAdd(DateInterval.Hour, -stPreference.iTZOffset, Now)
        ComputeUtcTime = Format(d, "HH") & "." & Format(d, "mm")
    End Function

    ''' <summary>
    ''' iRet 1 se sLoc non e' un locatore Maidenhead valido di 4 o 6 caratteri, altrimenti 0 con
    ''' rX, rY longitudine e latitudine del centro del suo quadrato.
    ''' </summary>
    Public Sub LocatorToXY(ByVal sLoc As String, ByRef iRet As Integer, ByRef rX As Double, ByRef rY As Double)
        sLoc = UCase(Trim(sLoc))
        iRet = 1
        ' Sets iRet to 1 first so every early exit reports an invalid locator and leaves rX and rY
        ' unchanged.
        If Len(sLoc) <> 4 And Len(sLoc) <> 6 Then Exit Sub
        ' Field letters A-R cover 18 zones of 20 degrees in longitude and 10 in latitude; the two
        ' digits split each field into 2-by-1-degree squares.
        If Not (Left(sLoc, 2) Like "[A-R][A-R]" And Mid(sLoc, 3, 2) Like "##") Then Exit Sub
        If Len(sLoc) = 6 AndAlso Not (Mid(sLoc, 5, 2) Like "[A-X][A-X]") Then Exit Sub
        ' Example JN45: J is 9, so longitude is 9*20-180+4*2 = 8 and latitude is 13*10-90+5 = 45,
        ' before the centre offset.
        rX = (Asc(Mid(sLoc, 1, 1)) - 65) * 20 - 180 + Val(Mid(sLoc, 3, 1)) * 2
        rY = (Asc(Mid(sLoc, 2, 1)) - 65) * 10 - 90 + Val(Mid(sLoc, 4, 1))
        If Len(sLoc) = 6 Then
            ' Subsquares are 1/12 degree of longitude by 1/24 of latitude; adding half of each
            ' gives the centre, so JN45AA is about 8.042, 45.021.
            rX = rX + (Asc(Mid(sLoc, 5, 1)) - 65) / 12 + 1 / 24
            rY = rY + (Asc(Mid(sLoc, 6, 1)) - 65) / 24 + 1 / 48
        Else
            ' For a 4-character locator the centre is half a square: JN45 becomes 9, 45.5.
            rX = rX + 1
            rY = rY + 0.5
        End If
        iRet = 0
    End Sub

    ' Azimut per circolo massimo da sLocDa a sLocA, in gradi interi 0-359.
    Public Sub CalcolaAzimut(ByVal sLocDa As String, ByVal sLocA As String, ByRef rAzimut As Single)
        Dim iRetDa, iRetA As Integer
        Dim x1, y1, x2, y2, rGradi As Double
        rAzimut = 0
        LocatorToXY(sLocDa, iRetDa, x1, y1)
        LocatorToXY(sLocA, iRetA, x2, y2)
        ' Either locator invalid leaves the azimuth at 0, which cannot be told apart from a true
        ' north bearing.
        If iRetDa <> 0 Or iRetA <> 0 Then Exit Sub
        y1 = y1 * Math.PI / 180 : y2 = y2 * Math.PI / 180
        ' x1 is reused to hold the longitude difference in radians; y1 and y2 are now the
        ' latitudes in radians.
        x1 = (x2 - x1) * Math.PI / 180
        ' Standard initial great-circle bearing from the first point to the second, measured
        ' clockwise from north; Atan2 gives -180 to 180.
        rGradi = Math.Atan2(Math.Sin(x1) * Math.Cos(y2), Math.Cos(y1) * Math.Sin(y2) - Math.Sin(y1) * Math.Cos(y2) * Math.Cos(x1)) * 180 / Math.PI
        ' Rounding first and adding 360 brings a negative bearing into range: -90 becomes 270, and
        ' -0.4 becomes 0.
        rAzimut = (CInt(Math.Round(rGradi)) + 360) Mod 360
    End Sub

    ''' <summary>
    ''' 0 quando i due locatori sono validi, con rQrb la distanza per circolo massimo in km interi
    ''' (raggio 6371 km) per rMolt; altrimenti non zero e rQrb 0. Con iFlag -1 un locatore non vuoto
    ''' e non valido da' un messaggio.
    ''' </summary>
    Public Function ifComputeQRB(ByVal sLocDa As String, ByVal sLocA As String, ByVal iFlag As Integer, ByRef rQrb As Single, ByVal rMolt As Single) As Integer
        Dim iRetDa, iRetA As Integer
        Dim x1, y1, x2, y2, rCos As Double
        rQrb = 0
        LocatorToXY(sLocDa, iRetDa, x1, y1)
        LocatorToXY(sLocA, iRetA, x2, y2)
        ' The message is skipped for a blank locator, so an empty cell does not raise a warning
        ' but still gives a non-zero result.
        If iFlag <> 0 Then
            If iRetDa <> 0 And Trim(sLocDa) <> "" Then MsgBox("Locatore non valido : " & sLocDa, MsgBoxStyle.Exclamation)
            If iRetA <> 0 And Trim(sLocA) <> "" Then MsgBox("Locatore non valido : " & sLocA, MsgBoxStyle.Exclamation)
        End If
        ' The result counts the invalid locators: 0, 1 or 2.
        ifComputeQRB = iRetDa + iRetA
        If ifComputeQRB <> 0 Then Exit Function
        y1 = y1 * Math.PI / 180 : y2 = y2 * Math.PI / 180
        x1 = (x2 - x1) * Math.PI / 180
        rCos = Math.Sin(y1) * Math.Sin(y2) + Math.Cos(y1) * Math.Cos(y2) * Math.Cos(x1)
        ' Rounding can push the cosine slightly past 1 for two identical locators, where Acos
        ' would give NaN; clamping gives a distance of 0.
        rCos = Math.Max(-1, Math.Min(1, rCos))
        ' The distance is rounded to whole km before the factor is applied: JN45 to JN55 is about
        ' 156 km, and with rMolt 1.5 gives about 234.
        rQrb = Math.Round(6371 * Math.Acos(rCos)) * rMolt
    End Function

    ' Il fattore della cella FMolt: il suo numero (virgola o punto), 1 se vuota o non numerica.
    Public Function rGetMoltFactor(ByVal sMolt As String) As Single
        Dim r As Double
        sMolt = Trim(sMolt)
        ' Turns a decimal comma into a point so the invariant-culture parse reads "1,5" as 1.5.
        ifSearchAndReplace(sMolt, ",", ".")
        If Double.TryParse(sMolt, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, r) Then
            rGetMoltFactor = r
        Else
            ' An empty or non-numeric cell counts as 1, leaving the distance unchanged; "0" parses
            ' and gives 0.
            rGetMoltFactor = 1
        End If
    End Function
#End Region

#Region "Log, punteggio ed export"
    ''' <summary>
    ''' Copia in stLog, come testo, ogni record attivo di stContest e rende il punteggio: punti QRB
    ''' totali (rQRBTot, calcolato da ReCalculate) x moltiplicatori (almeno 1) x moltiplicatore finale.
    ''' </summary>
    Public Sub ComputeLogGenerico(ByVal stLog() As ContestLOGType, ByRef lScore As Long)
        Dim i, iMolt As Integer
        ' stLog must have at least this many elements; LogAssembly and SummaryAssembly size it
        ' MAX_REC + 1.
        TOT_REC_COUNT = iCalcolaRecordAttivi(stContest)
        For i = 0 To TOT_REC_COUNT - 1
            stLog(i).sQSONum = CStr(stContest(i).iQSONum)
            stLog(i).sRSTd = stContest(i).sRSTd
            stLog(i).sDate = stContest(i).sDate
            stLog(i).sTime = stContest(i).sTime
            stLog(i).sMhz = stContest(i).sMhz
            stLog(i).sMode = stContest(i).sMode
            stLog(i).sCall = stContest(i).sCall
            stLog(i).sRST = stContest(i).sRST
            stLog(i).sProg = CStr(stContest(i).iProg)
            stLog(i).sLocat = stContest(i).sLocat
            stLog(i).sMolt = stContest(i).sMolt
            stLog(i).sQrb = CStr(stContest(i).lQRB)
            stLog(i).sQRBTot = CStr(stContest(i).lQRBTot)
            stLog(i).sNote = stContest(i).sNote
        Next
        iMolt = ifCountSquare(0)
        ' With no multipliers (none worked, or iMoltCfg 3) the factor becomes 1, so the score is
        ' not zero.
        If iMolt < 1 Then iMolt = 1
        ' Example: rQRBTot 12000, 8 squares and rEndMolt 1.5 give 144000; CLng rounds any
        ' fraction.
        lScore = CLng(rQRBTot * iMolt * stContestData.rEndMolt)
    End Sub

    ''' <summary>
    ''' I moltiplicatori lavorati secondo stContestData.iMoltCfg: 0 quadratoni distinti (primi 4
    ''' caratteri dei locatori validi), 1 voci FMolt distinte, 2 la somma dei due, 3 nessuno.
    ''' I chiamanti passano sempre 0.
    ''' </summary>
    Public Function ifCountSquare(ByVal iOpz As Integer) As Integer
        Dim quadratoni As New List(Of String)
        Dim aggiuntivi As New List(Of String)
        Dim i As Integer
        Dim s As String
        For i = 0 To iCalcolaRecordAttivi(stContest) - 1
            s = sfQuadratone(stContest(i).sLocat)
            ' Invalid locators give "" and are not counted; the same square in several QSOs counts
            ' once.
            If s <> "" And Not quadratoni.Contains(s) Then quadratoni.Add(s)
            ' Upper-casing makes "a" and "A" one FMolt entry.
            s = UCase(Trim(stContest(i).sMolt))
            If s <> "" And Not aggiuntivi.Contains(s) Then aggiuntivi.Add(s)
        Next
        Select Case stContestData.iMoltCfg
            Case 0 : ifCountSquare = quadratoni.Count
            Case 1 : ifCountSquare = aggiuntivi.Count
            Case 2 : ifCountSquare = quadratoni.Count + aggiuntivi.Count
            Case Else : ifCountSquare = 0
        End Select
    End Function

    ' Il quadratone (primi 4 caratteri) di un locatore valido, "" se non valido.
    Private Function sfQuadratone(ByVal sLoc As String) As String
        Dim iRet As Integer
        Dim x, y As Double
        LocatorToXY(sLoc, iRet, x, y)
        ' Letters are upper-cased so "jn45ab" and "JN45CD" give the same square "JN45".
        If iRet = 0 Then sfQuadratone = UCase(Left(Trim(sLoc), 4)) Else sfQuadratone = ""
    End Function

    ' -1 quando un record attivo ha una nota, altrimenti 0.
    Public Function ifColNoteUsata() As Integer
        Dim i As Integer
        ifColNoteUsata = 0
        For i = 0 To iCalcolaRecordAttivi(stContest) - 1
            ' Returns on the first note found; rows after the first blank call are never read.
            If Trim(stContest(i).sNote) <> "" Then Return -1
        Next
    End Function

    ''' <summary>
    ''' Dalla data della griglia "dd-MM-yyyy" (anche "/" o "." e anni a 2 cifre, presi nella
    ''' finestra sYearConvIni..sYearConvEnd): 0 = yyyymmdd, 2 = dd/mm/yyyy, 3 = yymmdd.
    ''' </summary>
    Public Function sfFormatDate(ByVal sData As String, ByVal iFmt As Integer) As String
        Dim parti() As String
        Dim sGG, sMM, sAAAA As String
        Dim iAnno As Integer
        ' Anything that does not split into exactly three parts, and any iFmt other than 0, 2 or
        ' 3, returns the input untouched.
        sfFormatDate = sData
        sData = Trim(sData)
        ifSearchAndReplace(sData, "/", "-")
        ifSearchAndReplace(sData, ".", "-")
        parti = Split(sData, "-")
        If UBound(parti) <> 2 Then Exit Function
        sGG = Right("00" & Trim(parti(0)), 2)
        sMM = Right("00" & Trim(parti(1)), 2)
        iAnno = Val(parti(2))
        ' Example: "5/3/24" with a window of 1950 to 2049 gives 1924, which is below 1950 so it
        ' becomes 2024; iFmt 0 then gives "20240305".
        If Len(Trim(parti(2))) <= 2 Then
            iAnno = (Val(sYearConvIni) \ 100) * 100 + iAnno
            If iAnno < Val(sYearConvIni) Then iAnno = iAnno + 100
            If iAnno > Val(sYearConvEnd) Then iAnno = iAnno - 100
        End If
        sAAAA = Format(iAnno, "0000")
        Select Case iFmt
            Case 0 : sfFormatDate = sAAAA & sMM & sGG
            Case 2 : sfFormatDate = sGG & "/" & sMM & "/" & sAAAA
            Case 3 : sfFormatDate = Right(sAAAA, 2) & sMM & sGG
        End Select
    End Function

    ' "HH.MM", "HH:MM" o "HHMM" in "HHMM".
    Public Function sfFormatTime(ByVal sOra As String, ByVal iFmt As Integer) As String
        sOra = Trim(sOra)
        ifSearchAndReplace(sOra, ".", "")
        ifSearchAndReplace(sOra, ":", "")
        ' "9.05" becomes "905" and is padded to "0905"; an input longer than four digits keeps
        ' only its last four.
        sfFormatTime = Right("0000" & sOra, 4)
    End Function

    ' Progressivo a 3 cifre ("7" -> "007"), a 4 da 1000 in su.
    Public Function sfFormatProg(ByVal sProg As String) As String
        ' Val gives 0 for non-numeric text, so such a value is written as "000".
        Dim n As Long = Val(sProg)
        If n < 1000 Then
            sfFormatProg = Format(n, "000")
        Else
            sfFormatProg = Format(n, "0000")
        End If
    End Function

    ''' <summary>
    ''' Rende il numero dei QSO da scrivere (i record iniziali con il nominativo) e mette "N" in
    ''' sMolt del primo QSO di ciascuno degli iSquares quadratoni, "" negli altri.
    ''' </summary>
    Public Function ifManageLogForREG1TEST(ByVal stLog() As ContestLOGType, ByVal iSquares As Integer) As Integer
        Dim quadratoni As New List(Of String)
        Dim i As Integer
        Dim s As String
        ' Scans the text copy, so the "N" marks are in stLog only and stContest keeps its own
        ' sMolt.
        For i = 0 To UBound(stLog)
            If Trim(stLog(i).sCall) = "" Then Exit For
            s = sfQuadratone(stLog(i).sLocat)
            ' Only the first QSO in each square is marked, and at most iSquares squares are
            ' marked. Example with iSquares 2 and squares JN45, JN45, JN55, JN65: N, "", N, "".
            If s <> "" And quadratoni.Count < iSquares And Not quadratoni.Contains(s) Then
                quadratoni.Add(s)
                stLog(i).sMolt = "N"
            Else
                stLog(i).sMolt = ""
            End If
        Next
        ' i is the index of the first blank call, or UBound + 1 when all rows have a call, which
        ' equals the number of QSOs.
        ifManageLogForREG1TEST = i
    End Function

    ' Una riga del log a colonne fisse.
    Private Function sfRigaLog(ByVal ParamArray campi() As String) As String
        ' Widths of the 13 padded columns; the caller passes 14 values, the last being the note,
        ' which goes at the end untrimmed in length.
        Dim larghezze() As Integer = {6, 5, 11, 6, 6, 6, 15, 5, 6, 7, 7, 7, 9}
        Dim i As Integer
        Dim s As String = ""
        For i = 0 To UBound(larghezze)
            ' LSet pads or cuts each value to one less than its width and adds a space, so a call
            ' longer than 14 characters is cut to 14.
            s = s & LSet(Trim(campi(i)), larghezze(i) - 1) & " "
        Next
        sfRigaLog = s & Trim(campi(UBound(campi)))
    End Function

    ' Dati della stazione e del contest, in testa al log e al foglio riepilogativo.
    Private Sub ScriviIntestazioneLog(ByVal iFn As Integer)
        PrintLine(iFn, "Nominativo        : " & stGenData.sCall)
        PrintLine(iFn, "Nome              : " & stGenData.sName)
        PrintLine(iFn, "Indirizzo         : " & stGenData.sAddress)
        PrintLine(iFn, "Provincia         : " & stGenData.sProvince)
        PrintLine(iFn, "Locatore          : " & stGenData.sLocator)
        PrintLine(iFn, "")
        PrintLine(iFn, "Contest           : " & stContestData.sContest)
        PrintLine(iFn, "Anno / Mese       : " & stContestData.iYear & " / " & stContestData.sMonth)
        PrintLine(iFn, "Banda             : " & Choose(stContestData.iBand + 1, "VHF", "SHF", "UHF", "EHF"))
        ' IIf treats any non-zero Integer as true.
        PrintLine(iFn, "Stazione          : " & IIf(stContestData.iFixed, "Fissa", "Portatile") & " - " & IIf(stContestData.iSingleOp, "Singolo operatore", "Multi operatore"))
        PrintLine(iFn, "Categoria         : " & stContestData.sCategory)
        PrintLine(iFn, "Localita'         : " & stContestData.sLocation & " (" & stContestData.sProvince & ")")
        PrintLine(iFn, "Locatore contest  : " & stContestData.sContLocator)
        PrintLine(iFn, "Altezza s.l.m.    : " & stContestData.sASL)
        PrintLine(iFn, "RX/TX             : " & stContestData.sRxTx)
        PrintLine(iFn, "Potenza (W)       : " & stContestData.lWatt)
        PrintLine(iFn, "Antenna           : " & stContestData.sAntena)
        PrintLine(iFn, "Operatori         : " & stContestData.sOperators)
        PrintLine(iFn, "")
    End Sub

    ''' <summary>
    ''' Il log in testo semplice, una riga a colonne fisse per QSO sotto una riga di titolo;
    ''' con iHeader diverso da 0 preceduto dai dati della stazione e del contest.
    ''' </summary>
    Public Sub WriteContestLog(ByVal stLog() As ContestLOGType, ByVal iHeader As Integer, ByVal sFileName As String)
        Dim iFn As Integer = FreeFile()
        Dim i As Integer
        ' Output mode creates the file or empties an existing one.
        FileOpen(iFn, sFileName, OpenMode.Output)
        If iHeader <> 0 Then ScriviIntestazioneLog(iFn)
        ' The title row goes through the same padding as the data rows, so the titles line up with
        ' their columns.
        PrintLine(iFn, sfRigaLog("QSO", "RSTd", "Data", "Ora", "MHz", "Modo", "Call", "RST", "Prog", "Loc", "Molt", "QRB", "QRB Tot", "Note"))
        For i = 0 To UBound(stLog)
            ' Stops at the first blank call, matching the active records that ComputeLogGenerico
            ' copied.
            If Trim(stLog(i).sCall) = "" Then Exit For
            With stLog(i)
                PrintLine(iFn, sfRigaLog(.sQSONum, .sRSTd, .sDate, .sTime, .sMhz, .sMode, .sCall, .sRST, .sProg, .sLocat, .sMolt, .sQrb, .sQRBTot, .sNote))
            End With
        Next
        FileClose(iFn)
    End Sub

    Public Sub LogAssembly(ByVal iView As Integer)
        Dim stLog(MAX_REC) As ContestLOGType
        Dim lScore As Long
        ' Fills stLog and the active count from stContest before writing.
        ComputeLogGenerico(stLog, lScore)
        WriteContestLog(stLog, -1, sLogFileName)
        ' Any non-zero iView opens the written log in the preferences editor.
        If iView <> 0 Then ViewFile(sLogFileName)
    End Sub

    Public Sub SummaryAssembly()
        Dim stLog(MAX_REC) As ContestLOGType
        Dim lScore As Long
        Dim iFn As Integer
        ComputeLogGenerico(stLog, lScore)
        iFn = FreeFile()
        ' Writes to sLogFileName, the same file LogAssembly uses, so each run replaces the other's
        ' output.
        FileOpen(iFn, sLogFileName, OpenMode.Output)
        PrintLine(iFn, "FOGLIO RIEPILOGATIVO")
        PrintLine(iFn, "")
        ScriviIntestazioneLog(iFn)
        ' TOT_REC_COUNT and rQRBTot were set before this point by ComputeLogGenerico and the score
        ' calculation.
        PrintLine(iFn, "QSO                   : " & TOT_REC_COUNT)
        PrintLine(iFn, "Km totali             : " & CLng(rQRBTot))
        PrintLine(iFn, "Moltiplicatori        : " & ifCountSquare(0))
        PrintLine(iFn, "Moltiplicatore finale : " & stContestData.rEndMolt)
        PrintLine(iFn, "PUNTEGGIO             : " & lScore)
        FileClose(iFn)
        ViewFile(sLogFileName)
    End Sub

    Public Sub VisualizzaStatistica()
        ' Resized to 41 empty lines on each call, so text from an earlier view does not remain.
        ReDim sView(40)
        sView(0) = "STATISTICA DEL CONTEST"
        sView(2) = "QSO validi     : " & statistica.totQso
        sView(3) = "QRB totale     : " & statistica.totQrb & " km"
        sView(4) = "QSO piu' lungo : " & Trim(stContest(iBestQSO).sCall) & " - " & statistica.maxQrb & " km"
        sView(5) = "QRB medio      : " & statistica.avgQrb & " km"
        sView(6) = "Moltiplicatori : " & ifCountSquare(0)
        ' Shown modally; the statistics must already be in statistica and iBestQSO before this
        ' call.
        My.Forms.frmView.ShowDialog()
    End Sub
#End Region

#Region "Help log e menu Aiuto"
    ' Aggiunge all'help log ogni QSO attivo del log corrente (nominativo, locatore, data, MHz, nota).
    Public Function AlimentaHelplog() As Boolean
        Dim iFn, i As Integer
        On Error GoTo ferror
        iFn = FreeFile()
        ' Append mode creates the file if needed and keeps earlier contests, so running this twice
        ' adds the same QSOs again.
        FileOpen(iFn, sCurrentHelplogFileName, OpenMode.Append)
        For i = 0 To iCalcolaRecordAttivi(stContest) - 1
            ' WriteLine writes the five values as quoted, comma-separated fields on one line, the
            ' format Input reads back.
            WriteLine(iFn, Trim(stContest(i).sCall), Trim(stContest(i).sLocat), Trim(stContest(i).sDate), Trim(stContest(i).sMhz), Trim(stContest(i).sNote))
        Next
        FileClose(iFn)
        AlimentaHelplog = True
        Exit Function
ferror:
        ' On any error the file is closed and the function returns its default False.
        ChiudiFile(iFn)
        MsgBox("Errore /  Function : AlimentaHelplog")
    End Function

    ''' <summary>
    ''' Cerca sCall nell'help log; riempie risultati da 0 fino a UBound con i record che
    ''' corrispondono: iMatch 0 il nominativo contiene il testo, 1 uguale, 2 inizia con il testo.
    ''' </summary>
    Public Function SearchInHelplogByCall(ByVal sCall As String, ByVal risultati() As HelpLoglightType, ByVal iMatch As Integer) As Boolean
        Dim iFn As Integer
        Dim n As Integer = 0
        Dim rec As New HelpLoglightType
        Dim sCerca, sTrovato As String
        Dim bOk As Boolean
        sCerca = UCase(Trim(sCall))
        ' An empty search would match every record in "contains" mode, so it returns False at
        ' once, as it does when there is no help-log file.
        If sCerca = "" Or Not FileExists(sCurrentHelplogFileName) Then Return False
        iFn = FreeFile()
        FileOpen(iFn, sCurrentHelplogFileName, OpenMode.Input)
        ' Stops when the results array is full, so with more matches only the first ones in file
        ' order are kept.
        Do While Not EOF(iFn) And n <= UBound(risultati)
            Input(iFn, rec.sCall)
            Input(iFn, rec.sLocat)
            Input(iFn, rec.sDate)
            Input(iFn, rec.sMhz)
            Input(iFn, rec.sNote)
            sTrovato = UCase(Trim(rec.sCall))
            Select Case iMatch
                Case 1 : bOk = (sTrovato = sCerca)
                ' "Starts with" mode: "IK2" matches "IK2ABC" but not "XIK2".
                Case 2 : bOk = (Left(sTrovato, Len(sCerca)) = sCerca)
                Case Else : bOk = (InStr(sTrovato, sCerca) > 0)
            End Select
            If bOk Then
                ' Arrays are reference types, so the caller sees the filled elements even though
                ' the array is passed ByVal; entries past n keep whatever they held before.
                risultati(n) = rec
                n = n + 1
            End If
        Loop
        FileClose(iFn)
        SearchInHelplogByCall = n > 0
    End Function

    Public Sub VisualizzaQuickManual()
        ' Resized to 41 empty lines so only the manual text appears.
        ReDim sView(40)
        sView(0) = "MANUALE RAPIDO"
        sView(2) = "GRIGLIA DEI QSO"
        sView(3) = "- Scrivere il nominativo nella colonna Call: uscendo dalla cella i campi vuoti"
        sView(4) = "  prendono i valori di default (o quelli del QSO precedente)."
        sView(5) = "- Cambiando riga il QSO e' confermato: QRB e QRB Tot calcolati dal locatore."
        sView(6) = "- F5 : cancella l'ora della riga e torna sulla colonna Call."
        sView(7) = "- F12 o Ctrl+F1 : sul Locatore copia il locatore del 1° risultato dell'Help Log."
        sView(8) = "- Ctrl+F2 / Ctrl+F3 : copia il locatore del 2° / 3° risultato (anche i tasti 1> 2> 3>)."
        sView(9) = "- Canc su una riga di un log salvato : cancella il QSO, dopo conferma."
        sView(10) = "- Invio nel locatore del riquadro Azimut : puntamento verso quel locatore."
        sView(12) = "MENU File : Nuovo, Apri, Salva, Export EDI (REG1TEST), Altri Export"
        sView(13) = "  (ASCII, CSV, ADIF), Esci."
        sView(14) = "MENU Strumenti : Dati del Contest, Preferenze, Rinumera, Ricalcola, Cerca,"
        sView(15) = "  Statistica, Log, Foglio riepilogativo, Trasferisci su Help Log."
        sView(16) = "MENU Aiuto : Manuale rapido, Invia segnalazione, Aiuto web; About."
        sView(17) = "Barra : Salva, Rinumera/Ricalcola, Conteggio, Cerca, Mappa, Esci."
        My.Forms.frmView.ShowDialog()
    End Sub

    ' Apre il programma di posta con un messaggio preparato (nessun indirizzo noto); sotto Linux
    ' con xdg-open, perche' l'apertura per associazione di Mono non trova il programma.
    Public Sub InviaSegnalazione()
        Dim sOggetto As String = "Segnalazione CONTEST Assist versione 6.0 - " & Trim(stGenData.sCall)
        ' No recipient is set, so the user fills in the address; EscapeDataString encodes spaces
        ' and symbols so the subject and body survive in the mailto link.
        Dim sMail As String = "mailto:?subject=" & Uri.EscapeDataString(sOggetto) & "&body=" & Uri.EscapeDataString("Descrivere qui il problema o il suggerimento.")
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start(New ProcessStartInfo("xdg-open", sMail) With {.UseShellExecute = False})
            Else
                Process.Start(sMail)
            End If
        Catch
            ' Any failure to start the mail program, on either platform, ends here.
            MsgBox("Impossibile aprire il programma di posta.", MsgBoxStyle.Exclamation)
        End Try
    End Sub
#End Region

End Module
