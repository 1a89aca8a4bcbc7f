' Movement status values; the last three members are aliases for the first three.
Option Strict On
Option Explicit On

Public Enum enumStatus
	enBewegung
	enOhneBewegung
	enUnklar
	enumStatus_InBewegung = enBewegung
	enumStatus_VorAnker = enOhneBewegung
	enumStatus_Unbekannt = enUnklar
End Enum
