Imports System.IO
Imports selbeVia.Application
Imports selbeVia.Config
Imports selbeVia.Fuskering

Public Class LeechTests
    Inherits TestSupport

    <Fact>
    Public Sub SessionShowsThePatternsTree()
        ' The root shows the pattern with each bracket replaced by a numbered $n£ placeholder.
        Dim tree As FuskerTreeView = Fusk("http://h/[1-3]/[08-10].jpg").TreeviewFilterControl1
        Dim root As TreeNode = tree.Nodes(0)
        Assert.Equal("http://h/$0£/$1£.jpg", root.Text)
        Assert.Equal(New String() {"1", "2", "3"}, root.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        For Each branch As TreeNode In root.Nodes
            Assert.Equal(New String() {"08", "09", "10"}, branch.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray())
        Next
    End Sub

    <Fact>
    Public Sub ToogleFuskerTreeHidesTheTreesPaneAndShowsItAgain()
        Dim session As PSession = Fusk("http://h/[1-3].jpg")
        Assert.True(session.TreeViewContainer.Visible)
        session.btnToogleFuskerTree.PerformClick()
        Assert.False(session.TreeViewContainer.Visible)
        session.btnToogleFuskerTree.PerformClick()
        Assert.True(session.TreeViewContainer.Visible)
    End Sub

    <Fact>
    Public Sub LeechDownloadsOnlyTheSelectedBranchAndMarksFailedLeaves()
        ' Under branch 2 only 08 is a picture, 09 is not served, and 10 gets the bytes set next.
        For Each name As String In New String() {"1/08", "1/09", "2/08", "3/08"}
            Files("/p/" & name & ".jpg") = Picture(40, 30)
        Next
        ' New Byte(99) is 100 zero bytes, which is not an image and is under the default 1024
        ' minimum.
        Files("/p/2/10.jpg") = New Byte(99) {}
        Dim session As PSession = Fusk(BaseUrl & "p/[1-3]/[08-10].jpg")
        Leech(session, session.btnDownload, "2")

        ' Only branch 2's one good file is cached, in the default OneLevelSub layout "p_2".
        Assert.Equal(New String() {"127.0.0.1/p_2/08.jpg"}, CachedFiles())
        Dim leaves As FuskerTreeView.FuskerTreeNode() = session.TreeviewFilterControl1.Nodes(0).Nodes(1).Nodes.Cast(Of FuskerTreeView.FuskerTreeNode).ToArray()
        Assert.Equal(New String() {"photoOK", "photoError", "photoError"}, leaves.Select(Function(n) n.ImageKey).ToArray())
        Assert.Equal(New Boolean() {False, True, True}, leaves.Select(Function(n) n.BoundFuskerNode.ErrorWhileDownload).ToArray())
        ' The view's ImageIndex stays 0, the "photodDefault" image that nodes without their own
        ' key show.
        Assert.Equal("photodDefault", session.TreeviewFilterControl1.ImageList.Images.Keys(session.TreeviewFilterControl1.ImageIndex))
    End Sub

    <Fact>
    Public Sub LeechKeepsACachedFileAndLeechNoCacheReplacesIt()
        Files("/p/08.jpg") = Picture(40, 30)
        Dim session As PSession = Fusk(BaseUrl & "p/[08-08].jpg")
        Leech(session, session.btnDownload)
        Dim cached As String = Path.Combine(Cache, "127.0.0.1", "p", "08.jpg")
        Assert.Equal(Files("/p/08.jpg"), File.ReadAllBytes(cached))

        Files("/p/08.jpg") = Picture(50, 30)
        Leech(session, session.btnDownload)
        ' The server now serves a 50x30 picture, but a plain Leech keeps the cached 40x30 bytes;
        ' the no-cache Leech then replaces them.
        Assert.Equal(Picture(40, 30), File.ReadAllBytes(cached))
        Leech(session, session.btnDownloadNoCache)
        Assert.Equal(Files("/p/08.jpg"), File.ReadAllBytes(cached))
    End Sub

    <Fact>
    Public Sub AWorkerReportsOnceForEachRunAndAFailedRunAsNoResult()
        Dim queue As New Queue(Of FuskerNode)
        ' An empty queue, an empty cache path and a minimum of 0.
        Dim worker As New Downloader.DownloadWorker(New Downloader.DownloadWorker.DownloadArguments(queue, "", False, ConfigClass.EDownloadSaveMode.OneLevelSub, 0))
        Dim results As New List(Of Downloader.DownloadWorker.DoneDownloadArguments)
        AddHandler worker.DoneWorking, Sub(result) results.Add(result)
        worker.BeginWork()
        ' A run over an empty queue still reports once.
        PumpUntil(Function() results.Count = 1)

        ' With an item and no cache folder, the second run's work function throws.
        queue.Enqueue(Fusker.FuskerPath("http://h/08.jpg").RootNode)
        worker.IsDone = False
        worker.BeginWork()
        PumpUntil(Function() results.Count >= 2)
        Assert.Equal(2, results.Count)
        ' The failed run is reported as Nothing, and the worker still ends with IsDone set.
        Assert.Null(results(1))
        Assert.True(worker.IsDone)
    End Sub

    ''' <summary>
    ''' Each layout is saved before the fusk, and a file under p/2 lands at the path named for that
    ''' layout.
    ''' </summary>
    <Theory>
    <InlineData(ConfigClass.EDownloadSaveMode.DomainOnly, "127.0.0.1/08.jpg")>
    <InlineData(ConfigClass.EDownloadSaveMode.OneLevelSub, "127.0.0.1/p_2/08.jpg")>
    <InlineData(ConfigClass.EDownloadSaveMode.NestedSub, "127.0.0.1/p/2/08.jpg")>
    Public Sub EachCacheLayoutPutsTheFileWhereItsNameSays(ByVal layout As ConfigClass.EDownloadSaveMode, ByVal expected As String)
        Config.Configuration.DownloadsSaveMethod = layout
        Config.Save()
        Files("/p/2/08.jpg") = Picture(40, 30)
        Dim session As PSession = Fusk(BaseUrl & "p/2/[08-08].jpg")
        Leech(session, session.btnDownload)
        Assert.Equal(New String() {expected}, CachedFiles())
    End Sub
End Class
