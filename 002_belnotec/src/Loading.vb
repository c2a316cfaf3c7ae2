''' <summary>
''' Declares the Loading class, with one event-handler-shaped method whose body does nothing.
''' </summary>
Public Class Loading

    Private Sub Loading_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
