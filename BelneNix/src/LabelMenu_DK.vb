' Label_DK variant that only adds two stored values: a menu area, which defaults to enImmer, and a
' program-state action, which defaults to enNo. Both are overridable properties with no logic of
' their own.
Imports System.Windows.Forms

Public Class LabelMenu_DK
    Inherits BelneNix.Label_DK

    Private udtMenuBereich As DKConst.enumMenuBereich = DKConst.enumMenuBereich.enImmer
    Private udtAktion As DKConst.enumProgrammState = DKConst.enumProgrammState.enNo

    Public Overridable Property MenuBereich() As DKConst.enumMenuBereich
        Get
            Return udtMenuBereich
        End Get
        Set(ByVal Value As DKConst.enumMenuBereich)
            udtMenuBereich = Value
        End Set
    End Property

    Public Overridable Property Aktion() As DKConst.enumProgrammState
        Get
            Return udtAktion
        End Get
        Set(ByVal Value As DKConst.enumProgrammState)
            udtAktion = Value
        End Set
    End Property

End Class
