#Region "Imports"

Imports VB_Konstanten
Imports YNPDB

#End Region


''' <summary>
''' Only ok is zero; every failure code is nonzero.
''' </summary>
Public Enum enumPortOpen_Result As Byte
    ok = 0
    errorBelegt = 1
    errorSonstige = 2
    errorInvalidPort = 3
End Enum


' Statusdefinitionen für AIS-Empfang 
Public Enum enumAISDatenstatus As Integer
    ''' <summary>
    ''' Negative, so it stays distinct from an empty slot (zero).
    ''' </summary>
    enInvalidData = -1
    enNoData = 0        ' Nicht belegter AIS-Platz
    enValid_AIS = 1     ' AIS-Reflex -> Aktueller Datensatz
    OK = enNoData : Akt_Ung = enInvalidData : akt_OK = enValid_AIS  ' Namen aus frmMain.10
End Enum
