''' <summary>
''' Form1 adds no members of its own, so it behaves exactly like BrowseSessionControl.
''' </summary>
Public Class Form1
    Inherits BrowseSessionControl

End Class
