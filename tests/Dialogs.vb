''' <summary>
''' Answers, in order, the modal dialogs and message boxes that a user action opens: a DialogResult
''' presses that button of a message box, an Action gets the dialog to fill in. A dialog that nobody
''' expected is cancelled, so a test fails instead of waiting. The texts of the message boxes are kept.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Private WithEvents Clock As New Timer With {.Interval = 50}
    Private ReadOnly Pending As Queue(Of Object)
    Private ReadOnly Handled As New List(Of Form)
    Public ReadOnly Messages As New List(Of String)

    Public Sub New(ByVal ParamArray answers() As Object)
        Pending = New Queue(Of Object)(answers)
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not Handled.Contains(f))
        If dialog Is Nothing Then Return
        Handled.Add(dialog)
        Dim answer As Object = If(Pending.Count > 0, Pending.Dequeue(), DialogResult.Cancel)
        If TypeOf answer Is DialogResult Then
            Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Messages.Add(If(text Is Nothing, dialog.Text, CStr(text.GetValue(dialog))))
            dialog.DialogResult = CType(answer, DialogResult)
        Else
            CType(answer, Action(Of Form))(dialog)
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
    End Sub
End Class
