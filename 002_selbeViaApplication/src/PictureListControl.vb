Imports selbeVia.Fuskering

''' <summary>
''' A scrolling list of PictureListItems, in the order they are added.
''' </summary>
Public Class PictureListControl

    Private pItems As New List(Of PictureListItem)
    Private pSelectedResultNode As FuskerNode

    Public ReadOnly Property Items() As List(Of PictureListItem)
        Get
            Return pItems
        End Get
    End Property

    ''' <summary>
    ''' The control whose Controls hold the items, in the order of Items.
    ''' </summary>
    Public ReadOnly Property InnerContainer() As Control
        Get
            Return FlowLayoutPanel1
        End Get
    End Property

    Public Property SelectedResultNode() As FuskerNode
        Get
            Return pSelectedResultNode
        End Get
        Set(ByVal value As FuskerNode)
            pSelectedResultNode = value
        End Set
    End Property

    Public Sub AddItem(ByVal item As PictureListItem)
        pItems.Add(item)
        FlowLayoutPanel1.Controls.Add(item)
    End Sub

    Public Sub clearItems()
        pItems.Clear()
        FlowLayoutPanel1.Controls.Clear()
    End Sub
End Class
