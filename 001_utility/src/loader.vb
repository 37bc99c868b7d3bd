Public Class loader
    Private finished As Boolean

    ' Called from the thread that started the wait; the form runs its own dialog on another thread.
    Public Sub Finish()
        finished = True
        If IsHandleCreated Then
            BeginInvoke(New MethodInvoker(AddressOf Close))
        End If
    End Sub

    Private Sub loader_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If finished Then Close()
    End Sub
End Class
