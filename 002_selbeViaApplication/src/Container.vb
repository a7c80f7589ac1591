Imports System.IO
Imports System.Xml.Serialization

Namespace Global.selbeVia.Config

    ''' <summary>
    ''' Holds the program's one configuration, kept as XML in "selbeVia\config.xml" under the
    ''' user's application-data folder.
    ''' </summary>
    Public Class Container

        ''' <summary>
        ''' One instance per process, built on first use by GetInstance and shared through it.
        ''' </summary>
        Private Shared pInstance As Container
        Private pConfiguration As ConfigClass

        ''' <summary>
        ''' Only the first call builds a Container and loads it, so Configuration is set from then
        ''' on. Later calls return the same object without rereading the file.
        ''' </summary>
        Public Shared Function GetInstance() As Container
            If pInstance Is Nothing Then
                pInstance = New Container
                pInstance.Load()
            End If
            Return pInstance
        End Function

        Public Property Configuration() As ConfigClass
            Get
                Return pConfiguration
            End Get
            Set(ByVal value As ConfigClass)
                pConfiguration = value
            End Set
        End Property

        Private ReadOnly Property ConfigFile() As String
            Get
                Return Path.Combine(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "selbeVia"), "config.xml")
            End Get
        End Property

        ''' <summary>
        ''' Reads the saved configuration; where none is saved, the defaults.
        ''' </summary>
        Public Sub Load()
            ' If the file exists but does not deserialize as a ConfigClass, Deserialize throws
            ' before the assignment, and Configuration keeps its previous value.
            If File.Exists(ConfigFile) Then
                Using reader As New StreamReader(ConfigFile)
                    Configuration = CType(New XmlSerializer(GetType(ConfigClass)).Deserialize(reader), ConfigClass)
                End Using
            Else
                ' Each Load assigns a new object. A reference taken from Configuration before the
                ' call keeps pointing at the old one, as the round-trip test's NotSame relies on.
                Configuration = New ConfigClass
            End If
        End Sub

        Public Sub Save()
            ' CreateDirectory does nothing when the folder already exists. StreamWriter then
            ' replaces any earlier config.xml rather than appending to it.
            Directory.CreateDirectory(Path.GetDirectoryName(ConfigFile))
            Using writer As New StreamWriter(ConfigFile)
                Call New XmlSerializer(GetType(ConfigClass)).Serialize(writer, Configuration)
            End Using
        End Sub
    End Class
End Namespace
