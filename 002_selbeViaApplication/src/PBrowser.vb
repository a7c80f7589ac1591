''' <summary>
''' Hosts a WebBrowser control that fills its parent and keeps the target address in BrowseURL. On
''' load it adds a Go button to ControlCarrier's toolstrip and opens the address given to the
''' constructor. Clicking Go opens whatever is in ControlCarrier's session URL text box instead.
''' </summary>
Public Class PBrowser
    Inherits BrowseSessionControl

    Private WithEvents GoButton As New ToolStripButton

    Public Sub New(ByVal url As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        WebBrowser1.AllowWebBrowserDrop = False
        ' Script errors on a page are suppressed, so the browser shows no error dialogs for them.
        WebBrowser1.ScriptErrorsSuppressed = True

        GoButton.Image = My.Resources.go
        GoButton.Text = "Go!"
        GoButton.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText

        ' Add any initialization after the InitializeComponent() call.
        BrowseURL = url

        Me.Dock = DockStyle.Fill

    End Sub

    Private Sub GoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoButton.Click
        GoNav(ControlCarrier.txtSessionURL.Text)
    End Sub

    Private Sub PBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ControlCarrier.BrowseSessionToolstrip.Items.Add(GoButton)
        GoNav()
    End Sub

    Public Sub GoNav()
        If Not BrowseURL Is Nothing Then
            WebBrowser1.Navigate(BrowseURL)
        End If
    End Sub

    ''' <summary>
    ''' BrowseURL is stored even when it is Nothing, so a later GoNav() call also navigates nowhere.
    ''' </summary>
    Public Sub GoNav(ByVal url As String)
        BrowseURL = url
        If Not BrowseURL Is Nothing Then
            WebBrowser1.Navigate(BrowseURL)
        End If
    End Sub

End Class
