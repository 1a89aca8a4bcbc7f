Option Strict Off
Option Explicit On

Imports elvelix.vistanaut.VistaCore

Namespace vistanaut.ChartEngine
	''' <summary>
	''' Alarm zone point model with no state of its own. Dispose only forwards to the base.
	''' </summary>
	Public Class cModelAlarmZonePunkt
		Inherits c3DObjekt
		
		Public Overrides Sub Dispose()
			MyBase.Dispose()
		End Sub
	End Class
End Namespace
