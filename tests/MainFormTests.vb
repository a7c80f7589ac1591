Imports System.Collections.ObjectModel
Imports selbeVia.Application

''' <summary>
''' Each test drives MainForm only through its Target box, its buttons or its argument handler, and
''' starts with an empty DockPanel4 from TestSupport.
''' </summary>
Public Class MainFormTests
    Inherits TestSupport

    <Fact>
    Public Sub PlinkArgumentOpensAFuskerSessionOnTheHttpUrl()
        Form.NewArgs(New ReadOnlyCollection(Of String)(New String() {"plink://host/p/[1-5].jpg"}))
        Assert.Equal(1, Form.DockPanel4.Contents.Count)
        Dim session As PSession = CType(Carrier(0).CarriedBrowseSession, PSession)
        Assert.Equal("http://host/p/[1-5].jpg", session.BrowseURL)

        ' Passing the same pattern again as an http argument is expected to leave one tab, not to
        ' open a second.
        Form.NewArgs(New ReadOnlyCollection(Of String)(New String() {"http://host/p/[1-5].jpg"}))
        Assert.Equal(1, Form.DockPanel4.Contents.Count)
    End Sub

    <Fact>
    Public Sub EachFuskOpensATabAndTheSelectedTabIsTheActiveDocument()
        Fusk("http://h/a/[1-2].jpg")
        Fusk("http://h/b/[1-2].jpg")
        Assert.Equal(2, Form.DockPanel4.Contents.Count)
        ' The newest tab becomes the selected one, and ActiveDocument follows it.
        Assert.Same(Carrier(1), Form.DockPanel4.ActiveDocument)

        ' Setting SelectedIndex alone is enough to move ActiveDocument, so the two stay in step.
        Form.DockPanel4.SelectedIndex = 0
        Assert.Same(Carrier(0), Form.DockPanel4.ActiveDocument)
    End Sub

    <Fact>
    Public Sub FuskOpensASessionTabWithTheReadOnlyPattern()
        Fusk("http://h/[1-3]/[08-10].jpg")
        Assert.Equal("Fusker - Session", Form.DockPanel4.SelectedTab.Text)
        ' The pattern is shown as typed, with its ranges and the leading zero of [08-10] kept, in
        ' a box the user cannot edit.
        Assert.Equal("http://h/[1-3]/[08-10].jpg", Carrier(0).txtSessionURL.Text)
        Assert.True(Carrier(0).txtSessionURL.ReadOnly)
    End Sub

    <Fact>
    Public Sub BrowseOpensABrowserTabWhoseGoButtonNavigatesToTheTypedUrl()
        ' Mono's WebBrowser has no engine here, so what the browser was sent to is BrowseURL.
        Form.txtURL.Text = BaseUrl & "start.html"
        Form.btnBrowse.PerformClick()
        Assert.Equal("Browse-session", Form.DockPanel4.SelectedTab.Text)
        Assert.Equal(BaseUrl & "start.html", Carrier(0).txtSessionURL.Text)
        ' The Go button shows up after the tab does, so messages are pumped until the toolstrip
        ' holds two items before the second one is taken.
        PumpUntil(Function() Carrier(0).BrowseSessionToolstrip.Items.Count = 2)
        Dim goButton As ToolStripItem = Carrier(0).BrowseSessionToolstrip.Items(1)
        Assert.Equal("Go!", goButton.Text)

        Carrier(0).txtSessionURL.Text = BaseUrl & "next.html"
        ' Go reads the tab's own session box, not the form's Target box.
        goButton.PerformClick()
        Assert.Equal(BaseUrl & "next.html", Carrier(0).CarriedBrowseSession.BrowseURL)
    End Sub

    <Fact>
    Public Sub EmptyTargetHighlightsTheBoxInsteadOfOpeningATab()
        Form.txtURL.Text = ""
        Form.btnFusk.PerformClick()
        Assert.Equal(SystemColors.Highlight, Form.txtURL.BackColor)
        ' The color is reset between clicks so that the next assertion checks Browse on its own.
        Form.txtURL.BackColor = SystemColors.Window
        Form.btnBrowse.PerformClick()
        Assert.Equal(SystemColors.Highlight, Form.txtURL.BackColor)
        Assert.Empty(Form.DockPanel4.Contents)
    End Sub
End Class
