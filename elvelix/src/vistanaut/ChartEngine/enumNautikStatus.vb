' Byte codes 0–5 for a nautical status. Motorfahrt and Segelfahrt both equal fahrt (1), so the two
' cannot be told apart.
Namespace vistanaut.ChartEngine
Public Enum enumNautikStatus As Byte
    none = 0
    fahrt = 1
    ankern = 2
    warten = 3
    liegen = 4
    sonstiges = 5
    ' Namen der Aufrufer im Hauptprogramm
    Unbekannt = none
    Motorfahrt = fahrt
    Segelfahrt = fahrt
    Anker = ankern
    Festgemacht = liegen
End Enum
End Namespace
