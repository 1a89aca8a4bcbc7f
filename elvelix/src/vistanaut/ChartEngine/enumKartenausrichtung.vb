Namespace vistanaut.ChartEngine
''' <summary>
''' Stored as Byte, and the default 0 means no orientation chosen.
''' </summary>
Public Enum enumKartenausrichtung As Byte
    none = 0
    north_up = 1
    course_up = 2
    ' Namen der Aufrufer im Hauptprogramm; caGPS lässt die Drehung frei
    caGPS = none
    caNorth = north_up
    caCourse = course_up
End Enum
End Namespace
