Namespace vistanaut.ChartEngine
''' <summary>
''' The default 0 selects vistanaut charts.
''' </summary>
Public Enum enumKartenquelle As Byte
    vistanaut = 0
    navionics = 1
    ' Namen der Aufrufer im Hauptprogramm
    eKatalog = vistanaut
    Vista = vistanaut
    eNavionics = navionics
    NAVdata = navionics
End Enum
End Namespace
