' A browse session control that expands its URL into a tree through Fusker.FuskerPath and lets the
' user either view or download the target nodes under the selected tree node. ViewSelectedNodes
' fills the picture list and wires each item back to ItemSelected. ItemSelected loads the item's
' downloaded file into the viewer and records the item's position, which DoNavigate uses to step
' through the list. DownloadSelected runs a single Downloader at a time; its done and aborted
' handlers unhook themselves and set the idle flag that SessionIsIdle exposes. A configuration
' handler keeps the preview pane width in step, and a toolbar button stores the session URL as a
' favorite.
Imports selbeVia.Fuskering
Imports selbeVia.Config

Public Class PSession
    Inherits BrowseSessionControl

    ''' <summary>
    ''' The highlighted item and its position in InnerContainer.Controls; ViewSelectedNodes resets
    ''' the index to -1, meaning nothing is selected in the freshly filled list.
    ''' </summary>
    Private LastSelected As PictureListItem
    Private LastSelectedIndex As Integer
    Private Config As selbeVia.Config.Container

    ''' <summary>
    ''' Created here but added in the constructor to the carrier's toolstrip, not to this control.
    ''' </summary>
    Private WithEvents btnAddFavorite As New System.Windows.Forms.ToolStripMenuItem

    Public Delegate Sub SessionWasStoppedEventHandler()
    Public Event SessionWasStopped As SessionWasStoppedEventHandler

    ''' <summary>
    ''' ControlCarrier is assigned first because its URL box and toolstrip are used further down,
    ''' and the configuration is loaded before PreviewPaneWidth is read.
    ''' </summary>
    Public Sub New(ByVal browseURL As String, ByVal ControlCarrier As BrowseSessionControlCarrier)
        ' De aanroep van de designer is vereist.
        InitializeComponent()
        Me.ControlCarrier = ControlCarrier

        ' Voeg initialisatie toe na de aanroep van InitializeComponent().
        Me.BrowseURL = browseURL
        Me.Config = selbeVia.Config.Container.GetInstance
        Me.Config.Load()

        RightPanePanel.Width = Me.Config.Configuration.PreviewPaneWidth

        ' The tree is built once from the session URL; later viewing and downloading both start
        ' from nodes of this tree.
        Dim Res As Fusker.FuskerResult = Fusker.FuskerPath(Me.BrowseURL)
        TreeviewFilterControl1.Fill(Res.RootNode, Res.TreeDepth)

        Me.ControlCarrier.txtSessionURL.Text = browseURL
        Me.ControlCarrier.txtSessionURL.ReadOnly = True

        Me.Dock = DockStyle.Fill

        ' Lets later changes to the configuration resize the preview pane while the session is
        ' open.
        AddHandler Me.Config.Configuration.PropertyChanged, AddressOf Me.ConfigPropertyChanged


        btnAddFavorite.Image = Global.selbeVia.Application.My.Resources.Resources.feedfav
        btnAddFavorite.Name = "AddLinkToFavoritesToolStripMenuItem"
        btnAddFavorite.Size = New System.Drawing.Size(170, 22)
        btnAddFavorite.Text = "Add favorite"
        Me.ControlCarrier.BrowseSessionToolstrip.Items.Add(btnAddFavorite)
    End Sub

    ''' <summary>
    ''' Moves the selection through the picture list. With 5 items and index 4, Forward finds 5
    ''' &lt;= 5 and does nothing; at index 0, Backward finds -1 &lt; 0 and does nothing. Beginning
    ''' and Ending always jump to the first or last item.
    ''' </summary>
    Public Sub DoNavigate(ByVal navigation As BrowseSessionControl.ENavigation)
        If Me.PictureListControl1.Items.Count <= 0 Then
            Exit Sub
        End If

        ' When nothing is selected yet, every direction selects the first item.
        If LastSelectedIndex = -1 Then
            ItemSelected(PictureListControl1.Items(0))
            Exit Sub
        End If

        Select Case navigation
            Case BrowseSessionControl.ENavigation.Forward
                If PictureListControl1.Items.Count <= LastSelectedIndex + 1 Then
                    Exit Sub
                End If
                ItemSelected(PictureListControl1.Items(LastSelectedIndex + 1))
            Case BrowseSessionControl.ENavigation.Backward
                If LastSelectedIndex - 1 < 0 Then
                    Exit Sub
                End If
                ItemSelected(PictureListControl1.Items(LastSelectedIndex - 1))
            Case BrowseSessionControl.ENavigation.Beginning
                ItemSelected(PictureListControl1.Items(0))
            Case BrowseSessionControl.ENavigation.Ending
                ItemSelected(PictureListControl1.Items(PictureListControl1.Items.Count - 1))
        End Select
    End Sub

    Private Sub PSession_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    ''' <summary>
    ''' Appends a favorite holding this session's URL to the root favorites folder, then saves the
    ''' whole configuration.
    ''' </summary>
    Public Sub AddFavoritesItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFavorite.Click
        If Not TypeOf sender Is System.Windows.Forms.ToolStripMenuItem Then
            Exit Sub
        End If

        'Add new favorite item...!
        Dim CurrentFavoritesFolder As ConfigClass.FavoriteFolder
        CurrentFavoritesFolder = selbeVia.Config.Container.GetInstance.Configuration.RootFavoritesFolder

        Dim FavoriteItem As New ConfigClass.Favorite
        FavoriteItem.Name = "test"
        FavoriteItem.URL = Me.BrowseURL

        CurrentFavoritesFolder.Favorites.Add(FavoriteItem)

        'Save...!
        selbeVia.Config.Container.GetInstance.Save()
    End Sub

    ''' <summary>
    ''' Only PreviewPaneWidth is handled; other property names are ignored.
    ''' </summary>
    Private Sub ConfigPropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        Select Case e.PropertyName
            Case "PreviewPaneWidth"
                RightPanePanel.Width = Me.Config.Configuration.PreviewPaneWidth
        End Select
    End Sub

    Private Sub ToogleFuskerTree(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnToogleFuskerTree.Click
        TreeViewContainer.Visible = Not TreeViewContainer.Visible
    End Sub

    ''' <summary>
    ''' The Downloader takes the opposite flag (Not useCache), so this button passes False to it and
    ''' the no-cache button passes True.
    ''' </summary>
    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        DownloadSelected(True)
    End Sub

    Private Sub btnDownloadNoCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownloadNoCache.Click
        DownloadSelected(False)
    End Sub


    ''' <summary>
    ''' Holds only the most recent downloader; the idle flag stays True until a download starts.
    ''' </summary>
    Dim CurrentDownloader As Downloader
    Dim pSessionIsIdle As Boolean = True
    Public Sub DownloadSelected(ByVal useCache As Boolean)
        ' A request made while a download is active is ignored; a finished or aborted downloader
        ' is simply replaced.
        If Not CurrentDownloader Is Nothing Then
            If CurrentDownloader.DownloaderStatus = Downloader.EDownloaderStatus.Active Then
                Exit Sub
            End If
        End If

        If Not TreeviewFilterControl1.SelectedNode Is Nothing Then
            Dim SelectedFuskerNode As selbeVia.Fuskering.FuskerNode
            SelectedFuskerNode = TreeviewFilterControl1.SelectedNode.BoundFuskerNode

            Dim NodesToDo As New List(Of selbeVia.Fuskering.FuskerNode)
            ' GetTargetNodes fills the list that is passed in.
            SelectedFuskerNode.GetTargetNodes(NodesToDo)

            CurrentDownloader = New Downloader(NodesToDo, Me.Config.Configuration.MaxDownloaderThreads, Me.Config.Configuration.TempLocation, Not useCache, Me.Config.Configuration.DownloadsSaveMethod, Me.Config.Configuration.MinimumFileSize)
            AddHandler CurrentDownloader.DownloaderIsDone, AddressOf Me.DownloaderIsDone
            AddHandler CurrentDownloader.DownloaderWasAborted, AddressOf Me.DownloaderWasAborted
            ' Idle is cleared before BeginDownload, so if the downloader raises its done or
            ' aborted event during that call, the handler's True is not overwritten afterwards.
            pSessionIsIdle = False
            CurrentDownloader.BeginDownload()
        End If
    End Sub

    ''' <summary>
    ''' Unhooks both handlers so this downloader cannot call back after it is replaced. Only the
    ''' abort path raises SessionWasStopped.
    ''' </summary>
    Public Sub DownloaderWasAborted()
        RemoveHandler CurrentDownloader.DownloaderIsDone, AddressOf Me.DownloaderIsDone
        RemoveHandler CurrentDownloader.DownloaderWasAborted, AddressOf Me.DownloaderWasAborted
        pSessionIsIdle = True
        RaiseEvent SessionWasStopped()
        MsgBox("aborted!")
    End Sub

    Public Sub DownloaderIsDone()
        RemoveHandler CurrentDownloader.DownloaderIsDone, AddressOf Me.DownloaderIsDone
        RemoveHandler CurrentDownloader.DownloaderWasAborted, AddressOf Me.DownloaderWasAborted
        pSessionIsIdle = True
    End Sub

    ''' <summary>
    ''' Closing the session only aborts the current downloader.
    ''' </summary>
    Public Sub CloseDownSession()
        'abort all active downloads
        CancelAllDownloads()
    End Sub

    Public Sub CancelAllDownloads()
        If Not CurrentDownloader Is Nothing Then
            CurrentDownloader.AbortDownload()
        End If
    End Sub

    Public ReadOnly Property SessionIsIdle() As Boolean
        Get
            Return pSessionIsIdle
        End Get
    End Property

    ''' <summary>
    ''' The selection is reset before the list is cleared so that DoNavigate does not use an index
    ''' into the old items.
    ''' </summary>
    Private Sub ViewSelectedNodes(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewtreenodes.Click
        LastSelected = Nothing
        LastSelectedIndex = -1

        PictureListControl1.clearItems()

        If Not TreeviewFilterControl1.SelectedNode Is Nothing Then
            Dim SelectedFuskerNode As selbeVia.Fuskering.FuskerNode
            SelectedFuskerNode = TreeviewFilterControl1.SelectedNode.BoundFuskerNode

            Dim NodesToView As New List(Of selbeVia.Fuskering.FuskerNode)
            SelectedFuskerNode.GetTargetNodes(NodesToView)

            ' Layout is suspended so that adding many items does not relayout the panel after each
            ' one.
            PictureListControl1.SuspendLayout()

            For Each FuskerNode As selbeVia.Fuskering.FuskerNode In NodesToView
                ' Nodes whose download failed are skipped, so list positions need not match
                ' positions in NodesToView.
                If FuskerNode.ErrorWhileDownload = True Then
                    'do nothin'... 
                Else
                    Dim newPictureItem As New PictureListItem(FuskerNode)
                    AddHandler newPictureItem.ItemSelected, AddressOf Me.ItemSelected
                    PictureListControl1.AddItem(newPictureItem)
                End If
            Next
            PictureListControl1.ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' Unhighlights the previous item before highlighting the new one, so at most one item is shown
    ''' as selected.
    ''' </summary>
    Public Sub ItemSelected(ByVal pictureItem As PictureListItem)
        If Not pictureItem Is Nothing Then
            If Not LastSelected Is Nothing Then
                LastSelected.SetUnselected()
            End If

            LastSelected = pictureItem
            LastSelected.SetSelected()

            ' An item without a parent is attached to InnerContainer so that IndexOf gives a real
            ' position rather than -1.
            If LastSelected.Parent Is Nothing Then
                MsgBox("no parent?")
                LastSelected.Parent = PictureListControl1.InnerContainer
            End If
            LastSelectedIndex = PictureListControl1.InnerContainer.Controls.IndexOf(LastSelected)
        End If

        ' If pictureItem is Nothing, or the file cannot be read or decoded, the exception lands in
        ' the Catch and the viewer is cleared.
        Try
            Dim freader As New System.IO.StreamReader(pictureItem.Node.DownloadedFileURI)

            ' The image reads its stream for as long as it lives, so it gets a copy in memory and
            ' the file is closed before it is decoded.
            Dim ImgStream As New System.IO.MemoryStream
            freader.BaseStream.CopyTo(ImgStream)
            freader.Close()

            Dim Img As System.Drawing.Image = System.Drawing.Image.FromStream(ImgStream)

            'gooi in viewer
            PictureListControl1.FlowLayoutPanel1.ScrollControlIntoView(pictureItem)
            PictureListControl1.ScrollControlIntoView(pictureItem)

            Me.PictureViewer1.Image = Img
        Catch exp As Exception
            Me.PictureViewer1.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The split button's main part cancels the current download.
    ''' </summary>
    Private Sub ToolStripSplitButton1_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        CancelAllDownloads()
    End Sub
End Class
