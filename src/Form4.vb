''' <summary>
''' Handles its own Disposed event with a handler that does nothing.
''' </summary>
Public Class Form4

    Private Sub Form4_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
    End Sub
End Class
