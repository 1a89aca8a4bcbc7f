Imports System.ComponentModel

''' <summary>
''' Menüknopf: Button_DK mit den ButtonMenu-Einstellungen, Menübereich und Programmzustand. Die
''' Größe folgt StandardSize mal FaktorWidth/FaktorHeight; LocationX/LocationY merken die Lage im Menü.
''' </summary>
Public Class ButtonMenu_DK
    Inherits Button_DK

    ''' <summary>
    ''' The menu area is only stored and returned here. Nothing in this class reads it to change
    ''' drawing, size or state.
    ''' </summary>
    Private udtMenuBereich As DKConst.enumMenuBereich = DKConst.enumMenuBereich.enImmer
    Private udtAktion As DKConst.enumProgrammState = DKConst.enumProgrammState.enNo
    ''' <summary>
    ''' Size.Empty means there is no base size yet, so SetSize does nothing and the control keeps
    ''' the size that the designer or the base class gave it.
    ''' </summary>
    Private szStandard As Size = Size.Empty
    ''' <summary>
    ''' With both factors at 1, setting only StandardSize gives exactly that size.
    ''' </summary>
    Private sngFaktorWidth As Single = 1
    Private sngFaktorHeight As Single = 1
    ''' <summary>
    ''' LocationX and LocationY are only stored; setting them does not move the control.
    ''' </summary>
    Private sngLocationX As Single
    Private sngLocationY As Single

#Region "Properties"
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

    <Category("Team"), Description("Grundgröße, wird mit FaktorWidth/FaktorHeight gestreckt")> _
    Public Property StandardSize() As Size
        Get
            Return szStandard
        End Get
        Set(ByVal value As Size)
            szStandard = value
            ' All three sizing setters call SetSize, so they can be assigned in any order. Once
            ' StandardSize is non-empty, the size always reflects the latest base size and
            ' factors.
            SetSize()
        End Set
    End Property

    Public Property FaktorWidth() As Single
        Get
            Return sngFaktorWidth
        End Get
        Set(ByVal value As Single)
            sngFaktorWidth = value
            SetSize()
        End Set
    End Property

    Public Property FaktorHeight() As Single
        Get
            Return sngFaktorHeight
        End Get
        Set(ByVal value As Single)
            sngFaktorHeight = value
            SetSize()
        End Set
    End Property

    Public Property LocationX() As Single
        Get
            Return sngLocationX
        End Get
        Set(ByVal value As Single)
            sngLocationX = value
        End Set
    End Property

    Public Property LocationY() As Single
        Get
            Return sngLocationY
        End Get
        Set(ByVal value As Single)
            sngLocationY = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' CInt rounds to the nearest integer, with halves going to the even neighbour. Base 45 x 25
    ''' with factors 1.5 and 0.5 gives 67.5 and 12.5, which become 68 x 12.
    ''' </summary>
    Private Sub SetSize()
        ' IsEmpty is true only while width and height are both 0. Factors set before StandardSize
        ' are therefore kept and applied when the base size arrives.
        If szStandard.IsEmpty Then Exit Sub
        Size = New Size(CInt(szStandard.Width * sngFaktorWidth), CInt(szStandard.Height * sngFaktorHeight))
    End Sub

    ''' <summary>
    ''' This mirrors the Button_DK version but reads the ButtonMenu settings keys. The mouse-over
    ''' colour still comes from the plain button setting and has no Standard flag.
    ''' </summary>
    Protected Overrides Sub SetSettings()
        If StandardBlendMode Then BlendMode = BlendModeAusText(My.Settings.ButtonMenuBlendMode)
        If StandardBorderSize Then BorderSize = My.Settings.ButtonMenuBorderSize
        If StandardBorderWidth3D Then BorderWidth3D = My.Settings.ButtonMenuBorderWidth3D
        If StandardCornerRoundness Then CornerRoundness = My.Settings.ButtonMenuCornerRoundness
        If StandardIlluminationAngle Then IlluminationAngle = My.Settings.ButtonMenuIlluminationAngle
        MouseOverColor = My.Settings.ButtonMouseOverColor
        ReadLayout()
    End Sub

    ''' <summary>
    ''' Because ReadLayout is overridable, the Button_DK constructor already dispatches here, before
    ''' this class's field initialisers run. It reads only settings and DKConst, so it does not
    ''' depend on them. Each colour passes through CheckNachtsichtColor, and SetFarben still swaps
    ''' Color1 and Color2 when InverseColors is set.
    ''' </summary>
    Public Overrides Sub ReadLayout()
        SetFarben(DKConst.CheckNachtsichtColor(My.Settings.ButtonMenuColor1), DKConst.CheckNachtsichtColor(My.Settings.ButtonMenuColor2), _
                  DKConst.CheckNachtsichtColor(My.Settings.ButtonMenuCheckedColor1), DKConst.CheckNachtsichtColor(My.Settings.ButtonMenuCheckedColor2))
    End Sub

End Class
