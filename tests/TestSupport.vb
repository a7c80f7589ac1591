Imports System.IO
Imports System.Net
Imports System.Threading
Imports selbeVia.Application
Imports selbeVia.Config

''' <summary>
''' Each test gets a settings state and a cache folder of its own, a MainForm, and a small HTTP
''' server on 127.0.0.1 that serves the files in Files and answers 404 to any other path.
''' </summary>
Public MustInherit Class TestSupport
    Implements IDisposable

    Protected ReadOnly Files As New Dictionary(Of String, Byte())
    Protected ReadOnly BaseUrl As String
    Protected ReadOnly Cache As String = Path.Combine(Path.GetTempPath(), "selbeVia-test-" & Guid.NewGuid.ToString("N"))
    Protected ReadOnly Form As MainForm
    Private ReadOnly Listener As New HttpListener

    Protected Sub New()
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        Config.Configuration = New ConfigClass
        Config.Configuration.TempLocation = Cache
        Config.Save()

        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        BaseUrl = "http://127.0.0.1:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Listener.Prefixes.Add(BaseUrl)
        Listener.Start()
        Dim server As New Thread(AddressOf Serve)
        server.IsBackground = True
        server.Start()

        Form = New MainForm
        Form.Show()
    End Sub

    Protected ReadOnly Property Config() As Container
        Get
            Return Container.GetInstance
        End Get
    End Property

    Private Sub Serve()
        Try
            While True
                Dim context As HttpListenerContext = Listener.GetContext()
                Dim body As Byte() = Nothing
                SyncLock Files
                    Files.TryGetValue(context.Request.Url.AbsolutePath, body)
                End SyncLock
                If body Is Nothing Then
                    context.Response.StatusCode = 404
                Else
                    context.Response.OutputStream.Write(body, 0, body.Length)
                End If
                context.Response.Close()
            End While
        Catch exp As Exception
            ' The listener was stopped.
        End Try
    End Sub

    ''' <summary>
    ''' An uncompressed picture of the given size, so that it passes the 1024-byte minimum.
    ''' </summary>
    Protected Shared Function Picture(ByVal width As Integer, ByVal height As Integer) As Byte()
        Using bmp As New Bitmap(width, height), stream As New MemoryStream
            bmp.Save(stream, Imaging.ImageFormat.Bmp)
            Return stream.ToArray()
        End Using
    End Function

    Protected Shared Sub PumpUntil(ByVal condition As Func(Of Boolean))
        Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
        While Not condition() AndAlso DateTime.Now < deadline
            System.Windows.Forms.Application.DoEvents()
            Thread.Sleep(10)
        End While
        Assert.True(condition())
    End Sub

    Protected Function Carrier(ByVal index As Integer) As BrowseSessionControlCarrier
        Return CType(Form.DockPanel4.Contents(index), BrowseSessionControlCarrier)
    End Function

    ''' <summary>
    ''' Types the pattern into Target and clicks Fusk; returns the new tab's session.
    ''' </summary>
    Protected Function Fusk(ByVal pattern As String) As PSession
        Form.txtURL.Text = pattern
        Form.btnFusk.PerformClick()
        Return CType(Carrier(Form.DockPanel4.Contents.Count - 1).CarriedBrowseSession, PSession)
    End Function

    ''' <summary>
    ''' Selects the tree node at the path of texts under the root, clicks the button and waits
    ''' until the workers are done.
    ''' </summary>
    Protected Shared Sub Leech(ByVal session As PSession, ByVal button As ToolStripButton, ByVal ParamArray branch As String())
        Dim node As TreeNode = session.TreeviewFilterControl1.Nodes(0)
        For Each text As String In branch
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = text)
        Next
        session.TreeviewFilterControl1.SelectedNode = node
        button.PerformClick()
        PumpUntil(Function() session.SessionIsIdle)
    End Sub

    Protected Function CachedFiles() As String()
        If Not Directory.Exists(Cache) Then Return New String() {}
        Return Directory.GetFiles(Cache, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(Cache.Length + 1).Replace("\", "/")).OrderBy(Function(f) f).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Listener.Stop()
        If Directory.Exists(Cache) Then Directory.Delete(Cache, True)
    End Sub
End Class
