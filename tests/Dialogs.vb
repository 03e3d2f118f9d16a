Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal dialogs that the code under test opens. A WinForms timer ticks inside their
''' modal loops, records each dialog's text (a message box's message) and answers it with the next
''' queued answer, or with OK when none is left.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    ReadOnly answers As New Queue(Of Action(Of Form))
    ReadOnly answered As New HashSet(Of Form)
    WithEvents ticker As New Timer With {.Interval = 50}

    Public Shared ReadOnly Yes As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Yes
    Public Shared ReadOnly No As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.No
    Public Shared ReadOnly Cancel As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Cancel

    Public Sub New(ParamArray queued() As Action(Of Form))
        For Each answer In queued
            answers.Enqueue(answer)
        Next
        ticker.Start()
    End Sub

    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso answered.Add(f) Then
                Dim message = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Shown.Add(If(message Is Nothing, f.Text, CStr(message.GetValue(f))))
                If answers.Count > 0 Then
                    answers.Dequeue()(f)
                Else
                    f.DialogResult = DialogResult.OK
                End If
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
