' Handles the main form's help and report menu items. Before a summary, a log or another export is
' built, each path confirms any pending row, renumbers, recalculates and saves, then turns the
' timer off. When the form is shown, a first-start check decides between opening the about box and
' asking for a call sign, filling sample contest data and opening the contest data editor.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frmContasst
    Inherits System.Windows.Forms.Form

#Region "ONCLICK"
    Private Sub cmdMap_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMap.Click
        ' Only shows an information message; no map feature runs.
        MessageBox.Show("Le Mappe sono in fase di sviluppo e saranno disponibili nella prossima versione del programma", "", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub InviaSegnalazioneToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InviaSegnalazioneToolStripMenuItem.Click
        InviaSegnalazione()
    End Sub

    Private Sub ManualeRapidoToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ManualeRapidoToolStripMenuItem.Click
        VisualizzaQuickManual()
    End Sub

    Private Sub menuFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles menuFile.Click

    End Sub
    Private Sub AiutoWebToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AiutoWebToolStripMenuItem.Click
        My.Forms.frmWebHelp.ShowDialog()
    End Sub
    Private Sub frmContasst_Shown(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Shown
        ' primoAvvioApp runs on every Shown event because it also does the first-start setup, so
        ' the about box appears only when that setup did not run.
        If primoAvvioApp() = False Then My.Forms.frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' True only on a first start: the current file is the sample ESEMPIO.GFC, that file does not
    ''' exist yet, and the call sign is still DRARIREN. Otherwise it returns False.
    ''' </summary>
    Private Function primoAvvioApp() As Boolean
        If sCurrentContestFileName = logDataPath & "ESEMPIO.GFC" Then
            If FileExists(sCurrentContestFileName) = False Then
                If Trim(stGenData.sCall) = "DRARIREN" Then
                    primoAvvioApp = True
                    ' UCase upper-cases the input; cancelling the box yields an empty string,
                    ' which goes to the Else branch.
                    Dim n As String = UCase(InputBox("Inserisci il tuo Nominativo, quindi completa i dati generali.", "Nominativo", ""))
                    If Not Trim(n) = "" Then
                        stGenData.sCall = n
                        ' Blank fields are filled with a single space rather than left empty.
                        stGenData.sAddress = " "
                        stGenData.sLocator = " "
                        stGenData.sName = " "
                        stGenData.sProvince = " "
                        stContestData.sContest = "ESEMPIO"
                        stContestData.sCategory = "ESEMPIO"
                        stContestData.iYear = 2018
                        stContestData.sMonth = "Giugno"
                        stContestData.rEndMolt = 1
                        stContestData.iMoltCfg = 3               'la dichiara gruppo eterogeneo che è la tipologia che copre un po' tutto
                        stContestData.iSingleOp = -1
                        stContestData.iFixed = -1
                    Else
                        ' A blank or cancelled entry stores "NULLO" as the call sign, and the
                        ' editor below still opens.
                        stGenData.sCall = "NULLO"
                    End If
                    ' Runs whether or not a call sign was entered, so the user completes the
                    ' general data before starting.
                    editaDatiDelContest()
                End If
            End If
        End If
    End Function
#End Region

    Private Sub FoglioRiepilogativoToolStripMenuItem_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles FoglioRiepilogativoToolStripMenuItem.Click
        AssemblaLog(1)
    End Sub
    Private Sub LogToolStripMenuItem_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles LogToolStripMenuItem.Click
        AssemblaLog(2)
    End Sub
    ''' <summary>
    ''' quale 1 builds the summary and 2 builds the log; any other value only does the save steps
    ''' and turns the timer off.
    ''' </summary>
    Private Sub AssemblaLog(quale As Integer)
        ' Confirms the pending row first, so the renumbering, recalculation and save below include
        ' it.
        NotificaRigaNonConfermata()
        ReNumber(-1)
        ReCalculate(-1)
        Salva(-1)

        If quale = 1 Then SummaryAssembly()
        If quale = 2 Then LogAssembly(-1)

        SetTimerOff()
    End Sub

    Private Sub AltriExportToolStripMenuItem_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AltriExportToolStripMenuItem.Click

        'Serie di operazioni di aggiornamento/conferma dei dati e saving
        NotificaRigaNonConfermata()
        ReNumber(-1)
        ReCalculate(-1)
        Salva(-1)

        SetTimerOff()

        ' ShowDialog blocks, so SetTimer runs only after the export dialog closes.
        My.Forms.frmExp.ShowDialog()
        SetTimer()

    End Sub
End Class
