Imports GMap.NET.MapProviders
Imports GMap.NET
Imports GMap.NET.WindowsForms
Imports GMap.NET.WindowsForms.Markers
Imports GMap.NET.WindowsForms.ToolTips

Module Maps
    ''' <summary>
    ''' Each provider is created once when the module is first accessed and shared by every map
    ''' using it.
    ''' </summary>
    Public OpenTopoMap As New CustomMapProviders.OpenTopoMap
    Public BaseMap_DE As New CustomMapProviders.BaseMap_DE
    Public BaseMap_DE_BW As New CustomMapProviders.BaseMap_DE_BW
End Module
