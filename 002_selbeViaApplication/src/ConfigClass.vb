Imports System.ComponentModel

Namespace Global.selbeVia.Config

    ''' <summary>
    ''' The settings, favourites and last fuskerings. Each property raises PropertyChanged with its
    ''' own name when set.
    ''' </summary>
    Public Class ConfigClass
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' Raised from each setter after the field is stored, carrying that property's name. Adding
        ''' to a list or folder returned by a getter raises nothing; only replacing the whole object
        ''' does.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' EntirePath and OneLevelSub are one layout: host\a_b\file.
        ''' </summary>
        Public Enum EDownloadSaveMode
            ''' <summary>
            ''' Custom is 0 and OneLevelSub is 1. EntirePath is given the same value 1, so the two
            ''' compare equal and cannot be told apart once stored. DomainOnly then follows on as 2
            ''' and NestedSub as 3.
            ''' </summary>
            Custom
            OneLevelSub
            EntirePath = OneLevelSub
            DomainOnly
            NestedSub
        End Enum

        ''' <summary>
        ''' These initializers are the defaults. XmlSerializer builds the object with the
        ''' parameterless constructor and only assigns elements present in the file, so a setting
        ''' absent from a saved file keeps the value given here.
        ''' </summary>
        Private pPreviewPaneWidth As Integer = 264
        ''' <summary>
        ''' The cache sits under local application data, while Container keeps config.xml under
        ''' roaming ApplicationData.
        ''' </summary>
        Private pTempLocation As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "selbeVia cache")
        ''' <summary>
        ''' No setter here checks a range, so zero or a negative thread count or minimum size is
        ''' stored as given.
        ''' </summary>
        Private pMaxDownloaderThreads As Integer = 5
        Private pMinimumFileSize As Integer = 1024
        Private pDownloadsSaveMethod As EDownloadSaveMode = EDownloadSaveMode.OneLevelSub
        ''' <summary>
        ''' Created up front so a fresh configuration never returns Nothing. Callers, the tests
        ''' among them, append through the getter, which raises no PropertyChanged.
        ''' </summary>
        Private pLastFuskerings As New List(Of String)
        ''' <summary>
        ''' Two separate favourite trees. The tests add a fusk's link to this one and list the other
        ''' in the browser favourites menu. Neither root's Name is ever set here.
        ''' </summary>
        Private pRootFavoritesFolder As New FavoriteFolder
        Private pRootBrowserFavoritesFolder As New FavoriteFolder

        ''' <summary>
        ''' Default 264. The settings test shows that a session already open takes the new width
        ''' when the dialog's OK is pressed.
        ''' </summary>
        Public Property PreviewPaneWidth() As Integer
            Get
                Return pPreviewPaneWidth
            End Get
            Set(ByVal value As Integer)
                pPreviewPaneWidth = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("PreviewPaneWidth"))
            End Set
        End Property

        Public Property TempLocation() As String
            Get
                Return pTempLocation
            End Get
            Set(ByVal value As String)
                pTempLocation = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TempLocation"))
            End Set
        End Property

        Public Property MaxDownloaderThreads() As Integer
            Get
                Return pMaxDownloaderThreads
            End Get
            Set(ByVal value As Integer)
                pMaxDownloaderThreads = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("MaxDownloaderThreads"))
            End Set
        End Property

        Public Property MinimumFileSize() As Integer
            Get
                Return pMinimumFileSize
            End Get
            Set(ByVal value As Integer)
                pMinimumFileSize = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("MinimumFileSize"))
            End Set
        End Property

        Public Property DownloadsSaveMethod() As EDownloadSaveMode
            Get
                Return pDownloadsSaveMethod
            End Get
            Set(ByVal value As EDownloadSaveMode)
                pDownloadsSaveMethod = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DownloadsSaveMethod"))
            End Set
        End Property

        ''' <summary>
        ''' Replacing the whole list is the only change to it that raises PropertyChanged.
        ''' </summary>
        Public Property LastFuskerings() As List(Of String)
            Get
                Return pLastFuskerings
            End Get
            Set(ByVal value As List(Of String))
                pLastFuskerings = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("LastFuskerings"))
            End Set
        End Property

        Public Property RootFavoritesFolder() As FavoriteFolder
            Get
                Return pRootFavoritesFolder
            End Get
            Set(ByVal value As FavoriteFolder)
                pRootFavoritesFolder = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("RootFavoritesFolder"))
            End Set
        End Property

        Public Property RootBrowserFavoritesFolder() As FavoriteFolder
            Get
                Return pRootBrowserFavoritesFolder
            End Get
            Set(ByVal value As FavoriteFolder)
                pRootBrowserFavoritesFolder = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("RootBrowserFavoritesFolder"))
            End Set
        End Property

        ''' <summary>
        ''' One level of a favourites tree. SubFolders nest to any depth, and Favorites are the
        ''' entries at this level. Both lists start empty rather than Nothing, unless a caller
        ''' assigns Nothing.
        ''' </summary>
        Public Class FavoriteFolder
            Private pName As String
            Private pSubFolders As New List(Of FavoriteFolder)
            Private pFavorites As New List(Of Favorite)

            Public Property Name() As String
                Get
                    Return pName
                End Get
                Set(ByVal value As String)
                    pName = value
                End Set
            End Property

            Public Property SubFolders() As List(Of FavoriteFolder)
                Get
                    Return pSubFolders
                End Get
                Set(ByVal value As List(Of FavoriteFolder))
                    pSubFolders = value
                End Set
            End Property

            Public Property Favorites() As List(Of Favorite)
                Get
                    Return pFavorites
                End Get
                Set(ByVal value As List(Of Favorite))
                    pFavorites = value
                End Set
            End Property
        End Class

        Public Class Favorite
            Private pName As String
            Private pURL As String

            Public Property Name() As String
                Get
                    Return pName
                End Get
                Set(ByVal value As String)
                    pName = value
                End Set
            End Property

            Public Property URL() As String
                Get
                    Return pURL
                End Get
                Set(ByVal value As String)
                    pURL = value
                End Set
            End Property
        End Class
    End Class
End Namespace
