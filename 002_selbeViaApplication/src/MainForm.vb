Imports selbeVia.Fuskering
Imports WeifenLuo.WinFormsUI
Imports System.Collections.ObjectModel
Imports selbeVia.Config
Imports SelbeVia.DockExtender

Public Class MainForm

    ''' <summary>
    ''' Singleton config container, fetched once in the constructor and used for the URL history,
    ''' the favorites trees and saving.
    ''' </summary>
    Private ConfigManager As Container

    Public Sub New()
        InitializeComponent()
        ConfigManager = selbeVia.Config.Container.GetInstance
        ' Assigning the inner ComboBox to this field hooks it up to txtURLTextbox_PreviewKeyDown,
        ' which declares Handles txtURLTextbox.
        txtURLTextbox = txtURL.ComboBox
    End Sub

    ''' <summary>
    ''' Rebuilt on every open from at most the ten newest history entries, newest first: with
    ''' entries A, B, C (C added last) it shows C, B, A, and with fifteen entries it shows the last
    ''' ten. An empty history leaves the list empty because the loop exits at once.
    ''' </summary>
    Private Sub txtURL_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.DropDown
        txtURL.Items.Clear()

        For i As Integer = 0 To 9
            If (i > ConfigManager.Configuration.LastFuskerings.Count - 1) Then
                Exit For
            End If
            txtURL.Items.Add(ConfigManager.Configuration.LastFuskerings(ConfigManager.Configuration.LastFuskerings.Count - 1 - i))
        Next
    End Sub

    ''' <summary>
    ''' Configuration is saved before sessions close, and only tabs carrying a PSession get
    ''' CloseDownSession; PBrowser tabs get no shutdown call.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ConfigManager.Save()
        For Each content As WeifenLuo.WinFormsUI.DockContent In Me.DockPanel4.Contents
            If (TypeOf (content) Is BrowseSessionControlCarrier) Then
                Dim bscc As BrowseSessionControlCarrier = CType(content, BrowseSessionControlCarrier)
                If (TypeOf (bscc.CarriedBrowseSession) Is PSession) Then
                    Dim s As PSession = bscc.CarriedBrowseSession
                    s.CloseDownSession()
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' KeyPreview is set on the form, so it sees keys before the focused control does.
    ''' </summary>
    Public Sub MainForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Starts as unhandled so every key other than the four below still reaches the focused
        ' control.
        e.Handled = False
        If (Me.DockPanel4.ActiveDocument Is Nothing) Then
            Return
        End If

        Dim s As WeifenLuo.WinFormsUI.IDockContent = Me.DockPanel4.ActiveDocument
        If (TypeOf s Is BrowseSessionControlCarrier) Then
            Dim bscc As BrowseSessionControlCarrier = s
            If (TypeOf (bscc.CarriedBrowseSession) Is PSession) Then
                Dim session As PSession = bscc.CarriedBrowseSession


                ' Only tabs carrying a PSession page this way; plain browser tabs ignore these keys.
                Select Case e.KeyValue
                    Case Keys.PageDown
                        e.Handled = True
                        ' SuppressKeyPress also stops the key reaching the focused control, so the
                        ' page is not scrolled as well as navigated.
                        e.SuppressKeyPress = True
                        session.DoNavigate(BrowseSessionControl.ENavigation.Forward)
                    Case Keys.PageUp
                        e.Handled = True
                        e.SuppressKeyPress = True
                        session.DoNavigate(BrowseSessionControl.ENavigation.Backward)
                    Case Keys.Home
                        e.Handled = True
                        e.SuppressKeyPress = True
                        session.DoNavigate(BrowseSessionControl.ENavigation.Beginning)
                    Case Keys.End
                        e.Handled = True
                        e.SuppressKeyPress = True
                        session.DoNavigate(BrowseSessionControl.ENavigation.Ending)
                End Select


            End If
        End If
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Me.DockPanel4.Parent = Me
        VS2005Style.Extender.SetSchema(Me.DockPanel4, VS2005Style.Extender.Schema.VisualStudio2005)
    End Sub

    Public Sub NewArgs(ByVal args As ReadOnlyCollection(Of String))
        If (args.Count > 0 AndAlso args(0).ToLower.StartsWith("plink://")) Then
            Dim url As String = args(0).Replace("plink://", "http://")
            StartFusker(url)
        End If
    End Sub
    Public Sub StartBrowser(ByVal url As String)
        ' The empty check reads the toolbar box rather than url; when the box is empty it is
        ' highlighted and focused and no tab opens.
        If (txtURL.Text.Length = 0) Then
            txtURL.BackColor = SystemColors.Highlight
            txtURL.Focus()
            Return
        End If
        Dim carrier As BrowseSessionControlCarrier = New BrowseSessionControlCarrier
        Dim session As PBrowser = New PBrowser(url)
        ' The session gets a back-reference to its carrier before the carrier is shown.
        session.ControlCarrier = carrier
        carrier.txtSessionURL.Text = url
        carrier.CarriedBrowseSession = session
        carrier.BrowseSessionToolstripContainer.ContentPanel.Controls.Add(session)
        carrier.TabText = "Browse-session"
        carrier.Text = "test"
        carrier.Icon = System.Drawing.Icon.FromHandle(My.Resources.photo.GetHicon())
        carrier.Icon = My.Resources.icon
        OpenBrowseSessionControl(carrier)
    End Sub

    Public Sub StartFusker(ByVal url As String)
        If url.Length = 0 Then
            txtURL.BackColor = SystemColors.Highlight
            txtURL.Focus()
            Return
        End If
        ' Every call appends, duplicates included, and saves at once, so the history persists even
        ' when the form never closes normally.
        ConfigManager.Configuration.LastFuskerings.Add(url)
        ConfigManager.Save()
        Dim carrier As BrowseSessionControlCarrier = New BrowseSessionControlCarrier
        Dim session As PSession = New PSession(url, carrier)
        carrier.CarriedBrowseSession = session
        carrier.BrowseSessionToolstripContainer.ContentPanel.Controls.Add(session)
        carrier.TabText = "Fusker - Session"
        carrier.Text = "test"
        carrier.Icon = My.Resources.icon
        OpenBrowseSessionControl(carrier)
    End Sub

    Public Sub OpenBrowseSessionControl(ByVal browseSessionControlCarrier As BrowseSessionControlCarrier)
        ' With HideOnClose off, closing a tab closes the content rather than hiding it. The
        ' carrier is kept invisible until Show docks it as a document tab in DockPanel4.
        browseSessionControlCarrier.HideOnClose = False
        browseSessionControlCarrier.AllowRedocking = False
        browseSessionControlCarrier.MdiParent = Me
        browseSessionControlCarrier.Visible = False
        browseSessionControlCarrier.Show(Me.DockPanel4, DockState.Document)
    End Sub
#Region "ToolbarMenuPlick Handlers"
    Private Sub GoFusk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFusk.Click
        StartFusker(txtURL.Text)
    End Sub

    Private Sub GoBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        StartBrowser(txtURL.Text)
    End Sub

    Private Sub Settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Dim settingsForm As PSettings = New PSettings
        settingsForm.ShowDialog()

    End Sub
#End Region


    Private Sub FavoritesMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles PFavoritesMenuItem.DropDownOpening
        Me.PFavoritesMenuItem.DropDownItems.Clear()
        ' Items are cleared and rebuilt on each opening, so changes to the favorites tree appear
        ' without restarting.
        LoadItemsInFavoriteFolder(Me.PFavoritesMenuItem, ConfigManager.Configuration.RootFavoritesFolder)
    End Sub

    Private Sub BrowserFavoritesMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrowserFavoritesMenuItem.DropDownOpening
        Me.BrowserFavoritesMenuItem.DropDownItems.Clear()
        ' Browser favorites are loaded by the same method, so clicking one also goes through
        ' FavoriteItemClick and StartFusker.
        LoadItemsInFavoriteFolder(Me.BrowserFavoritesMenuItem, ConfigManager.Configuration.RootBrowserFavoritesFolder)
    End Sub
    ''' <summary>
    ''' Recurses through the folder tree, adding each folder's subfolders before its favorites. Only
    ''' favorite items get a Tag and a Click handler; folder items are used purely as submenus.
    ''' </summary>
    Public Sub LoadItemsInFavoriteFolder(ByVal TargetFavoritesMenuItem As System.Windows.Forms.ToolStripMenuItem, ByVal folder As Config.ConfigClass.FavoriteFolder)

        For Each favfolder As Config.ConfigClass.FavoriteFolder In folder.SubFolders
            Dim fmi As System.Windows.Forms.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
            fmi.Text = favfolder.Name
            fmi.Image = My.Resources.folder
            fmi.ImageTransparentColor = Color.Magenta
            TargetFavoritesMenuItem.DropDownItems.Add(fmi)
            LoadItemsInFavoriteFolder(fmi, favfolder)
        Next
        For Each favorite As Config.ConfigClass.Favorite In folder.Favorites
            Dim fmi As System.Windows.Forms.ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
            fmi.Text = favorite.Name
            fmi.Image = My.Resources.feed
            fmi.ImageTransparentColor = Color.Magenta
            fmi.Tag = favorite
            TargetFavoritesMenuItem.DropDownItems.Add(fmi)
            AddHandler fmi.Click, AddressOf FavoriteItemClick
        Next
    End Sub

    Public Sub FavoriteItemClick(ByVal Sender As Object, ByVal e As EventArgs)
        ' Clicks from anything other than a menu item tagged with a Favorite are ignored.
        If TypeOf (Sender) Is System.Windows.Forms.ToolStripMenuItem AndAlso _
            CType(Sender, System.Windows.Forms.ToolStripMenuItem).Tag IsNot Nothing AndAlso _
            TypeOf (CType(Sender, System.Windows.Forms.ToolStripMenuItem).Tag) Is selbeVia.Config.ConfigClass.Favorite Then
            Dim fav As selbeVia.Config.ConfigClass.Favorite = CType(CType(Sender, System.Windows.Forms.ToolStripMenuItem).Tag, selbeVia.Config.ConfigClass.Favorite)
            StartFusker(fav.URL)
        End If
    End Sub

    Private Sub txtURLTextbox_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles txtURLTextbox.PreviewKeyDown
        ' Marking every key as an input key lets the combo box receive keys such as Enter and the
        ' arrows itself rather than having them handled as dialog or navigation keys.
        e.IsInputKey = True
    End Sub

    Private Sub txtURL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.LostFocus
        ' Clears the highlight set when an empty URL was submitted; TextChanged below does the
        ' same once the user types.
        txtURL.BackColor = SystemColors.Window
    End Sub

    Private Sub txtURL_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtURL.TextChanged
        txtURL.BackColor = SystemColors.Window
    End Sub
End Class
