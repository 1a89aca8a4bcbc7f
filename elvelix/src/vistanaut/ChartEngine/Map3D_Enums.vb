' Declares byte-sized enumerations for an object's coordinate reference, transparency, culling
' side and two rotation modes. The alias names add no new values: pixScreen and ClientArea both
' equal viewport_coord (2).
Namespace vistanaut.ChartEngine
Public Enum ObjCoordRef As Byte
    chart_coord = 0
    chart_refpoint = 1
    viewport_coord = 2
    ' Andere Namen, unter denen die Aufrufer dieselben Bezüge verwenden
    pixWorld = chart_coord
    pixel = chart_coord
    enuReverence_Pixel = chart_coord
    pixScreen = viewport_coord
    ClientArea = viewport_coord
    Viewport_Pixel = viewport_coord
    coreCoords = viewport_coord
End Enum
Public Enum ObjTransparency As Byte
    none = 0
    alphablend = 1
End Enum
Public Enum ObjCulling As Byte
    front_and_back = 0
    front_only = 1
    back_only = 2
End Enum
Public Enum ObjAlphaRotation As Byte
    chartNorth = 0
    chartUpDirection = 1
End Enum
Public Enum ObjGammaRotation As Byte
    verticalToChart = 0
    flatOnChart = 1
    flatOnScreen = 2
End Enum
End Namespace
