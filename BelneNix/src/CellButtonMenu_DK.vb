''' <summary>
''' Zellen-Menüknopf (CellButton_T) mit Menübereich und Programmzustand wie ButtonMenu_DK.
''' </summary>
Public Class CellButtonMenu_DK
    Inherits TeamControls_V2.CellButton_T

    ''' <summary>
    ''' The defaults enImmer and enNo match ButtonMenu_DK. Both values are only stored and returned,
    ''' with no effect on this cell button.
    ''' </summary>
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
