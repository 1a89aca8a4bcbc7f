Namespace vistanaut.ChartEngine
''' <summary>
''' Stored as Byte, and the default 0 means no orientation chosen.
''' </summary>
Public Enum enumKartenausrichtung As Byte
    none = 0
    north_up = 1
    course_up = 2
End Enum
End Namespace
