''' <summary>
''' Two sizing modes; Scrollable is zero, so an unassigned SizeMode defaults to it.
''' </summary>
Public Enum SizeMode
    Scrollable
    RatioStretch
End Enum
