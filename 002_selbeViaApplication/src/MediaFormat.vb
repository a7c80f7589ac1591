Friend Class MediaFormat


    Public Enum EFormatType
        NotIdentifable = 0
        Video = 1
        Image = 2
    End Enum

    ''' <summary>
    ''' Identifies the media format from file extension
    ''' </summary>
    ''' <param name="TargetPath">path to the file</param>
    Public Shared Function getFormat(ByVal TargetPath As String) As EFormatType

        Dim Ext As String
        Dim VideoExt As String() = {"avi", "mpg", "mpeg", "wmv"}
        Dim ImageExt As String() = {"gif", "jpg", "jpeg", "png", "bmp"}
        ' Takes the text after the last dot; with no dot the whole path counts as the extension.
        ' Matching ignores case, so "clip.AVI" is a video; "a.b\file" gives NotIdentifable.
        Ext = TargetPath.Substring(TargetPath.LastIndexOf(".") + 1, TargetPath.Length - TargetPath.LastIndexOf(".") - 1).ToLower

        For Each extLine As String In VideoExt
            If extLine = Ext Then
                Return EFormatType.Video
            End If
        Next
        For Each extLine As String In ImageExt
            If extLine = Ext Then
                Return EFormatType.Image
            End If
        Next
        Return EFormatType.NotIdentifable


    End Function

End Class
