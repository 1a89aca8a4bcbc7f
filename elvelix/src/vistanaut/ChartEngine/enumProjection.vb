' Two projection choices, and Mercator_Navionics is simply merc_wgs84 (0).
Namespace vistanaut.ChartEngine
Public Enum enumProjection As Byte
    merc_wgs84 = 0
    linear_grad = 1
    Mercator_Navionics = merc_wgs84
End Enum
End Namespace
