<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.PFavoritesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BrowserFavoritesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.txtURL = New System.Windows.Forms.ToolStripComboBox
        Me.btnFusk = New System.Windows.Forms.ToolStripButton
        Me.btnBrowse = New System.Windows.Forms.ToolStripButton
        Me.btnRip = New System.Windows.Forms.ToolStripButton
        Me.DockPanel4 = New WeifenLuo.WinFormsUI.DockPanel
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(721, 0)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolStripContainer1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(721, 49)
        Me.ToolStripContainer1.TabIndex = 3
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PFavoritesMenuItem, Me.BrowserFavoritesMenuItem, Me.SettingsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.MenuStrip1.Size = New System.Drawing.Size(721, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PFavoritesMenuItem
        '
        Me.PFavoritesMenuItem.Image = Global.selbeVia.Application.My.Resources.Resources.feedfav
        Me.PFavoritesMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PFavoritesMenuItem.Name = "PFavoritesMenuItem"
        Me.PFavoritesMenuItem.Size = New System.Drawing.Size(117, 24)
        Me.PFavoritesMenuItem.Text = "PLink-Favorites"
        '
        'BrowserFavoritesMenuItem
        '
        Me.BrowserFavoritesMenuItem.Image = Global.selbeVia.Application.My.Resources.Resources.feedfav
        Me.BrowserFavoritesMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BrowserFavoritesMenuItem.Name = "BrowserFavoritesMenuItem"
        Me.BrowserFavoritesMenuItem.Size = New System.Drawing.Size(133, 24)
        Me.BrowserFavoritesMenuItem.Text = "&Browser-Favorites"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = Global.selbeVia.Application.My.Resources.Resources.settings
        Me.SettingsToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(79, 24)
        Me.SettingsToolStripMenuItem.Text = "&Settings"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripMargin = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.txtURL, Me.btnFusk, Me.btnBrowse, Me.btnRip})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStrip1.Size = New System.Drawing.Size(721, 25)
        Me.ToolStrip1.Stretch = True
        Me.ToolStrip1.TabIndex = 1
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(60, 22)
        Me.ToolStripLabel1.Text = "Target: "
        '
        'txtURL
        '
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(250, 25)
        '
        'btnFusk
        '
        Me.btnFusk.Image = CType(resources.GetObject("btnFusk.Image"), System.Drawing.Image)
        Me.btnFusk.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnFusk.Name = "btnFusk"
        Me.btnFusk.Size = New System.Drawing.Size(52, 22)
        Me.btnFusk.Text = "&Fusk"
        '
        'btnBrowse
        '
        Me.btnBrowse.Image = Global.selbeVia.Application.My.Resources.Resources.go
        Me.btnBrowse.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(67, 22)
        Me.btnBrowse.Text = "&Browse"
        '
        'btnRip
        '
        Me.btnRip.Image = CType(resources.GetObject("btnRip.Image"), System.Drawing.Image)
        Me.btnRip.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRip.Name = "btnRip"
        Me.btnRip.Size = New System.Drawing.Size(45, 22)
        Me.btnRip.Text = "&Rip"
        '
        'DockPanel4
        '
        Me.DockPanel4.ActiveAutoHideContent = Nothing
        Me.DockPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DockPanel4.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.DockPanel4.Location = New System.Drawing.Point(0, 49)
        Me.DockPanel4.Name = "DockPanel4"
        Me.DockPanel4.Size = New System.Drawing.Size(721, 449)
        Me.DockPanel4.TabIndex = 7
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(721, 498)
        Me.Controls.Add(Me.DockPanel4)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainForm"
        Me.Text = "SelbeVia - Easy PhotoRipping"
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents PFavoritesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFusk As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRip As System.Windows.Forms.ToolStripButton
    Friend WithEvents DockPanel4 As WeifenLuo.WinFormsUI.DockPanel
    Friend WithEvents btnBrowse As System.Windows.Forms.ToolStripButton
    Friend WithEvents BrowserFavoritesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnCache As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtURL As System.Windows.Forms.ToolStripComboBox
    Private WithEvents txtURLTextbox As System.Windows.Forms.ComboBox

End Class
