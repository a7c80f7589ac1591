<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BrowseSessionControlCarrier
    Inherits WeifenLuo.WinFormsUI.DockContent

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
        Me.BrowseSessionToolstripContainer = New System.Windows.Forms.ToolStripContainer
        Me.BrowseSessionToolstrip = New System.Windows.Forms.ToolStrip
        Me.txtSessionURL = New System.Windows.Forms.ToolStripTextBox
        Me.BrowseSessionToolstripContainer.TopToolStripPanel.SuspendLayout()
        Me.BrowseSessionToolstripContainer.SuspendLayout()
        Me.BrowseSessionToolstrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'BrowseSessionToolstripContainer
        '
        Me.BrowseSessionToolstripContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BrowseSessionToolstripContainer.Location = New System.Drawing.Point(0, 0)
        Me.BrowseSessionToolstripContainer.Name = "BrowseSessionToolstripContainer"
        Me.BrowseSessionToolstripContainer.Size = New System.Drawing.Size(746, 506)
        Me.BrowseSessionToolstripContainer.TabIndex = 0
        '
        'BrowseSessionToolstripContainer.TopToolStripPanel
        '
        Me.BrowseSessionToolstripContainer.TopToolStripPanel.Controls.Add(Me.BrowseSessionToolstrip)
        '
        'BrowseSessionToolstrip
        '
        Me.BrowseSessionToolstrip.Dock = System.Windows.Forms.DockStyle.None
        Me.BrowseSessionToolstrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BrowseSessionToolstrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtSessionURL})
        Me.BrowseSessionToolstrip.Location = New System.Drawing.Point(0, 0)
        Me.BrowseSessionToolstrip.Name = "BrowseSessionToolstrip"
        Me.BrowseSessionToolstrip.Size = New System.Drawing.Size(746, 25)
        Me.BrowseSessionToolstrip.Stretch = True
        Me.BrowseSessionToolstrip.TabIndex = 0
        '
        'txtSessionURL
        '
        Me.txtSessionURL.Name = "txtSessionURL"
        '
        'BrowseSessionControlCarrier
        '
        Me.ClientSize = New System.Drawing.Size(746, 506)
        Me.Controls.Add(Me.BrowseSessionToolstripContainer)
        Me.Name = "BrowseSessionControlCarrier"
        Me.BrowseSessionToolstripContainer.TopToolStripPanel.ResumeLayout(False)
        Me.BrowseSessionToolstripContainer.TopToolStripPanel.PerformLayout()
        Me.BrowseSessionToolstripContainer.ResumeLayout(False)
        Me.BrowseSessionToolstripContainer.PerformLayout()
        Me.BrowseSessionToolstrip.ResumeLayout(False)
        Me.BrowseSessionToolstrip.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BrowseSessionToolstripContainer As System.Windows.Forms.ToolStripContainer
    Friend WithEvents BrowseSessionToolstrip As System.Windows.Forms.ToolStrip
    Friend WithEvents txtSessionURL As System.Windows.Forms.ToolStripTextBox

End Class
