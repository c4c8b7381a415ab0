Option Strict Off
Option Explicit On

Imports System.IO

Module contasstNewModule

    ' True quando il nome non e' vuoto ed e' un file esistente.
    Public Function FileExists(ByVal sFileName As String) As Boolean
        FileExists = Trim(sFileName) <> "" AndAlso File.Exists(sFileName)
    End Function

    ''' <summary>
    ''' Dialogo Apri (bOpen True) o Salva con il filtro dato, nella cartella dei dati e con il nome
    ''' dato; "" se annullato. La domanda di sovrascrittura la fanno i chiamanti.
    ''' </summary>
    Public Function sfCercaFile(ByVal sFileName As String, ByVal sFiltro As String, ByVal bOpen As Boolean) As String
        Dim dlg As FileDialog
        If bOpen Then
            dlg = New OpenFileDialog()
        Else
            dlg = New SaveFileDialog()
            DirectCast(dlg, SaveFileDialog).OverwritePrompt = False
        End If
        sfCercaFile = ""
        Using dlg
            dlg.Filter = sFiltro
            dlg.InitialDirectory = logDataPath
            dlg.FileName = sFileName
            If dlg.ShowDialog() = DialogResult.OK Then sfCercaFile = dlg.FileName
        End Using
    End Function

    ' Chiude i file dati (tutti se non ne e' dato nessuno) da un gestore di errore: se la chiusura
    ' stessa fallisce (disco pieno) l'errore si ferma qui e non esce dal gestore.
    Public Sub ChiudiFile(ByVal ParamArray iFn() As Integer)
        On Error Resume Next
        FileClose(iFn)
    End Sub

    Public Function addApici(ByVal s As String) As String
        addApici = Chr(34) & s & Chr(34)
    End Function

    Public Function setCampoCSV(ByVal s As String, ByVal sSep As String) As String
        setCampoCSV = addApici(Trim(s)) & sSep
    End Function

End Module
