''' <summary>
''' A session tab: the session's toolstrip with its URL box, and the session below it.
''' </summary>
Public Class BrowseSessionControlCarrier

    Private pCarriedBrowseSession As BrowseSessionControl

    Public Property CarriedBrowseSession() As BrowseSessionControl
        Get
            Return pCarriedBrowseSession
        End Get
        Set(ByVal value As BrowseSessionControl)
            pCarriedBrowseSession = value
        End Set
    End Property

    Private Sub BrowseSessionControlCarrier_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Under Mono the box's inner TextBox takes the box's size only once its handle exists.
        txtSessionURL.Size = New Size(400, 25)
    End Sub
End Class
