' Downloads a list of FuskerNode URLs into a local cache folder with several parallel workers that
' drain one shared queue. The constructor copies the nodes into a single Queue and hands that same
' instance to every DownloadWorker, which locks it while taking the next node. BeginDownload
' subscribes to each worker and starts it. Each finished worker calls DoneLoadingImages, which
' raises DownloaderIsDone or DownloaderWasAborted only once every worker reports IsDone.
' AbortDownload only sets a flag that workers poll between steps, so the abort event follows after
' in-flight downloads return; progress reports set each node's downloading, downloaded or failed
' state.
Imports System.Net

Imports selbeVia.Fuskering
Imports System.IO

Class Downloader

    Private QueuedNodes As Queue(Of FuskerNode)
    Private DownloadWorkers As New List(Of DownloadWorker)
    ''' <summary>
    ''' Set once in the constructor to the number of nodes queued, counting duplicates and Nothing
    ''' entries.
    ''' </summary>
    Private pItemsToDownload As Integer
    Private pItemsDownloaded As Integer
    Private pDownloaderStatus As EDownloaderStatus
    Private pDoAbort As Boolean

    Event DownloaderIsDone()
    Event DownloaderWasAborted()

    Enum EDownloaderStatus
        Idle
        Active
    End Enum

    Public ReadOnly Property ItemsToDownload As Integer
        Get
            Return pItemsToDownload
        End Get
    End Property

    Public ReadOnly Property ItemsDownloaded As Integer
        Get
            Return pItemsDownloaded
        End Get
    End Property

    ''' <summary>
    ''' Every worker built here receives the one queue. With maxDownloadWorkers below 1 the loop
    ''' adds no worker, so BeginDownload starts nothing and no done event follows.
    ''' </summary>
    Sub New(ByVal targetResultNodes As List(Of FuskerNode), _
            ByVal maxDownloadWorkers As Integer, _
            ByVal downloadCachePath As String, _
            ByVal overrideCache As Boolean, _
            ByVal savemethod As selbeVia.Config.ConfigClass.EDownloadSaveMode, _
            ByVal minimumSize As Integer)
        Dim downloadQueue As New Queue(Of FuskerNode)
        For Each result As selbeVia.Fuskering.FuskerNode In targetResultNodes
            downloadQueue.Enqueue(result)
        Next
        pItemsToDownload = downloadQueue.Count
        For I = 1 To maxDownloadWorkers
            ' Each worker gets its own DownloadArguments object but the same downloadQueue
            ' reference, which is how the nodes are split between workers.
            Dim DownloadArguments As New DownloadWorker.DownloadArguments(downloadQueue, downloadCachePath, overrideCache, savemethod, minimumSize)
            Dim NewWorker As New DownloadWorker(DownloadArguments)
            DownloadWorkers.Add(NewWorker)
        Next
    End Sub

    Public Property DownloaderStatus As EDownloaderStatus
        Get
            Return pDownloaderStatus
        End Get
        Set(ByVal value As EDownloaderStatus)
            pDownloaderStatus = value
        End Set
    End Property

    Private Property DoAbort As Boolean
        Get
            Return pDoAbort
        End Get
        Set(ByVal value As Boolean)
            pDoAbort = value
        End Set
    End Property

    ''' <summary>
    ''' Workers check StopDownloading before taking a node, after taking it and after each download,
    ''' so a download already running finishes first. The aborted finish then reaches
    ''' DoneLoadingImages like any other.
    ''' </summary>
    Public Sub AbortDownload()
        For Each DownloadWorker In Me.DownloadWorkers
            DownloadWorker.StopDownloading = True
        Next
    End Sub

    ''' <summary>
    ''' Handlers attached here are removed in DoneLoadingImages once every worker has finished.
    ''' </summary>
    Public Sub BeginDownload()
        Me.DownloaderStatus = EDownloaderStatus.Active
        For Each DownloadWorker As DownloadWorker In DownloadWorkers
            ' This handler is added after the worker's own IsDone handler from its constructor, so
            ' IsDone is already True for the reporting worker when DoneLoadingImages runs.
            AddHandler DownloadWorker.DoneWorking, AddressOf DoneLoadingImages
            AddHandler DownloadWorker.ProgressChanged, AddressOf ProgressChanged
            DownloadWorker.BeginWork()
        Next

    End Sub
    Private Sub ProgressChanged(ByVal Progress As DownloadWorker.ProgressArgument)

    End Sub
    ''' <summary>
    ''' Runs once per finished worker, with Result Nothing when the work function threw. With three
    ''' workers, the first two calls find at least one IsDone still False and do nothing; the third
    ''' raises an event.
    ''' </summary>
    Private Sub DoneLoadingImages(ByVal Result As DownloadWorker.DoneDownloadArguments)
        If Result Is Nothing Then
            MsgBox("no result")
        End If
        ' Only an aborted report from the last worker to finish selects DownloaderWasAborted. If
        ' the last worker ended normally, the code below raises DownloaderIsDone even when other
        ' workers were aborted.
        If Result IsNot Nothing AndAlso Result.WasAborted Then
            Dim allDone As Boolean = True
            For Each DownloadWorker As DownloadWorker In Me.DownloadWorkers
                If Not DownloadWorker.IsDone Then allDone = False
            Next
            If allDone Then
                For Each DownloadWorker As DownloadWorker In Me.DownloadWorkers
                    RemoveHandler DownloadWorker.DoneWorking, AddressOf DoneLoadingImages
                    RemoveHandler DownloadWorker.ProgressChanged, AddressOf ProgressChanged
                Next
                Me.DownloaderStatus = EDownloaderStatus.Idle
                RaiseEvent DownloaderWasAborted()
                Exit Sub
            End If
        End If


        ' Reached for normal finishes, for Nothing results, and for aborted reports while other
        ' workers are still running.
        Dim AllDone2 As Boolean = True
        For Each DownloadWorker As DownloadWorker In Me.DownloadWorkers
            If Not DownloadWorker.IsDone Then AllDone2 = False
        Next
        If AllDone2 Then
            ' Detaching before raising the event means later reports from these workers no longer
            ' reach this Downloader.
            For Each DownloadWorker As DownloadWorker In Me.DownloadWorkers
                RemoveHandler DownloadWorker.DoneWorking, AddressOf DoneLoadingImages
                RemoveHandler DownloadWorker.ProgressChanged, AddressOf ProgressChanged

            Next
            Me.DownloaderStatus = EDownloaderStatus.Idle
            RaiseEvent DownloaderIsDone()
        End If

    End Sub


    ''' <summary>
    ''' Runs BeginDownloadLoop on a background thread through the base class. It takes nodes from
    ''' the shared queue until the queue is empty, a Nothing node is met, or StopDownloading is set.
    ''' </summary>
    Public Class DownloadWorker
        Inherits GenericAsyncWorker(Of DownloadWorker.DownloadArguments, DownloadWorker.DoneDownloadArguments, DownloadWorker.ProgressArgument)

        Public Class DownloadArguments
            ''' <summary>
            ''' One queue shared by all workers; the worker loop wraps every access in Monitor on
            ''' the queue object itself.
            ''' </summary>
            Friend DownloadQueue As Queue(Of FuskerNode)
            Friend DownloadCachePath As String
            Friend OverrideCache As Boolean
            Friend SaveMethod As selbeVia.Config.ConfigClass.EDownloadSaveMode
            Friend MinimumSize As Integer

            Public Sub New(ByRef downloadQueue As Queue(Of FuskerNode), ByVal downloadCachePath As String, ByVal overrideCache As Boolean, ByVal saveMethod As selbeVia.Config.ConfigClass.EDownloadSaveMode, ByVal minimumSize As Integer)
                Me.DownloadQueue = downloadQueue
                Me.DownloadCachePath = downloadCachePath
                Me.OverrideCache = overrideCache
                Me.SaveMethod = saveMethod
                Me.MinimumSize = minimumSize
            End Sub
        End Class
        Public Class DoneDownloadArguments
            ''' <summary>
            ''' False for a normal finish (empty queue or Nothing node), True when StopDownloading
            ''' ended the loop.
            ''' </summary>
            Friend WasAborted As Boolean
        End Class
        Public Class ProgressArgument

            Public DownloadedNode As selbeVia.Fuskering.FuskerNode
            Public DownloadedFile As String
            Public Status As EWorkerStatus


            Sub New(ByVal downloadedNode As selbeVia.Fuskering.FuskerNode, ByVal filePath As String, ByVal status As EWorkerStatus)
                Me.DownloadedNode = downloadedNode
                Me.DownloadedFile = filePath
                Me.Status = status
            End Sub

            Enum EWorkerStatus
                Downloading
                Downloaded
                Failed
            End Enum

        End Class
        Private pIsDone As Boolean
        Public Sub New(ByVal args As DownloadArguments)
            MyBase.New(args)

            ' Registered in the constructor, ahead of any outside handler, so node state is
            ' updated before the Downloader sees the same report.
            AddHandler Me.ProgressChanged, AddressOf MyProgressChanged

            Me.DoWorkFunction = AddressOf BeginDownloadLoop

            ' A run that threw never set IsDone, so reporting done sets it too.
            AddHandler Me.DoneWorking, Sub() IsDone = True
            IsDone = False
        End Sub

        Public Property IsDone As Boolean
            Get
                Return pIsDone
            End Get
            Set(ByVal value As Boolean)
                pIsDone = value
            End Set
        End Property

        Private pStopDownloading As Boolean
        Public Property StopDownloading As Boolean
            Get
                Return pStopDownloading
            End Get
            Set(ByVal value As Boolean)
                pStopDownloading = value
            End Set
        End Property

        ''' <summary>
        ''' Each pass checks the stop flag, dequeues one node under a lock, reports it as
        ''' downloading, fetches it and reports success or failure. Every exit sets IsDone before
        ''' returning.
        ''' </summary>
        Private Function BeginDownloadLoop(ByVal arg As DownloadArguments) As DoneDownloadArguments

            While True
                If arg Is Nothing Then
                    MsgBox("no args!?")
                End If
                If Me.StopDownloading Then
                    Dim args As New DoneDownloadArguments
                    args.WasAborted = True
                    IsDone = True
                    Return args
                End If
                Dim TargetNode As FuskerNode
                Dim DownloadedPath As String
                ' Count and Dequeue must run under one lock; otherwise two workers could both see
                ' one item left, and the second Dequeue would throw on an empty queue.
                System.Threading.Monitor.Enter(arg.DownloadQueue)
                If arg.DownloadQueue.Count = 0 Then
                    System.Threading.Monitor.Exit(arg.DownloadQueue)
                    IsDone = True
                    Return New DoneDownloadArguments
                Else
                    TargetNode = arg.DownloadQueue.Dequeue()
                    System.Threading.Monitor.Exit(arg.DownloadQueue)
                End If
                ' Checked again after dequeuing; when stopping here, the node just taken is
                ' dropped from the queue without a report.
                If Me.StopDownloading Then
                    Dim args As New DoneDownloadArguments
                    args.WasAborted = True
                    IsDone = True
                    Return args
                End If
                ' Reported before the fetch starts, so the node shows as downloading while the
                ' request runs.
                Me.ReportProgress(New ProgressArgument(TargetNode, Nothing, ProgressArgument.EWorkerStatus.Downloading), 0)

                ' A Nothing entry ends only this worker, as a normal finish; the remaining nodes
                ' stay in the queue for the other workers.
                If TargetNode Is Nothing Then
                    Dim Args As New DoneDownloadArguments
                    Args.WasAborted = False
                    IsDone = True
                    Return Args
                End If

                DownloadedPath = DownloadFileToCache(TargetNode.InnerPath, arg.DownloadCachePath, arg.OverrideCache, arg.SaveMethod, arg.MinimumSize)
                ' DownloadFileToCache returns Nothing when it sees the stop flag, and this check
                ' turns that into an aborted result.
                If Me.StopDownloading Then
                    Dim args As New DoneDownloadArguments
                    args.WasAborted = True
                    IsDone = True
                    Return args
                End If

                ' An empty path covers every failure: a bad URL, a target outside the cache,
                ' network or file errors, and files under the minimum size.
                If DownloadedPath = "" Then
                    Me.ReportProgress(New ProgressArgument(TargetNode, DownloadedPath, ProgressArgument.EWorkerStatus.Failed), 0)
                Else
                    Me.ReportProgress(New ProgressArgument(TargetNode, DownloadedPath, ProgressArgument.EWorkerStatus.Downloaded), 0)
                End If

            End While

        End Function

        ''' <summary>
        ''' Runs on the thread that started the worker, because BackgroundWorker marshals progress
        ''' reports to that thread's synchronization context.
        ''' </summary>
        Private Sub MyProgressChanged(ByVal Result As DownloadWorker.ProgressArgument)
            If Result.Status = ProgressArgument.EWorkerStatus.Downloaded Then
                Result.DownloadedNode.SetDownloadedFile(Result.DownloadedFile)
            ElseIf Result.Status = ProgressArgument.EWorkerStatus.Downloading Then
                Result.DownloadedNode.SetDownloading()
            Else
                Result.DownloadedNode.ErrorDownload()
            End If
        End Sub
        ''' <summary>
        ''' Returns the local file path on success, an empty string on failure, or Nothing when
        ''' stopped before the request.
        ''' </summary>
        Private Function DownloadFileToCache(ByVal Path As String, ByVal Cachepath As String, ByVal OverrideCache As Boolean, ByVal saveMethod As Config.ConfigClass.EDownloadSaveMode, ByVal minimumFileSize As Integer) As String

            Dim MySavedFolder As String

            Dim MyWebClient As New WebClient

            Dim TargetUri As Uri = New Uri(Path)

            MySavedFolder = ""
            Dim MySavedFilepath As String = ""

            ' Adds a trailing backslash so host folders land inside the cache folder instead of
            ' being joined onto its name.
            If Cachepath.Chars(Cachepath.Length - 1) <> "\" Then Cachepath += "\"

            Try
                Select Case saveMethod
                    Case selbeVia.Config.ConfigClass.EDownloadSaveMode.Custom
                        Throw New NotImplementedException()
                    Case selbeVia.Config.ConfigClass.EDownloadSaveMode.EntirePath
                        Dim filename As String
                        Dim localPathIdent As String = ""
                        filename = TargetUri.Segments(TargetUri.Segments.Length - 1)
                        If TargetUri.Segments.Length > 2 Then
                            For I = 0 To TargetUri.Segments.Length - 2
                                Dim Segment As String = TargetUri.Segments(I)
                                If I > 1 Then localPathIdent += "_"
                                localPathIdent += Segment.Replace("/", "")
                            Next
                            MySavedFilepath = Cachepath + TargetUri.Host + "\" + localPathIdent + "\" + filename
                        Else
                            MySavedFilepath = Cachepath & TargetUri.Host & "\" & filename
                        End If
                    Case selbeVia.Config.ConfigClass.EDownloadSaveMode.DomainOnly
                        ' Drops every folder of the URL, so files with the same name from
                        ' different paths on one host share one cache file.
                        MySavedFilepath = Cachepath & TargetUri.Host & "\" & TargetUri.Segments(TargetUri.Segments.Length - 1)
                    Case Else
                        MySavedFilepath = Cachepath & TargetUri.Host & Replace(TargetUri.LocalPath, "/", "\")
                End Select


                ' GetFullPath resolves ".." segments, so a URL whose path climbs above the cache
                ' folder fails here with an empty result and nothing is written.
                Dim fullCachePath As String = System.IO.Path.GetFullPath(Cachepath)
                Dim fullSavedPath As String = System.IO.Path.GetFullPath(MySavedFilepath)
                If Not fullSavedPath.StartsWith(fullCachePath, StringComparison.OrdinalIgnoreCase) Then
                    Trace.WriteLine("Download fail: target outside cache folder - " & Path)
                    Return ""
                End If

                ' cache\h\a_b\c.jpg gives cache\h\a_b, which is created before the download.
                Dim lastIndx As Integer = MySavedFilepath.LastIndexOf("\")
                MySavedFolder = MySavedFilepath.Remove(lastIndx, MySavedFilepath.Length - lastIndx)
                If MySavedFilepath.Length = 0 Then
                    Throw New System.Exception
                End If
            Catch ex As Exception
                ' Parse errors are only traced. The download step below still runs with whatever
                ' paths were built, and its own catch turns any resulting error into an empty
                ' result.
                Trace.WriteLine(ex.Message, " - error parsing " & Path & " with " & saveMethod.ToString)
            End Try
            If StopDownloading Then Return Nothing
            Try
                ' An existing cached file is returned without any request unless OverrideCache is
                ' set.
                If OverrideCache Or Not (System.IO.File.Exists(MySavedFilepath)) Then
                    ' The Referer header is set to the file's own URL.
                    MyWebClient.Headers.Add(HttpRequestHeader.Referer, TargetUri.ToString)

                    System.IO.Directory.CreateDirectory(MySavedFolder)
                    Dim Bytes = MyWebClient.DownloadData(TargetUri)
                    Dim size As Integer = Bytes.Length
                    ' The whole file is held in memory before this check. A file that is too small
                    ' is never written, and with minimumFileSize 0 every download passes.
                    If size < minimumFileSize Then
                        Return ""
                    End If
                    ' Writing to a .tmp name and then moving it means the final path only ever
                    ' holds a complete file.
                    Dim TempName As String = MySavedFilepath & ".tmp"

                    File.WriteAllBytes(TempName, Bytes)

                    If File.Exists(MySavedFilepath) Then File.Delete(MySavedFilepath)

                    File.Move(TempName, MySavedFilepath)
                    Return MySavedFilepath
                Else
                    Return MySavedFilepath
                End If
            Catch ex As Exception
                Trace.WriteLine("Download fail: " & ex.Message & " - " & TargetUri.ToString)
                Return ""
            End Try

        End Function

    End Class

End Class
