Imports selbeVia.Fuskering

''' <summary>
''' A tile of the picture list: a thumbnail of the node's downloaded file, else a placeholder, and
''' the leaf's name. A click raises ItemSelected.
''' </summary>
Public Class PictureListItem
    Inherits Picture

    Public Event ItemSelected(ByVal item As PictureListItem)

    Private pNode As FuskerNode
    Private WithEvents Thumbnail As New PictureBox
    Private WithEvents NameLabel As New Label

    Public Sub New(ByVal node As FuskerNode)
        pNode = node

        Thumbnail.Dock = DockStyle.Fill
        Thumbnail.SizeMode = PictureBoxSizeMode.CenterImage
        Thumbnail.Image = My.Resources.photo
        ' The file is read through a stream and copied, so the cache is not held open. A file
        ' that is no image keeps the placeholder, as PSession's preview does.
        Try
            Using stream As New System.IO.FileStream(node.DownloadedFileURI, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Using img As Image = Image.FromStream(stream)
                    Dim scale As Double = Math.Min(Me.Width / img.Width, (Me.Height - 20) / img.Height)
                    Thumbnail.Image = New Bitmap(img, CInt(img.Width * scale), CInt(img.Height * scale))
                End Using
            End Using
        Catch exp As Exception
        End Try

        NameLabel.Dock = DockStyle.Bottom
        NameLabel.Height = 20
        NameLabel.TextAlign = ContentAlignment.MiddleCenter
        NameLabel.Text = node.ReplacedValue

        Me.Controls.Add(Thumbnail)
        Me.Controls.Add(NameLabel)
        SetUnselected()
    End Sub

    Public ReadOnly Property Node() As FuskerNode
        Get
            Return pNode
        End Get
    End Property

    Public Sub SetSelected()
        Me.BackColor = SystemColors.Highlight
        NameLabel.ForeColor = SystemColors.HighlightText
    End Sub

    Public Sub SetUnselected()
        Me.BackColor = SystemColors.Window
        NameLabel.ForeColor = SystemColors.WindowText
    End Sub

    Private Sub Item_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click, Thumbnail.Click, NameLabel.Click
        RaiseEvent ItemSelected(Me)
    End Sub
End Class
