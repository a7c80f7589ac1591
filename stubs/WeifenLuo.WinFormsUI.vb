' Stand-in for WeifenLuo.WinFormsUI, the docking library (1.x API), which can't be had here.
' Its DockPanel shows each content as a document tab; only the members the program calls exist.
Namespace WeifenLuo.WinFormsUI

    Public Enum DockState
        Document
    End Enum

    Public Interface IDockContent
    End Interface

    Public Class DockPanel
        Inherits TabControl

        Private pActiveAutoHideContent As IDockContent
        Private pContents As New List(Of IDockContent)

        Public Property ActiveAutoHideContent() As IDockContent
            Get
                Return pActiveAutoHideContent
            End Get
            Set(ByVal value As IDockContent)
                pActiveAutoHideContent = value
            End Set
        End Property

        Public ReadOnly Property Contents() As List(Of IDockContent)
            Get
                Return pContents
            End Get
        End Property

        ''' <summary>
        ''' The content of the selected tab.
        ''' </summary>
        Public ReadOnly Property ActiveDocument() As IDockContent
            Get
                If SelectedTab Is Nothing Then Return Nothing
                Return CType(SelectedTab.Controls(0), IDockContent)
            End Get
        End Property
    End Class

    Public Class DockContent
        Inherits Form
        Implements IDockContent

        Private pTabText As String
        Private pHideOnClose As Boolean
        Private pAllowRedocking As Boolean
        Private pMdiParent As Form

        Public Property TabText() As String
            Get
                Return pTabText
            End Get
            Set(ByVal value As String)
                pTabText = value
            End Set
        End Property

        Public Property HideOnClose() As Boolean
            Get
                Return pHideOnClose
            End Get
            Set(ByVal value As Boolean)
                pHideOnClose = value
            End Set
        End Property

        Public Property AllowRedocking() As Boolean
            Get
                Return pAllowRedocking
            End Get
            Set(ByVal value As Boolean)
                pAllowRedocking = value
            End Set
        End Property

        ''' <summary>
        ''' Held here only: a form made an MDI child can't be put into a tab under Mono.
        ''' </summary>
        Public Shadows Property MdiParent() As Form
            Get
                Return pMdiParent
            End Get
            Set(ByVal value As Form)
                pMdiParent = value
            End Set
        End Property

        ''' <summary>
        ''' Puts the form into a new tab captioned TabText, filling it, and selects that tab.
        ''' </summary>
        Public Overloads Sub Show(ByVal panel As DockPanel, ByVal state As DockState)
            Dim page As New TabPage(TabText)
            TopLevel = False
            FormBorderStyle = FormBorderStyle.None
            Dock = DockStyle.Fill
            page.Controls.Add(Me)
            panel.Contents.Add(Me)
            panel.TabPages.Add(page)
            panel.SelectedTab = page
            Visible = True
        End Sub
    End Class
End Namespace
