<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PSession
    Inherits selbeVia.Application.BrowseSessionControl

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TreeViewContainer = New System.Windows.Forms.Panel()
        Me.TreeViewToolStripContainer = New System.Windows.Forms.ToolStripContainer()
        Me.TreeViewToolstrip = New System.Windows.Forms.ToolStrip()
        Me.btnDownload = New System.Windows.Forms.ToolStripButton()
        Me.btnViewtreenodes = New System.Windows.Forms.ToolStripButton()
        Me.btnDownloadNoCache = New System.Windows.Forms.ToolStripButton()
        Me.DownloaderToolStrip = New System.Windows.Forms.ToolStrip()
        Me.lblDownloader = New System.Windows.Forms.ToolStripLabel()
        Me.DownloaderStatus = New System.Windows.Forms.ToolStripProgressBar()
        Me.btnStopDownloader = New System.Windows.Forms.ToolStripButton()
        Me.TreeviewFilterControl1 = New selbeVia.Application.FuskerTreeView()
        Me.RightPanePanel = New System.Windows.Forms.Panel()
        Me.RightPaneToolStripContainer = New System.Windows.Forms.ToolStripContainer()
        Me.PictureListControl1 = New selbeVia.Application.PictureListControl()
        Me.TreeViewSplitter = New System.Windows.Forms.Splitter()
        Me.ThumbnailToolstrip = New System.Windows.Forms.ToolStrip()
        Me.btnToogleFuskerTree = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.PreviewPaneSplitter = New System.Windows.Forms.Splitter()
        Me.PictureViewer1 = New selbeVia.Application.PictureViewer()
        Me.TreeViewContainer.SuspendLayout()
        Me.TreeViewToolStripContainer.BottomToolStripPanel.SuspendLayout()
        Me.TreeViewToolStripContainer.ContentPanel.SuspendLayout()
        Me.TreeViewToolStripContainer.SuspendLayout()
        Me.TreeViewToolstrip.SuspendLayout()
        Me.DownloaderToolStrip.SuspendLayout()
        Me.RightPanePanel.SuspendLayout()
        Me.RightPaneToolStripContainer.ContentPanel.SuspendLayout()
        Me.RightPaneToolStripContainer.TopToolStripPanel.SuspendLayout()
        Me.RightPaneToolStripContainer.SuspendLayout()
        Me.ThumbnailToolstrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeViewContainer
        '
        Me.TreeViewContainer.Controls.Add(Me.TreeViewToolStripContainer)
        Me.TreeViewContainer.Dock = System.Windows.Forms.DockStyle.Top
        Me.TreeViewContainer.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewContainer.Name = "TreeViewContainer"
        Me.TreeViewContainer.Size = New System.Drawing.Size(264, 225)
        Me.TreeViewContainer.TabIndex = 3
        '
        'TreeViewToolStripContainer
        '
        '
        'TreeViewToolStripContainer.BottomToolStripPanel
        '
        Me.TreeViewToolStripContainer.BottomToolStripPanel.Controls.Add(Me.TreeViewToolstrip)
        Me.TreeViewToolStripContainer.BottomToolStripPanel.Controls.Add(Me.DownloaderToolStrip)
        '
        'TreeViewToolStripContainer.ContentPanel
        '
        Me.TreeViewToolStripContainer.ContentPanel.Controls.Add(Me.TreeviewFilterControl1)
        Me.TreeViewToolStripContainer.ContentPanel.Size = New System.Drawing.Size(264, 175)
        Me.TreeViewToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewToolStripContainer.Name = "TreeViewToolStripContainer"
        Me.TreeViewToolStripContainer.Size = New System.Drawing.Size(264, 225)
        Me.TreeViewToolStripContainer.TabIndex = 0
        Me.TreeViewToolStripContainer.Text = "ToolStripContainer1"
        '
        'TreeViewToolstrip
        '
        Me.TreeViewToolstrip.Dock = System.Windows.Forms.DockStyle.None
        Me.TreeViewToolstrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.TreeViewToolstrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TreeViewToolstrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDownload, Me.btnViewtreenodes, Me.btnDownloadNoCache})
        Me.TreeViewToolstrip.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewToolstrip.Name = "TreeViewToolstrip"
        Me.TreeViewToolstrip.Padding = New System.Windows.Forms.Padding(0)
        Me.TreeViewToolstrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TreeViewToolstrip.Size = New System.Drawing.Size(264, 25)
        Me.TreeViewToolstrip.Stretch = True
        Me.TreeViewToolstrip.TabIndex = 0
        '
        'btnDownload
        '
        Me.btnDownload.Image = Global.selbeVia.Application.My.Resources.Resources.feeddownload
        Me.btnDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(58, 22)
        Me.btnDownload.Text = "Leech"
        '
        'btnViewtreenodes
        '
        Me.btnViewtreenodes.Image = Global.selbeVia.Application.My.Resources.Resources.feeddownload
        Me.btnViewtreenodes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnViewtreenodes.Name = "btnViewtreenodes"
        Me.btnViewtreenodes.Size = New System.Drawing.Size(54, 22)
        Me.btnViewtreenodes.Text = "View"
        '
        'btnDownloadNoCache
        '
        Me.btnDownloadNoCache.Image = Global.selbeVia.Application.My.Resources.Resources.feeddownload
        Me.btnDownloadNoCache.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDownloadNoCache.Name = "btnDownloadNoCache"
        Me.btnDownloadNoCache.Size = New System.Drawing.Size(117, 22)
        Me.btnDownloadNoCache.Text = "Leech (no cache)"
        '
        'DownloaderToolStrip
        '
        Me.DownloaderToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.DownloaderToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.DownloaderToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblDownloader, Me.DownloaderStatus, Me.btnStopDownloader})
        Me.DownloaderToolStrip.Location = New System.Drawing.Point(0, 25)
        Me.DownloaderToolStrip.Name = "DownloaderToolStrip"
        Me.DownloaderToolStrip.Size = New System.Drawing.Size(264, 25)
        Me.DownloaderToolStrip.Stretch = True
        Me.DownloaderToolStrip.TabIndex = 1
        Me.DownloaderToolStrip.Visible = False
        '
        'lblDownloader
        '
        Me.lblDownloader.Name = "lblDownloader"
        Me.lblDownloader.Size = New System.Drawing.Size(74, 22)
        Me.lblDownloader.Text = "Downloader"
        '
        'DownloaderStatus
        '
        Me.DownloaderStatus.Name = "DownloaderStatus"
        Me.DownloaderStatus.Size = New System.Drawing.Size(100, 22)
        Me.DownloaderStatus.Value = 50
        '
        'btnStopDownloader
        '
        Me.btnStopDownloader.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnStopDownloader.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnStopDownloader.Image = Global.selbeVia.Application.My.Resources.Resources.stops
        Me.btnStopDownloader.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnStopDownloader.Name = "btnStopDownloader"
        Me.btnStopDownloader.Size = New System.Drawing.Size(23, 22)
        Me.btnStopDownloader.Text = "ToolStripButton1"
        '
        'TreeviewFilterControl1
        '
        Me.TreeviewFilterControl1.BackColor = System.Drawing.Color.White
        Me.TreeviewFilterControl1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeviewFilterControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeviewFilterControl1.FullRowSelect = True
        Me.TreeviewFilterControl1.HideSelection = False
        Me.TreeviewFilterControl1.ImageIndex = 0
        Me.TreeviewFilterControl1.ItemHeight = 20
        Me.TreeviewFilterControl1.Location = New System.Drawing.Point(0, 0)
        Me.TreeviewFilterControl1.Name = "TreeviewFilterControl1"
        Me.TreeviewFilterControl1.SelectedImageIndex = 0
        Me.TreeviewFilterControl1.SelectedNode = Nothing
        Me.TreeviewFilterControl1.Size = New System.Drawing.Size(264, 175)
        Me.TreeviewFilterControl1.TabIndex = 1
        '
        'RightPanePanel
        '
        Me.RightPanePanel.Controls.Add(Me.RightPaneToolStripContainer)
        Me.RightPanePanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.RightPanePanel.Location = New System.Drawing.Point(482, 0)
        Me.RightPanePanel.Name = "RightPanePanel"
        Me.RightPanePanel.Size = New System.Drawing.Size(264, 481)
        Me.RightPanePanel.TabIndex = 4
        '
        'RightPaneToolStripContainer
        '
        '
        'RightPaneToolStripContainer.ContentPanel
        '
        Me.RightPaneToolStripContainer.ContentPanel.Controls.Add(Me.PictureListControl1)
        Me.RightPaneToolStripContainer.ContentPanel.Controls.Add(Me.TreeViewSplitter)
        Me.RightPaneToolStripContainer.ContentPanel.Controls.Add(Me.TreeViewContainer)
        Me.RightPaneToolStripContainer.ContentPanel.Size = New System.Drawing.Size(264, 456)
        Me.RightPaneToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RightPaneToolStripContainer.Location = New System.Drawing.Point(0, 0)
        Me.RightPaneToolStripContainer.Name = "RightPaneToolStripContainer"
        Me.RightPaneToolStripContainer.Size = New System.Drawing.Size(264, 481)
        Me.RightPaneToolStripContainer.TabIndex = 4
        Me.RightPaneToolStripContainer.Text = "ToolStripContainer2"
        '
        'RightPaneToolStripContainer.TopToolStripPanel
        '
        Me.RightPaneToolStripContainer.TopToolStripPanel.Controls.Add(Me.ThumbnailToolstrip)
        '
        'PictureListControl1
        '
        Me.PictureListControl1.AutoScroll = True
        Me.PictureListControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureListControl1.Location = New System.Drawing.Point(0, 226)
        Me.PictureListControl1.Name = "PictureListControl1"
        Me.PictureListControl1.SelectedResultNode = Nothing
        Me.PictureListControl1.Size = New System.Drawing.Size(264, 230)
        Me.PictureListControl1.TabIndex = 6
        '
        'TreeViewSplitter
        '
        Me.TreeViewSplitter.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.TreeViewSplitter.Dock = System.Windows.Forms.DockStyle.Top
        Me.TreeViewSplitter.Location = New System.Drawing.Point(0, 225)
        Me.TreeViewSplitter.Name = "TreeViewSplitter"
        Me.TreeViewSplitter.Size = New System.Drawing.Size(264, 1)
        Me.TreeViewSplitter.TabIndex = 5
        Me.TreeViewSplitter.TabStop = False
        '
        'ThumbnailToolstrip
        '
        Me.ThumbnailToolstrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ThumbnailToolstrip.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ThumbnailToolstrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ThumbnailToolstrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnToogleFuskerTree, Me.ToolStripSplitButton1})
        Me.ThumbnailToolstrip.Location = New System.Drawing.Point(0, 0)
        Me.ThumbnailToolstrip.Name = "ThumbnailToolstrip"
        Me.ThumbnailToolstrip.Padding = New System.Windows.Forms.Padding(0)
        Me.ThumbnailToolstrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ThumbnailToolstrip.Size = New System.Drawing.Size(264, 25)
        Me.ThumbnailToolstrip.Stretch = True
        Me.ThumbnailToolstrip.TabIndex = 0
        '
        'btnToogleFuskerTree
        '
        Me.btnToogleFuskerTree.Image = Global.selbeVia.Application.My.Resources.Resources.view
        Me.btnToogleFuskerTree.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnToogleFuskerTree.Name = "btnToogleFuskerTree"
        Me.btnToogleFuskerTree.Size = New System.Drawing.Size(127, 22)
        Me.btnToogleFuskerTree.Text = "Toogle FuskerTree"
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSplitButton1.Image = Global.selbeVia.Application.My.Resources.Resources.feedfav
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripSplitButton1.Text = "Proclaim!"
        '
        'PreviewPaneSplitter
        '
        Me.PreviewPaneSplitter.BackColor = System.Drawing.Color.FromArgb(CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.PreviewPaneSplitter.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PreviewPaneSplitter.Dock = System.Windows.Forms.DockStyle.Right
        Me.PreviewPaneSplitter.Enabled = False
        Me.PreviewPaneSplitter.Location = New System.Drawing.Point(481, 0)
        Me.PreviewPaneSplitter.Name = "PreviewPaneSplitter"
        Me.PreviewPaneSplitter.Size = New System.Drawing.Size(1, 481)
        Me.PreviewPaneSplitter.TabIndex = 5
        Me.PreviewPaneSplitter.TabStop = False
        '
        'PictureViewer1
        '
        Me.PictureViewer1.BackColor = System.Drawing.Color.Black
        Me.PictureViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureViewer1.Image = Nothing
        Me.PictureViewer1.ImageSizeMode = SizeMode.RatioStretch
        Me.PictureViewer1.Location = New System.Drawing.Point(0, 0)
        Me.PictureViewer1.Name = "PictureViewer1"
        Me.PictureViewer1.Size = New System.Drawing.Size(481, 481)
        Me.PictureViewer1.TabIndex = 6
        '
        'PSession
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.PictureViewer1)
        Me.Controls.Add(Me.PreviewPaneSplitter)
        Me.Controls.Add(Me.RightPanePanel)
        Me.DoubleBuffered = True
        Me.Name = "PSession"
        Me.Size = New System.Drawing.Size(746, 481)
        Me.TreeViewContainer.ResumeLayout(False)
        Me.TreeViewToolStripContainer.BottomToolStripPanel.ResumeLayout(False)
        Me.TreeViewToolStripContainer.BottomToolStripPanel.PerformLayout()
        Me.TreeViewToolStripContainer.ContentPanel.ResumeLayout(False)
        Me.TreeViewToolStripContainer.ResumeLayout(False)
        Me.TreeViewToolStripContainer.PerformLayout()
        Me.TreeViewToolstrip.ResumeLayout(False)
        Me.TreeViewToolstrip.PerformLayout()
        Me.DownloaderToolStrip.ResumeLayout(False)
        Me.DownloaderToolStrip.PerformLayout()
        Me.RightPanePanel.ResumeLayout(False)
        Me.RightPaneToolStripContainer.ContentPanel.ResumeLayout(False)
        Me.RightPaneToolStripContainer.TopToolStripPanel.ResumeLayout(False)
        Me.RightPaneToolStripContainer.TopToolStripPanel.PerformLayout()
        Me.RightPaneToolStripContainer.ResumeLayout(False)
        Me.RightPaneToolStripContainer.PerformLayout()
        Me.ThumbnailToolstrip.ResumeLayout(False)
        Me.ThumbnailToolstrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeviewFilterControl1 As selbeVia.Application.FuskerTreeView
    Friend WithEvents TreeViewContainer As System.Windows.Forms.Panel
    Friend WithEvents TreeViewToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents RightPanePanel As System.Windows.Forms.Panel
    Friend WithEvents RightPaneToolStripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ThumbnailToolstrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnToogleFuskerTree As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TreeViewToolstrip As System.Windows.Forms.ToolStrip
    Friend WithEvents btnViewtreenodes As System.Windows.Forms.ToolStripButton
    Friend WithEvents TreeViewSplitter As System.Windows.Forms.Splitter
    Friend WithEvents PreviewPaneSplitter As System.Windows.Forms.Splitter
    Friend WithEvents PictureListControl1 As selbeVia.Application.PictureListControl
    Friend WithEvents PictureViewer1 As selbeVia.Application.PictureViewer
    Friend WithEvents btnDownload As System.Windows.Forms.ToolStripButton
    Friend WithEvents DownloaderToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents lblDownloader As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DownloaderStatus As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents btnStopDownloader As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnDownloadNoCache As System.Windows.Forms.ToolStripButton

End Class
