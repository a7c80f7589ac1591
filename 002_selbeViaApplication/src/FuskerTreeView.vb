Imports selbeVia.Fuskering

''' <summary>
''' Shows a fusker pattern's tree, one tree node per FuskerNode. Each node's image follows the
''' download of its FuskerNode.
''' </summary>
Public Class FuskerTreeView
    Inherits System.Windows.Forms.TreeView

    Public Sub New()
        ' The designer's ImageIndex 0, the first image, is "not yet loaded".
        ImageList = New ImageList
        ImageList.Images.Add("photodDefault", My.Resources.photodDefault)
        ImageList.Images.Add("photo", My.Resources.photo)
        ImageList.Images.Add("photoOK", My.Resources.photoOK)
        ImageList.Images.Add("photoError", My.Resources.photoError)
        ImageList.Images.Add("photofolder", My.Resources.photofolder)
    End Sub

    Public Shadows Property SelectedNode() As FuskerTreeNode
        Get
            Return CType(MyBase.SelectedNode, FuskerTreeNode)
        End Get
        Set(ByVal value As FuskerTreeNode)
            MyBase.SelectedNode = value
        End Set
    End Property

    ''' <summary>
    ''' Makes one tree node per FuskerNode, depth levels under the root.
    ''' </summary>
    Public Sub Fill(ByVal root As FuskerNode, ByVal depth As Integer)
        Nodes.Clear()
        Nodes.Add(New FuskerTreeNode(root, depth))
    End Sub

    Public Class FuskerTreeNode
        Inherits TreeNode

        Private WithEvents pBoundFuskerNode As FuskerNode

        Public Sub New(ByVal node As FuskerNode, ByVal depth As Integer)
            pBoundFuskerNode = node
            ' The root has no ReplacedValue, so it shows its InnerPath.
            Text = If(node.ReplacedValue, node.InnerPath)
            For Each child As FuskerNode In node.Children
                If child.NodeLevel < depth Then Nodes.Add(New FuskerTreeNode(child, depth))
            Next
            If Nodes.Count > 0 Then SetImage("photofolder")
        End Sub

        Public ReadOnly Property BoundFuskerNode() As FuskerNode
            Get
                Return pBoundFuskerNode
            End Get
        End Property

        Private Sub SetImage(ByVal key As String)
            ImageKey = key
            SelectedImageKey = key
        End Sub

        Private Sub NodeDownloading(ByVal node As FuskerNode) Handles pBoundFuskerNode.NodeDownloading
            SetImage("photo")
        End Sub

        Private Sub NodeDownloaded(ByVal node As FuskerNode) Handles pBoundFuskerNode.NodeDownloaded
            SetImage("photoOK")
        End Sub

        Private Sub NodeFailedDownloaded(ByVal node As FuskerNode) Handles pBoundFuskerNode.NodeFailedDownloaded
            SetImage("photoError")
        End Sub
    End Class
End Class
