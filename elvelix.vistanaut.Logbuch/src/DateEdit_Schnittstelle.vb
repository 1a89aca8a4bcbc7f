''' <summary>
''' Declares one method that passes a Date to the implementing class.
''' </summary>
Public Interface DateEdit_Schnittstelle
    Sub OMS12_to_Fahrplan(ByVal parOMS12_Fahrplan As Date)

End Interface
