Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's code as the program runs it: on an STA thread of its own (so the default
''' form instances are new for each test), with modal dialogs answered from a Forms timer so that
''' no test waits on a message box. Each message box's text is kept in Messages.
''' </summary>
Public Module UI
    Public Messages As New List(Of String)

    Public Sub Run(ByVal Body As Action, Optional ByVal OnDialog As Func(Of Form, DialogResult) = Nothing)
        Dim Failure As Exception = Nothing
        Messages.Clear()
        Dim T As New Thread(
            Sub()
                Dim Tick As New Windows.Forms.Timer With {.Interval = 100}
                AddHandler Tick.Tick, Sub() AnswerDialogs(OnDialog)
                Tick.Start()
                Try
                    Body()
                Catch ex As Exception
                    Failure = ex
                End Try
                Tick.Stop()
                For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                    F.Dispose()
                Next
            End Sub)
        T.SetApartmentState(ApartmentState.STA)
        T.Start()
        If Not T.Join(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("UI thread still running; messages: " & String.Join(" | ", Messages))
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message & " (messages: " & String.Join(" | ", Messages) & ")", Failure)
    End Sub

    Private Sub AnswerDialogs(ByVal OnDialog As Func(Of Form, DialogResult))
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not F.Modal Then Continue For
            Dim Field As FieldInfo = F.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If Field IsNot Nothing Then Messages.Add(F.Text & ": " & Field.GetValue(F))
            Dim Result As DialogResult = If(OnDialog Is Nothing, DialogResult.None, OnDialog(F))
            If Result = DialogResult.None AndAlso Field IsNot Nothing Then Result = DialogResult.OK
            If Result <> DialogResult.None Then F.DialogResult = Result
        Next
    End Sub

    ''' <summary>Lets pending events (Shown, timers) run on the test's UI thread.</summary>
    Public Sub Pump(Optional ByVal Milliseconds As Integer = 300)
        Dim Until As Date = Now.AddMilliseconds(Milliseconds)
        While Now < Until
            Application.DoEvents()
            Thread.Sleep(10)
        End While
    End Sub
End Module
