' Byte codes 0–3 for the boat type. Segelyacht and scSegel_Yacht both equal segel (1), and
' scFahr_Yacht equals segel_motor (3).
Namespace vistanaut.ChartEngine
Public Enum enumSchifftyp As Byte
    none = 0
    segel = 1
    motor = 2
    segel_motor = 3
    ' Namen der Aufrufer im Hauptprogramm
    Unbekannt = none
    Segelyacht = segel
    MotorYacht = motor
    scSegel_Yacht = segel
    scMotor_Yacht = motor
    scFahr_Yacht = segel_motor
End Enum
End Namespace
