<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PSettings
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
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.TabSettings = New System.Windows.Forms.TabControl
        Me.TabGeneral = New System.Windows.Forms.TabPage
        Me.Label11 = New System.Windows.Forms.Label
        Me.numDownloaders = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.TabUIOptions = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPreviewPaneWidth = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.cmbSaveMethod = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnClearCache = New System.Windows.Forms.Button
        Me.txtCacheSize = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnOpen = New System.Windows.Forms.Button
        Me.btnSelectTempFolder = New System.Windows.Forms.Button
        Me.txtTempFolder = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TempFolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.numMinimumFileSize = New System.Windows.Forms.NumericUpDown
        Me.TabSettings.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        CType(Me.numDownloaders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabUIOptions.SuspendLayout()
        CType(Me.txtPreviewPaneWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.numMinimumFileSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(217, 323)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(93, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(316, 323)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(93, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'TabSettings
        '
        Me.TabSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabSettings.Controls.Add(Me.TabGeneral)
        Me.TabSettings.Controls.Add(Me.TabUIOptions)
        Me.TabSettings.Controls.Add(Me.TabPage1)
        Me.TabSettings.Location = New System.Drawing.Point(0, 76)
        Me.TabSettings.Name = "TabSettings"
        Me.TabSettings.SelectedIndex = 0
        Me.TabSettings.Size = New System.Drawing.Size(421, 241)
        Me.TabSettings.TabIndex = 1
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.numMinimumFileSize)
        Me.TabGeneral.Controls.Add(Me.Label17)
        Me.TabGeneral.Controls.Add(Me.Label16)
        Me.TabGeneral.Controls.Add(Me.Label11)
        Me.TabGeneral.Controls.Add(Me.numDownloaders)
        Me.TabGeneral.Controls.Add(Me.Label10)
        Me.TabGeneral.Location = New System.Drawing.Point(4, 23)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGeneral.Size = New System.Drawing.Size(413, 214)
        Me.TabGeneral.TabIndex = 0
        Me.TabGeneral.Text = "Downloading"
        Me.TabGeneral.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(280, 39)
        Me.Label11.TabIndex = 16
        Me.Label11.Text = "Number of downloaders per session.. There is a maximum " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of 15, bec" & _
            "ause to many could stress your computer, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "your and the host' connection  "
        '
        'numDownloaders
        '
        Me.numDownloaders.Location = New System.Drawing.Point(312, 22)
        Me.numDownloaders.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numDownloaders.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numDownloaders.Name = "numDownloaders"
        Me.numDownloaders.Size = New System.Drawing.Size(93, 20)
        Me.numDownloaders.TabIndex = 15
        Me.numDownloaders.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Firebrick
        Me.Label10.Location = New System.Drawing.Point(8, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 17)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Downloads-threads"
        '
        'TabUIOptions
        '
        Me.TabUIOptions.Controls.Add(Me.Label9)
        Me.TabUIOptions.Controls.Add(Me.Label8)
        Me.TabUIOptions.Controls.Add(Me.Label7)
        Me.TabUIOptions.Controls.Add(Me.txtPreviewPaneWidth)
        Me.TabUIOptions.Controls.Add(Me.Label1)
        Me.TabUIOptions.Location = New System.Drawing.Point(4, 23)
        Me.TabUIOptions.Name = "TabUIOptions"
        Me.TabUIOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUIOptions.Size = New System.Drawing.Size(413, 214)
        Me.TabUIOptions.TabIndex = 1
        Me.TabUIOptions.Text = "UI options"
        Me.TabUIOptions.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Firebrick
        Me.Label9.Location = New System.Drawing.Point(8, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 17)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Fusker Videoviewer"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Firebrick
        Me.Label8.Location = New System.Drawing.Point(8, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 17)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Fusker Imageviewer"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Firebrick
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Previewpane"
        '
        'txtPreviewPaneWidth
        '
        Me.txtPreviewPaneWidth.Location = New System.Drawing.Point(312, 23)
        Me.txtPreviewPaneWidth.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.txtPreviewPaneWidth.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtPreviewPaneWidth.Name = "txtPreviewPaneWidth"
        Me.txtPreviewPaneWidth.Size = New System.Drawing.Size(93, 20)
        Me.txtPreviewPaneWidth.TabIndex = 2
        Me.txtPreviewPaneWidth.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Width of previewpane"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.cmbSaveMethod)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.btnClearCache)
        Me.TabPage1.Controls.Add(Me.txtCacheSize)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.btnOpen)
        Me.TabPage1.Controls.Add(Me.btnSelectTempFolder)
        Me.TabPage1.Controls.Add(Me.txtTempFolder)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(413, 214)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Cache / Temp"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'cmbSaveMethod
        '
        Me.cmbSaveMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSaveMethod.FormattingEnabled = True
        Me.cmbSaveMethod.Items.AddRange(New Object() {"All files in one folder (by domain)", "Files in one-level subfolders [Default]", "Files in nested subfolders"})
        Me.cmbSaveMethod.Location = New System.Drawing.Point(11, 102)
        Me.cmbSaveMethod.MaxDropDownItems = 3
        Me.cmbSaveMethod.Name = "cmbSaveMethod"
        Me.cmbSaveMethod.Size = New System.Drawing.Size(394, 21)
        Me.cmbSaveMethod.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Firebrick
        Me.Label15.Location = New System.Drawing.Point(8, 162)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(153, 17)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Cache-info and actions"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Firebrick
        Me.Label14.Location = New System.Drawing.Point(8, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(97, 17)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Cachelocation"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(359, 13)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Cache-layout - how files are saved when downloaded (for advanced users)"
        '
        'btnClearCache
        '
        Me.btnClearCache.Location = New System.Drawing.Point(213, 180)
        Me.btnClearCache.Name = "btnClearCache"
        Me.btnClearCache.Size = New System.Drawing.Size(93, 23)
        Me.btnClearCache.TabIndex = 26
        Me.btnClearCache.Text = "Clear cache"
        Me.btnClearCache.UseVisualStyleBackColor = True
        '
        'txtCacheSize
        '
        Me.txtCacheSize.BackColor = System.Drawing.SystemColors.Window
        Me.txtCacheSize.Enabled = False
        Me.txtCacheSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCacheSize.Location = New System.Drawing.Point(99, 182)
        Me.txtCacheSize.Name = "txtCacheSize"
        Me.txtCacheSize.ReadOnly = True
        Me.txtCacheSize.Size = New System.Drawing.Size(108, 20)
        Me.txtCacheSize.TabIndex = 25
        Me.txtCacheSize.Text = "not implemented yet"
        Me.txtCacheSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 185)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Cache-size (mb):"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Firebrick
        Me.Label4.Location = New System.Drawing.Point(8, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 17)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Cache - layout"
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(312, 179)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(93, 23)
        Me.btnOpen.TabIndex = 22
        Me.btnOpen.Text = "Open cache"
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'btnSelectTempFolder
        '
        Me.btnSelectTempFolder.Location = New System.Drawing.Point(312, 39)
        Me.btnSelectTempFolder.Name = "btnSelectTempFolder"
        Me.btnSelectTempFolder.Size = New System.Drawing.Size(93, 23)
        Me.btnSelectTempFolder.TabIndex = 21
        Me.btnSelectTempFolder.Text = "Select folder"
        Me.btnSelectTempFolder.UseVisualStyleBackColor = True
        '
        'txtTempFolder
        '
        Me.txtTempFolder.BackColor = System.Drawing.SystemColors.Window
        Me.txtTempFolder.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTempFolder.Location = New System.Drawing.Point(11, 41)
        Me.txtTempFolder.Name = "txtTempFolder"
        Me.txtTempFolder.ReadOnly = True
        Me.txtTempFolder.Size = New System.Drawing.Size(295, 20)
        Me.txtTempFolder.TabIndex = 20
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(242, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "The location to where downloaded files are saved"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Firebrick
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(117, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "SelbeVia Settings"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(421, 70)
        Me.Panel1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(17, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(392, 29)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Be careful changing default settings. Wrong configurations could make the applica" & _
            "tion non-functional, slow or make your computer explode..  not really"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Firebrick
        Me.Label16.Location = New System.Drawing.Point(8, 68)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(184, 17)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Minimum-size downloadfilter"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(300, 39)
        Me.Label17.TabIndex = 19
        Me.Label17.Text = "Often bad downloads (eg. 404s) are small-sized. Files below" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this size will be ignored and s" & _
            "een as failed download. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "The value is entered as bytes (1024 = 1kilobyte). Default " & _
            "1024"
        '
        'numMinimumFileSize
        '
        Me.numMinimumFileSize.Increment = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numMinimumFileSize.Location = New System.Drawing.Point(312, 91)
        Me.numMinimumFileSize.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.numMinimumFileSize.Name = "numMinimumFileSize"
        Me.numMinimumFileSize.Size = New System.Drawing.Size(93, 20)
        Me.numMinimumFileSize.TabIndex = 20
        Me.numMinimumFileSize.Value = New Decimal(New Integer() {1024, 0, 0, 0})
        '
        'PSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(421, 355)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.TabSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PSettings"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PSettings"
        Me.TabSettings.ResumeLayout(False)
        Me.TabGeneral.ResumeLayout(False)
        Me.TabGeneral.PerformLayout()
        CType(Me.numDownloaders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabUIOptions.ResumeLayout(False)
        Me.TabUIOptions.PerformLayout()
        CType(Me.txtPreviewPaneWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numMinimumFileSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TabSettings As System.Windows.Forms.TabControl
    Friend WithEvents TabGeneral As System.Windows.Forms.TabPage
    Friend WithEvents TabUIOptions As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TempFolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents txtPreviewPaneWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents numDownloaders As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnClearCache As System.Windows.Forms.Button
    Friend WithEvents txtCacheSize As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnSelectTempFolder As System.Windows.Forms.Button
    Friend WithEvents txtTempFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbSaveMethod As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents numMinimumFileSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label

End Class
