''' <summary>
''' Answers the modal windows that a test's click opens. A timer, which runs inside their message
''' loop, notes the text of each message box and closes it, and hands any other modal form to Answer.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public Answer As Action(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 50, .Enabled = True}

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            ' Mono's message box keeps its text in this field.
            Dim text As Reflection.FieldInfo = open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If text IsNot Nothing Then
                Messages.Add(CStr(text.GetValue(open)))
                open.Close()
            ElseIf open.Modal AndAlso Answer IsNot Nothing Then
                Answer(open)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
