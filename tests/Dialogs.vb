Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal dialogs that the code under test opens. A WinForms timer ticks inside their
''' modal loops, records each dialog's text (a message box's message) and answers it with the next
''' queued answer; Nothing, or none left, presses OK.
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

    ''' <summary>Picks a folder in the open folder dialog, as a user does, and presses OK.</summary>
    Public Shared Function Pick(dialog As FolderBrowserDialog, folder As String) As Action(Of Form)
        Return Sub(f)
                   dialog.SelectedPath = folder
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    Public Sub New(ParamArray queued() As Action(Of Form))
        Enqueue(queued)
        ticker.Start()
    End Sub

    Public Sub Enqueue(ParamArray queued() As Action(Of Form))
        For Each answer In queued
            answers.Enqueue(answer)
        Next
    End Sub

    Private Sub ticker_Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso answered.Add(f) Then
                Dim message = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Shown.Add(If(message Is Nothing, f.Text, CStr(message.GetValue(f))))
                AddHandler f.VisibleChanged, AddressOf Hidden
                Dim answer = If(answers.Count > 0, answers.Dequeue(), Nothing)
                If answer Is Nothing Then
                    f.DialogResult = DialogResult.OK
                Else
                    answer(f)
                End If
                Exit For
            End If
        Next
    End Sub

    ' A folder dialog shows the same form each time: once hidden, it may be answered again.
    Private Sub Hidden(sender As Object, e As EventArgs)
        Dim f = DirectCast(sender, Form)
        If Not f.Visible Then
            answered.Remove(f)
            RemoveHandler f.VisibleChanged, AddressOf Hidden
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
