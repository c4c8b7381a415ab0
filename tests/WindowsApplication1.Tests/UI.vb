' Test helpers: every Windows Forms step runs on one UI thread with its own message loop, and the
' modal boxes that the program opens are answered from a Windows Forms timer on that thread.
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

Friend Module UI
    Private ctlUI As Control

    ' Runs the step on the UI thread; an exception or a failed assertion comes back to the test.
    Public Sub Esegui(ByVal passo As Action)
        If ctlUI Is Nothing Then
            Dim pronto As New ManualResetEvent(False)
            Dim t As New Thread(Sub()
                                    ctlUI = New Control()
                                    ctlUI.CreateControl()
                                    pronto.Set()
                                    Application.Run()
                                End Sub)
            t.SetApartmentState(ApartmentState.STA)
            t.IsBackground = True
            t.Start()
            pronto.WaitOne()
        End If
        Dim errore As ExceptionDispatchInfo = Nothing
        ctlUI.Invoke(New MethodInvoker(Sub()
                                           Try
                                               ' the regional settings the program expects (README: LANG=it_IT.UTF-8)
                                               Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
                                               passo()
                                           Catch ex As Exception
                                               errore = ExceptionDispatchInfo.Capture(ex)
                                           End Try
                                       End Sub))
        If errore IsNot Nothing Then errore.Throw()
    End Sub

    ' Pumps messages until the condition holds (at most the given seconds).
    Public Sub Attendi(ByVal condizione As Func(Of Boolean), Optional ByVal secondi As Double = 10)
        Dim limite As Date = Now.AddSeconds(secondi)
        Do Until condizione() OrElse Now > limite
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub
End Module

' Answers, in order, the modal boxes that open while it lives; one that finds no answer left is
' cancelled. Testi holds the text of each box seen.
Friend Class Modali
    Implements IDisposable

    Private WithEvents tmr As New System.Windows.Forms.Timer With {.Interval = 30}
    Private ReadOnly risposte As Queue(Of Action(Of Form))
    Private ReadOnly gestiti As New HashSet(Of Form)
    Public ReadOnly Testi As New List(Of String)

    Public Sub New(ByVal ParamArray azioni() As Action(Of Form))
        risposte = New Queue(Of Action(Of Form))(azioni)
        tmr.Start()
    End Sub

    Public Shared ReadOnly Ok As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK
    Public Shared ReadOnly Si As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Yes
    Public Shared ReadOnly No As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.No

    ' Types the answer into an InputBox and confirms it.
    Public Shared Function Scrivi(ByVal testo As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of TextBox)().First().Text = testo
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
        gestiti.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Visible AndAlso f.Modal AndAlso Not gestiti.Contains(f) Then
                gestiti.Add(f)
                Testi.Add(Testo(f))
                ' run from the message queue, so that the boxes it opens in turn get answered too
                Dim risposta As Action(Of Form) = If(risposte.Count > 0, risposte.Dequeue(), Sub(x) x.DialogResult = DialogResult.Cancel)
                f.BeginInvoke(risposta, f)
                Exit For
            End If
        Next
    End Sub

    Private Shared Function Testo(ByVal f As Form) As String
        Dim campo = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If campo IsNot Nothing Then Return CStr(campo.GetValue(f))
        Return f.Text & " " & String.Join(" ", f.Controls.OfType(Of Label)().Select(Function(l) l.Text))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Dispose()
    End Sub
End Class
