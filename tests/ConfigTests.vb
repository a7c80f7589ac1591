Imports selbeVia.Application
Imports selbeVia.Config

''' <summary>
''' Uses Config, Form, Fusk and Carrier from TestSupport.
''' </summary>
Public Class ConfigTests
    Inherits TestSupport

    <Fact>
    Public Sub SettingsOkSavesAndResizesOpenSessionsCancelKeepsTheOldValues()
        ' A session is opened before the dialog so the test can check that an already open session
        ' follows the new pane width.
        Dim session As PSession = Fusk("http://h/[1-2].jpg")
        Dim dialog As New PSettings
        dialog.Show()
        ' 264 and index 1 match ConfigClass's default width and OneLevelSub.
        Assert.Equal(264, dialog.txtPreviewPaneWidth.Value)
        Assert.Equal(1, dialog.cmbSaveMethod.SelectedIndex)
        dialog.txtPreviewPaneWidth.Value = 300
        dialog.numDownloaders.Value = 7
        dialog.numMinimumFileSize.Value = 2000
        ' Index 2 comes back as NestedSub, whose enum value is 3, so the combo's order is not the
        ' enum's numeric order.
        dialog.cmbSaveMethod.SelectedIndex = 2
        dialog.OK_Button.PerformClick()
        Assert.Equal(300, session.RightPanePanel.Width)

        dialog = New PSettings
        dialog.Show()
        dialog.txtPreviewPaneWidth.Value = 150
        dialog.Cancel_Button.PerformClick()
        ' Reloading from disk shows that OK wrote 300, 7, 2000 and NestedSub, and that Cancel left
        ' its 150 unsaved.
        Config.Load()
        Assert.Equal(300, Config.Configuration.PreviewPaneWidth)
        Assert.Equal(7, Config.Configuration.MaxDownloaderThreads)
        Assert.Equal(2000, Config.Configuration.MinimumFileSize)
        Assert.Equal(ConfigClass.EDownloadSaveMode.NestedSub, Config.Configuration.DownloadsSaveMethod)
    End Sub

    <Fact>
    Public Sub FuskIsSavedAndTheTargetListShowsTheLastTenNewestFirst()
        ' Eleven older entries plus the new fusk make twelve. The list keeps ten, newest first:
        ' new, 11, 10 … down to 3 at index 9.
        For i As Integer = 1 To 11
            Config.Configuration.LastFuskerings.Add("http://h/" & i & "/[1-2].jpg")
        Next
        Fusk("http://h/new/[1-2].jpg")
        Config.Load()
        Assert.Equal("http://h/new/[1-2].jpg", Config.Configuration.LastFuskerings.Last())

        ' Opening and closing the drop-down is what fills the combo's items before they are
        ' counted.
        Form.txtURL.ComboBox.DroppedDown = True
        Form.txtURL.ComboBox.DroppedDown = False
        Assert.Equal(10, Form.txtURL.Items.Count)
        Assert.Equal("http://h/new/[1-2].jpg", Form.txtURL.Items(0))
        Assert.Equal("http://h/3/[1-2].jpg", Form.txtURL.Items(9))
    End Sub

    <Fact>
    Public Sub AddedFavoriteIsSavedAndOpensFromThePlinkMenu()
        Fusk("http://h/fav/[1-2].jpg")
        ' Carrier(0) is the tab opened by the fusk above.
        Carrier(0).BrowseSessionToolstrip.Items("AddLinkToFavoritesToolStripMenuItem").PerformClick()
        Config.Load()
        Assert.Equal("http://h/fav/[1-2].jpg", Config.Configuration.RootFavoritesFolder.Favorites.Single().URL)

        Form.PFavoritesMenuItem.ShowDropDown()
        Form.PFavoritesMenuItem.HideDropDown()
        Form.PFavoritesMenuItem.DropDownItems(0).PerformClick()
        ' Two contents: the tab from the first fusk and the one just opened from the favourite.
        Assert.Equal(2, Form.DockPanel4.Contents.Count)
        Assert.Equal("http://h/fav/[1-2].jpg", Carrier(1).CarriedBrowseSession.BrowseURL)
    End Sub

    <Fact>
    Public Sub BrowserFavoritesMenuListsSubfoldersFirst()
        ' The outer favourite is added before the subfolder, yet the menu must show Folder first,
        ' with Inner inside it.
        Dim folder As New ConfigClass.FavoriteFolder
        folder.Name = "Folder"
        Dim inner As New ConfigClass.Favorite
        inner.Name = "Inner"
        folder.Favorites.Add(inner)
        Dim outer As New ConfigClass.Favorite
        outer.Name = "Outer"
        Config.Configuration.RootBrowserFavoritesFolder.Favorites.Add(outer)
        Config.Configuration.RootBrowserFavoritesFolder.SubFolders.Add(folder)

        Form.BrowserFavoritesMenuItem.ShowDropDown()
        Form.BrowserFavoritesMenuItem.HideDropDown()
        Dim items As ToolStripItemCollection = Form.BrowserFavoritesMenuItem.DropDownItems
        Assert.Equal(New String() {"Folder", "Outer"}, items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
        Assert.Equal("Inner", CType(items(0), ToolStripMenuItem).DropDownItems(0).Text)
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowSaves()
        Config.Configuration.LastFuskerings.Add("http://h/closed/[1-2].jpg")
        ' No Save is called here; the assertion after Load proves that closing the form wrote the
        ' file.
        Form.Close()
        Config.Load()
        Assert.Equal("http://h/closed/[1-2].jpg", Config.Configuration.LastFuskerings.Single())
    End Sub

    <Fact>
    Public Sub LoadAfterSaveGivesBackTheSameConfiguration()
        ' This is the live configuration, changed through its setters and then written by Save.
        Dim saved As ConfigClass = Config.Configuration
        saved.PreviewPaneWidth = 333
        saved.MaxDownloaderThreads = 9
        saved.MinimumFileSize = 4096
        saved.DownloadsSaveMethod = ConfigClass.EDownloadSaveMode.DomainOnly
        saved.LastFuskerings.Add("http://h/[1-2].jpg")
        Dim folder As New ConfigClass.FavoriteFolder
        folder.Name = "Folder"
        Dim favorite As New ConfigClass.Favorite
        favorite.Name = "Name"
        favorite.URL = "http://h/[3-4].jpg"
        folder.Favorites.Add(favorite)
        saved.RootBrowserFavoritesFolder.SubFolders.Add(folder)
        Config.Save()

        Config.Load()
        Dim loaded As ConfigClass = Config.Configuration
        ' NotSame shows that Load built a new object, so the equalities below compare values read
        ' back from XML.
        Assert.NotSame(saved, loaded)
        Assert.Equal(New Object() {333, 9, 4096, ConfigClass.EDownloadSaveMode.DomainOnly, Cache},
                     New Object() {loaded.PreviewPaneWidth, loaded.MaxDownloaderThreads, loaded.MinimumFileSize, loaded.DownloadsSaveMethod, loaded.TempLocation})
        Assert.Equal("http://h/[1-2].jpg", loaded.LastFuskerings.Single())
        Dim loadedFavorite As ConfigClass.Favorite = loaded.RootBrowserFavoritesFolder.SubFolders.Single().Favorites.Single()
        Assert.Equal("Folder", loaded.RootBrowserFavoritesFolder.SubFolders.Single().Name)
        Assert.Equal(New String() {"Name", "http://h/[3-4].jpg"}, New String() {loadedFavorite.Name, loadedFavorite.URL})
    End Sub
End Class
