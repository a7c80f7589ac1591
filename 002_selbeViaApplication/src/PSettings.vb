' Shows a settings dialog over the shared configuration instance. The dialog copies the stored
' values into its controls when it loads. Only OK writes them back and saves; Cancel closes
' without touching the configuration. The save-method combo box maps to the download save mode by
' position: 0 is DomainOnly, 1 is OneLevelSub, 2 is NestedSub.
Imports selbeVia.Config

Public Class PSettings
    ''' <summary>
    ''' Set in the constructor, so the configuration is available before the Load handler reads it.
    ''' </summary>
    Dim Config As Config.Container

    Sub New()
        InitializeComponent()

        Config = selbeVia.Config.Container.GetInstance
    End Sub

    Private Sub PSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPreviewPaneWidth.Value = Config.Configuration.PreviewPaneWidth
        txtTempFolder.Text = Config.Configuration.TempLocation
        numDownloaders.Value = Config.Configuration.MaxDownloaderThreads
        numMinimumFileSize.Value = Config.Configuration.MinimumFileSize

        ' Any unrecognised mode shows index 1, so pressing OK afterwards stores OneLevelSub.
        Select Case Config.Configuration.DownloadsSaveMethod
            Case ConfigClass.EDownloadSaveMode.DomainOnly
                cmbSaveMethod.SelectedIndex = 0
            Case ConfigClass.EDownloadSaveMode.OneLevelSub
                cmbSaveMethod.SelectedIndex = 1
            Case ConfigClass.EDownloadSaveMode.NestedSub
                cmbSaveMethod.SelectedIndex = 2
            Case Else
                cmbSaveMethod.SelectedIndex = 1
        End Select
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Config.Configuration.PreviewPaneWidth = txtPreviewPaneWidth.Value
        Config.Configuration.TempLocation = txtTempFolder.Text
        Config.Configuration.MaxDownloaderThreads = numDownloaders.Value
        Config.Configuration.MinimumFileSize = numMinimumFileSize.Value

        ' With no item selected (index -1), no case matches and the stored save method is left
        ' unchanged.
        Select Case cmbSaveMethod.SelectedIndex
            Case 0
                Config.Configuration.DownloadsSaveMethod = ConfigClass.EDownloadSaveMode.DomainOnly
            Case 1
                Config.Configuration.DownloadsSaveMethod = ConfigClass.EDownloadSaveMode.OneLevelSub
            Case 2
                Config.Configuration.DownloadsSaveMethod = ConfigClass.EDownloadSaveMode.NestedSub
        End Select

        ' Saving after every field is copied means the persisted state holds all the new values
        ' together.
        Config.Save()

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSelectTempFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectTempFolder.Click
        ' The text box is only overwritten when the user confirms the folder browser.
        If Me.TempFolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.txtTempFolder.Text = Me.TempFolderBrowser.SelectedPath
        End If
    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Drawing at Height - 1 puts the line on the panel's last visible pixel row, along its
        ' bottom edge.
        e.Graphics.DrawLine(Pens.Firebrick, 0, Panel1.Height - 1, Panel1.Width, Panel1.Height - 1)
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' An empty path skips launching Explorer entirely.
        If Me.txtTempFolder.Text.Length > 0 Then
            Process.Start("explorer.exe", Me.txtTempFolder.Text)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Select Case MsgBox("Delete all files in the cachefolder (" & Me.txtTempFolder.Text & ")", MsgBoxStyle.OkCancel)
            Case MsgBoxResult.Ok
                MsgBox("delete files")
                Throw New NotImplementedException
            Case MsgBoxResult.Cancel

            Case Else

        End Select
    End Sub
End Class
