''' <summary>
''' Zoom settings with explicit values 0 to 4, ending with Custom.
''' </summary>
Friend Enum ZoomMode
    ActualSize = 0
    FullPage = 1
    PageWidth = 2
    TwoPages = 3
    Custom = 4
End Enum
