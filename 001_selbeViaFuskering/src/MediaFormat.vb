''' <summary>
''' Maps a path to Video, Image or NotIdentifable by comparing the text after its last dot, ignoring
''' case, with two fixed extension lists. Folder is never returned here.
''' </summary>
Public Class MediaFormat

    Public Shared Function getFormat(ByVal TargetPath As String) As EFormatType
        Dim VideoArray() As String = {"avi", "mpg", "mpeg", "wmv"}
        Dim ImageArray() As String = {"gif", "jpg", "jpeg", "png", "bmp"}

        ' With no dot, LastIndexOf gives -1, so the whole path is compared.
        Dim formatString As String = TargetPath.Substring(TargetPath.LastIndexOf(".") + 1, TargetPath.Length - TargetPath.LastIndexOf(".") - 1)

        ' Check video format
        For Each videoCode As String In VideoArray
            If videoCode.ToLower = formatString.ToLower Then
                Return EFormatType.Video
            End If
        Next

        ' Check image format
        For Each imageCode As String In ImageArray
            If imageCode.ToLower = formatString.ToLower Then
                Return EFormatType.Image
            End If
        Next

        Return EFormatType.NotIdentifable
    End Function

    Public Enum EFormatType
        NotIdentifable = 0
        Video = 1
        Image = 2
        Folder = 3

    End Enum
End Class
