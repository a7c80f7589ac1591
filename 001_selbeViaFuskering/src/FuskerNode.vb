''' <summary>
''' Holds one step of the expanded range tree together with its download state. In a node at level
''' k, the markers "$0£" through "$k£" have been replaced in InnerPath. LoadChildren, called on the
''' root, recursively builds one child per value of the next range until the last range is reached,
''' so the leaves hold the finished paths. GetTargetNodes and GetTargetNodesResults walk the tree
''' depth-first to collect those leaves in order. The download methods record a node's outcome and
''' raise the matching event to any listeners.
''' </summary>
Public Class FuskerNode

    Public Event NodeDownloading(ByVal Node As FuskerNode)
    Public Event NodeDownloaded(ByVal Node As FuskerNode)
    Public Event NodeFailedDownloaded(ByVal Node As FuskerNode)
    Private pErrorWhileDownload As Boolean
    Private pDownloadedFileURI As String

    Public NodeLevel As Integer
    Public InnerPath As String
    Private pChildren As List(Of FuskerNode)
    Public ReplacedValue As String
    Private pMediaFormat As MediaFormat.EFormatType


    Public Sub SetDownloadedFile(ByVal FilePath As String)
        pDownloadedFileURI = FilePath
        ' The earlier error flag is cleared before NodeDownloaded fires, so handlers see the node
        ' in its success state.
        ErrorWhileDownload = False
        RaiseEvent NodeDownloaded(Me)
    End Sub

    Public Sub SetDownloading()
        RaiseEvent NodeDownloading(Me)
    End Sub

    Public Sub ErrorDownload()
        ' The flag is set before the event is raised, so handlers of NodeFailedDownloaded read
        ' ErrorWhileDownload as True.
        ErrorWhileDownload = True
        RaiseEvent NodeFailedDownloaded(Me)
    End Sub

    Public Property ErrorWhileDownload() As Boolean
        Get
            Return pErrorWhileDownload
        End Get
        Set(ByVal value As Boolean)
            pErrorWhileDownload = value
        End Set
    End Property

    Public ReadOnly Property DownloadedFileURI() As String
        Get
            Return pDownloadedFileURI
        End Get
    End Property

    Sub New(ByVal Level As Integer, ByVal mediaFormat As MediaFormat.EFormatType)
        ' Children starts as an empty list, so GetTargetNodes treats a node as a leaf until
        ' LoadChildren adds to it.
        Me.Children = New List(Of FuskerNode)
        Me.NodeLevel = Level
        Me.MediaFormat = mediaFormat
        Me.ErrorWhileDownload = False


    End Sub

    Public Property MediaFormat() As MediaFormat.EFormatType
        Get
            Return pMediaFormat
        End Get
        Set(ByVal value As MediaFormat.EFormatType)
            pMediaFormat = value
        End Set
    End Property

    Public Property Children() As List(Of FuskerNode)
        Get
            Return pChildren
        End Get
        Set(ByVal value As List(Of FuskerNode))
            pChildren = value
        End Set
    End Property

    Public Sub LoadChildren(ByVal FuskerPathSetCollection As List(Of Fusker.PathPart), ByVal mediaFormat As MediaFormat.EFormatType)
        ' Stops at the last range: with three parts, the leaves are at level 2. A root at level -1
        ' with an empty part list also stops here.
        If (FuskerPathSetCollection.Count - 1 = Me.NodeLevel) Then
            Exit Sub
        End If
        Dim BeginNumber As Integer = FuskerPathSetCollection(Me.NodeLevel + 1).BeginNumber
        Dim EndNumber As Integer = FuskerPathSetCollection(Me.NodeLevel + 1).EndNumber

        ' The bounds are inclusive. A reversed range such as [9-1] runs zero times and leaves this
        ' node without children.
        For i As Integer = BeginNumber To EndNumber
            ' Init child Node
            Dim childNode As New FuskerNode(Me.NodeLevel + 1, mediaFormat)
            Dim replacedMarkup As String = "$" & (NodeLevel + 1) & "£"
            Dim replacedInner As String = FuskerPathSetCollection(Me.NodeLevel + 1).GetValue(i)
            childNode.ReplacedValue = replacedInner
            ' Only this level's marker is replaced, because the parent's path already has the
            ' earlier markers filled in. For "x/$0£/$1£.jpg" with [00-99] and [1-8], a level-0
            ' child holds "x/05/$1£.jpg" and its level-1 child holds "x/05/3.jpg".
            childNode.InnerPath = Me.InnerPath.Replace(replacedMarkup, replacedInner)

            ' Add it children List
            Children.Add(childNode)

            ' Continue loading deeper for the other levels
            childNode.LoadChildren(FuskerPathSetCollection, mediaFormat)
        Next
    End Sub

    ''' <summary>
    ''' Gets the deepest Nodes in Node tree
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetTargetNodes(ByRef TargetList As List(Of FuskerNode))
        ' The walk is depth-first in child order, so the list comes out like nested loops with the
        ' leftmost range outermost: 00/1 through 00/8, then 01/1 and so on.
        If Children.Count = 0 Then
            ' No Children. Add this to Targets
            TargetList.Add(Me)
        Else
            For Each child As FuskerNode In Children
                ' Continue deeper
                child.GetTargetNodes(TargetList)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns the Deepest Nodesvalue in Node tree
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub GetTargetNodesResults(ByRef TargetList As List(Of String))
        ' Same walk as GetTargetNodes, but it collects each leaf's InnerPath instead of the node
        ' itself.
        If Children.Count = 0 Then
            ' No Children. Add this to Targets
            TargetList.Add(Me.InnerPath)
        Else
            For Each child As FuskerNode In Children
                ' Continue deeper
                child.GetTargetNodesResults(TargetList)
            Next
        End If
    End Sub


End Class
