Option Strict On
Option Explicit On

''' <summary>
''' Three states, numbered 0, 1 and 2 in the order declared.
''' </summary>
Public Enum enumStatus
	enBewegung
	enOhneBewegung
	enUnklar
End Enum
