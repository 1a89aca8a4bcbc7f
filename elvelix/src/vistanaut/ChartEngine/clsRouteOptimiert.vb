' Plain data holders for an optimized route: cRouteOptimiert carries a start date, switches and
' values for constant wind and flow, and the result table aoPkt, whose rows are cRouteOpt_Punkt
' objects.
Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
    Public Class cRouteOpt_Punkt
        ' Tabellenwerte
        Public geoPos As New cGeoPos
        Public sngKurs As Single = 0.0!
        Public sngDistanz As Single = 0.0!
        Public sngVSchiff As Single = 0.0!
        Public sngKursZumWind As Single = 0.0!
        Public sngDauer As Single = 0.0!
    End Class

    Public Class cRouteOptimiert
        Public datStartDate As Date
        Public blnConstantWind As Boolean = False
        Public blnConstantFlow As Boolean = True
        ''' <summary>
        ''' Constant wind speed defaults to 2.0, while constant flow is switched on with speed and
        ''' direction 0.
        ''' </summary>
        Public sngVWindConst As Single = 2.0!
        Public sngPhiWindConst As Single = 0.0!
        Public sngVFlowConst As Single = 0.0!
        Public sngPhiFlowConst As Single = 0.0!

        ' Ergebnistabelle
        Public aoPkt() As cRouteOpt_Punkt
    End Class


End Namespace
