''' <summary>
''' The content of a session tab, carried by a BrowseSessionControlCarrier.
''' </summary>
Public Class BrowseSessionControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Set by whoever places this session in a carrier; nothing in this class assigns it, so it is
    ''' Nothing until then.
    ''' </summary>
    Private pControlCarrier As BrowseSessionControlCarrier
    Private pBrowseURL As String

    Public Enum ENavigation
        Forward
        Backward
        Beginning
        Ending
    End Enum

    Public Property ControlCarrier() As BrowseSessionControlCarrier
        Get
            Return pControlCarrier
        End Get
        Set(ByVal value As BrowseSessionControlCarrier)
            pControlCarrier = value
        End Set
    End Property

    ''' <summary>
    ''' The URL the session was opened on; the favourites test reads it back to see which pattern a
    ''' newly opened tab holds.
    ''' </summary>
    Public Property BrowseURL() As String
        Get
            Return pBrowseURL
        End Get
        Set(ByVal value As String)
            pBrowseURL = value
        End Set
    End Property
End Class
