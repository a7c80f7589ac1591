''' <summary>
''' Shows one image: at full size with scroll bars (Scrollable), or scaled to fit, keeping its
''' aspect ratio (RatioStretch).
''' </summary>
Public Class PictureViewer
    Inherits System.Windows.Forms.UserControl

    Private pImage As Image
    Private pImageSizeMode As SizeMode

    Public Sub New()
        ' Repaints on every resize, since the fitted image's scale and centring depend on the
        ' client size.
        Me.ResizeRedraw = True
    End Sub

    Public Property Image() As Image
        Get
            Return pImage
        End Get
        Set(ByVal value As Image)
            pImage = value
            UpdateView()
        End Set
    End Property

    Public Property ImageSizeMode() As SizeMode
        Get
            Return pImageSizeMode
        End Get
        Set(ByVal value As SizeMode)
            pImageSizeMode = value
            UpdateView()
        End Set
    End Property

    Private Sub UpdateView()
        ' Scroll bars appear only when there is an image and the mode is Scrollable.
        ' AutoScrollMinSize equal to the image size gives the bars exactly the image's range.
        Me.AutoScroll = pImage IsNot Nothing AndAlso pImageSizeMode = SizeMode.Scrollable
        If Me.AutoScroll Then Me.AutoScrollMinSize = pImage.Size
        Me.Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        If pImage Is Nothing Then Exit Sub
        If pImageSizeMode = SizeMode.Scrollable Then
            ' AutoScrollPosition is zero or negative, so drawing at it shifts the image up and
            ' left by the scrolled amount.
            e.Graphics.DrawImage(pImage, Me.AutoScrollPosition.X, Me.AutoScrollPosition.Y, pImage.Width, pImage.Height)
        Else
            ' The smaller ratio fits both sides, and small images are scaled up as well. For
            ' example, a 400x300 client and an 800x400 image give min(0.5, 0.75) = 0.5, so a
            ' 400x200 image is drawn at (0, 50).
            Dim scale As Single = Math.Min(Me.ClientSize.Width / pImage.Width, Me.ClientSize.Height / pImage.Height)
            Dim width As Single = pImage.Width * scale
            Dim height As Single = pImage.Height * scale
            e.Graphics.DrawImage(pImage, (Me.ClientSize.Width - width) / 2, (Me.ClientSize.Height - height) / 2, width, height)
        End If
    End Sub
End Class
