''' <summary>
''' Class with a handler for its own Load event.
''' </summary>
Public Class MovieViewer

    Private Sub MovieViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
