''' <summary>
''' Declares the Picture class, which has no members.
''' </summary>
Public Class Picture

End Class
