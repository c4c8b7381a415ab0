''' <summary>
''' Reads and writes ham-radio QSO logs in the ADIF text format, where each value is written as
''' &lt;NAME:length&gt;value. GetADIFfield pulls one value out of a record string, and DecodeBand
''' and DecodeFreq convert between a frequency in MHz and a band label. On export, WriteADIFHeader
''' writes the header text ending in &lt;EOH&gt;, and then WriteADIFrecord is called once per
''' ADIFRecType. Each record sends its non-blank fields through WriteADIFfield and closes with
''' &lt;EOR&gt;. All writes go to an already-open file number passed in as iFNum.
''' </summary>
Module ADIF_BAS

    Structure ADIFRecType
        Dim QSO_DATE As String
        Dim TIME_ON As String
        Dim TIME_OFF As String
        Dim CALLN As String
        Dim MODE As String
        Dim BAND As String
        Dim RST_SENT As String
        Dim STX As String
        Dim RST_RCVD As String
        Dim SRX As String
        Dim QSL_SENT As String
        Dim QSL_RCVD As String
        Dim COMMENT As String
        Dim NAME As String
        Dim QTH As String
        Dim GRIDSQUARE As String
        Dim TX_PWR As String
    End Structure

    ''' <summary>
    ''' Only the first match of sFieldName in the record is used, so the caller must pass the tag up
    ''' to its colon. With "&lt;CALL:" and "&lt;CALL:5&gt;K1ABC&lt;MODE:2&gt;CW", sField2 is
    ''' "5&gt;K1ABC&lt;MODE:2&gt;CW", Val gives 5, "&gt;" is at position 2, and Mid returns "K1ABC".
    ''' If the field or the "&gt;" is missing, the result is "".
    ''' </summary>
    Function GetADIFfield(ByVal sRecord As String, ByVal sFieldName As String) As String
        Dim iCStart As Integer
        Dim iFStart As Integer
        Dim iValLen As Integer
        Dim sField2 As String
        Dim sValue As String

        sValue = ""
        iFStart = InStr(sRecord, sFieldName)
        If iFStart > 0 Then
            sField2 = Mid$(sRecord, iFStart + Len(sFieldName))
            iValLen = Val(sField2)
            iCStart = InStr(sField2, ">")
            If iCStart > 0 Then
                sValue = Mid$(sField2, iCStart + 1, iValLen)
            End If
        End If
        GetADIFfield = sValue
    End Function
    ''' <summary>
    ''' Input containing "m" (such as "20M" or "70cm") is already a band and comes back lowercased.
    ''' Otherwise Val's Double is assigned to a Long, so "14.074" becomes 14 and gives "20m". Any
    ''' value outside the listed ranges, including an empty or non-numeric string that Val reads as
    ''' 0, falls back to "2m".
    ''' </summary>
    Function DecodeBand(ByVal sFreq As String) As String
        Dim lFreq As Long
        Dim sBand As String

        sBand = ""
        sFreq = LCase(sFreq)
        If InStr(sFreq, "m") = 0 Then
            lFreq = Val(sFreq)
            If lFreq >= 1 And lFreq <= 2 Then sBand = "160m"
            If lFreq >= 3 And lFreq <= 4 Then sBand = "80m"
            If lFreq >= 7 And lFreq <= 8 Then sBand = "40m"
            If lFreq >= 10 And lFreq <= 11 Then sBand = "30m"
            If lFreq >= 14 And lFreq <= 15 Then sBand = "20m"
            If lFreq >= 18 And lFreq <= 19 Then sBand = "17m"
            If lFreq >= 21 And lFreq <= 22 Then sBand = "15m"
            If lFreq >= 24 And lFreq <= 25 Then sBand = "12m"
            If lFreq >= 28 And lFreq <= 30 Then sBand = "10m"
            If lFreq >= 50 And lFreq <= 55 Then sBand = "6m"
            If lFreq >= 144 And lFreq <= 146 Then sBand = "2m"
            If lFreq >= 430 And lFreq <= 460 Then sBand = "70cm"
            If lFreq >= 900 And lFreq <= 950 Then sBand = "33cm"
            If lFreq >= 1200 And lFreq <= 1300 Then sBand = "23cm"
            If lFreq >= 2100 And lFreq <= 2400 Then sBand = "13cm"
            If lFreq >= 3000 And lFreq <= 3400 Then sBand = "9cm"
            If lFreq >= 5000 And lFreq <= 6000 Then sBand = "6cm"
            If lFreq >= 9000 And lFreq <= 11000 Then sBand = "3cm"
            If Trim(sBand) = "" Then sBand = "2m"
        Else
            sBand = sFreq
        End If
        DecodeBand = sBand
    End Function

    ''' <summary>
    ''' Only "6m", "2m" and "70cm" map to a frequency, the lower edge that DecodeBand maps back to
    ''' the same band. Any other input is returned trimmed and lowercased.
    ''' </summary>
    Function DecodeFreq(ByVal sBand As String) As String
        Dim sFreq As String

        sBand = Trim(LCase(sBand))
        Select Case sBand
            Case "6m"
                sFreq = "50"
            Case "2m"
                sFreq = "144"
            Case "70cm"
                sFreq = "430"
            Case Else
                sFreq = sBand
        End Select
        DecodeFreq = sFreq
    End Function

    Sub WriteADIFfield(ByVal iFNum As Integer, ByVal sFieldName As String, ByVal sValue As String)
        Dim iLen As Integer
        Dim sFS As String

        ' The length is taken after these calls, so the declared length counts whatever value they
        ' leave.
        ifSearchAndReplace(sValue, ">", "")
        ifSearchAndReplace(sValue, "<", "")
        iLen = Len(sValue)
        sFS = "<" & sFieldName & ":" & iLen & ">"
        ' Print writes without ending the line and PrintLine ends it, so each field takes one
        ' line, such as "<CALL:5>K1ABC".
        Print(iFNum, sFS)
        Print(iFNum, sValue)
        PrintLine(iFNum, "")
    End Sub

    ''' <summary>
    ''' The Print("") and PrintLine pairs produce blank lines. The header must end with &lt;EOH&gt;
    ''' before any record is written.
    ''' </summary>
    Sub WriteADIFHeader(ByVal iFNum As Integer, ByVal sExpFile As String)

        Print(iFNum, "CONTEST Assist ADIF exporting file")
        PrintLine(iFNum, "")
        Print(iFNum, "(c) 1997-2018 N0CALL John Example")
        PrintLine(iFNum, "")
        Print(iFNum, "")
        PrintLine(iFNum, "")
        Print(iFNum, "File generated with CONTEST Assist Ver 6.0")
        PrintLine(iFNum, "")
        Print(iFNum, "Exported Log : " & sExpFile)
        PrintLine(iFNum, "")
        Print(iFNum, "")
        PrintLine(iFNum, "")
        Print(iFNum, "Visit CONTEST Assist site at http://contestassist.example")
        PrintLine(iFNum, "")
        Print(iFNum, "<EOH>")
        PrintLine(iFNum, "")
    End Sub

    Sub WriteADIFrecord(ByVal iFNum As Integer, ByVal ADIFqso As ADIFRecType)

        ' Trim is used only for the blank test, and the untrimmed value is written. Fields appear
        ' in this fixed order, not in structure order.
        If Trim(ADIFqso.QSO_DATE) <> "" Then WriteADIFfield(iFNum, "QSO_DATE", ADIFqso.QSO_DATE)
        If Trim(ADIFqso.TIME_ON) <> "" Then WriteADIFfield(iFNum, "TIME_ON", ADIFqso.TIME_ON)
        If Trim(ADIFqso.TIME_OFF) <> "" Then WriteADIFfield(iFNum, "TIME_OFF", ADIFqso.TIME_OFF)
        ' The structure member CALLN is written under the ADIF tag CALL.
        If Trim(ADIFqso.CALLN) <> "" Then WriteADIFfield(iFNum, "CALL", ADIFqso.CALLN)
        If Trim(ADIFqso.MODE) <> "" Then WriteADIFfield(iFNum, "MODE", ADIFqso.MODE)
        If Trim(ADIFqso.BAND) <> "" Then WriteADIFfield(iFNum, "BAND", ADIFqso.BAND)
        If Trim(ADIFqso.RST_SENT) <> "" Then WriteADIFfield(iFNum, "RST_SENT", ADIFqso.RST_SENT)
        If Trim(ADIFqso.STX) <> "" Then WriteADIFfield(iFNum, "STX", ADIFqso.STX)
        If Trim(ADIFqso.RST_RCVD) <> "" Then WriteADIFfield(iFNum, "RST_RCVD", ADIFqso.RST_RCVD)
        If Trim(ADIFqso.SRX) <> "" Then WriteADIFfield(iFNum, "SRX", ADIFqso.SRX)
        If Trim(ADIFqso.GRIDSQUARE) <> "" Then WriteADIFfield(iFNum, "GRIDSQUARE", ADIFqso.GRIDSQUARE)
        If Trim(ADIFqso.COMMENT) <> "" Then WriteADIFfield(iFNum, "COMMENT", ADIFqso.COMMENT)
        If Trim(ADIFqso.TX_PWR) <> "" Then WriteADIFfield(iFNum, "TX_PWR", ADIFqso.TX_PWR)
        If Trim(ADIFqso.NAME) <> "" Then WriteADIFfield(iFNum, "NAME", ADIFqso.NAME)
        If Trim(ADIFqso.QTH) <> "" Then WriteADIFfield(iFNum, "QTH", ADIFqso.QTH)
        If Trim(ADIFqso.QSL_SENT) <> "" Then WriteADIFfield(iFNum, "QSL_SENT", ADIFqso.QSL_SENT)
        If Trim(ADIFqso.QSL_RCVD) <> "" Then WriteADIFfield(iFNum, "QSL_RCVD", ADIFqso.QSL_RCVD)

        Print(iFNum, "<EOR>")
        PrintLine(iFNum, "")

    End Sub

End Module
