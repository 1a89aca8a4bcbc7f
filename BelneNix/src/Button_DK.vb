Imports System.ComponentModel
Imports TeamControls_V2

''' <summary>
''' Button_T mit Standard-Layout: Farben aus DKConst, mit den Standard-Schaltern Blendmodus, Rahmen,
''' Rundung und Lichtwinkel aus den Einstellungen. AlwaysDisabled kennzeichnet Funktionen, die diese
''' Ausgabe nicht enthält: ein solcher Knopf bleibt gesperrt.
''' </summary>
Public Class Button_DK
    Inherits TeamControls_V2.Button_T
    Implements IColored_DKControl

#Region "Felder"
    ''' <summary>
    ''' Together with OnEnabledChanged, this keeps Enabled at False for as long as the flag is set.
    ''' </summary>
    Private blnAlwaysDisabled As Boolean
    Private blnInverseColors As Boolean
    ''' <summary>
    ''' The Standard flags start True. Each True flag lets SetSettings overwrite the matching
    ''' designer value when the handle is created; a False flag keeps the designer's value.
    ''' </summary>
    Private blnStandardBlendMode As Boolean = True
    Private blnStandardBorderSize As Boolean = True
    Private blnStandardBorderWidth3D As Boolean = True
    Private blnStandardCornerRoundness As Boolean = True
    Private blnStandardIlluminationAngle As Boolean = True
#End Region

    ''' <summary>
    ''' ReadLayout is overridable, so a derived class's version already runs here, while only the
    ''' base part of the object is constructed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Font = DKTools.FontSizeAdjust(My.Settings.FontButton)
        ReadLayout()
    End Sub

#Region "Properties"
    <Category("Team"), Description("Funktion nicht in dieser Ausgabe: der Knopf bleibt immer gesperrt")> _
    Public Property AlwaysDisabled() As Boolean
        Get
            Return blnAlwaysDisabled
        End Get
        Set(ByVal value As Boolean)
            blnAlwaysDisabled = value
            ' Setting the flag back to False does not re-enable the button. Enabled stays False
            ' until it is set again.
            If value Then Enabled = False
        End Set
    End Property

    <Category("Team"), Description("Farbverlauf vertauschen")> _
    Public Property InverseColors() As Boolean
        Get
            Return blnInverseColors
        End Get
        Set(ByVal value As Boolean)
            blnInverseColors = value
            ' The colours are reapplied at once, so the swap shows without waiting for a settings
            ' reload.
            ReadLayout()
        End Set
    End Property

    ''' <summary>
    ''' This flag and the other Standard flags are read only in SetSettings, at handle creation.
    ''' Changing one later takes effect only when the handle is created again.
    ''' </summary>
    <Category("Team")> Public Property StandardBlendMode() As Boolean
        Get
            Return blnStandardBlendMode
        End Get
        Set(ByVal value As Boolean)
            blnStandardBlendMode = value
        End Set
    End Property
    <Category("Team")> Public Property StandardBorderSize() As Boolean
        Get
            Return blnStandardBorderSize
        End Get
        Set(ByVal value As Boolean)
            blnStandardBorderSize = value
        End Set
    End Property
    <Category("Team")> Public Property StandardBorderWidth3D() As Boolean
        Get
            Return blnStandardBorderWidth3D
        End Get
        Set(ByVal value As Boolean)
            blnStandardBorderWidth3D = value
        End Set
    End Property
    <Category("Team")> Public Property StandardCornerRoundness() As Boolean
        Get
            Return blnStandardCornerRoundness
        End Get
        Set(ByVal value As Boolean)
            blnStandardCornerRoundness = value
        End Set
    End Property
    <Category("Team")> Public Property StandardIlluminationAngle() As Boolean
        Get
            Return blnStandardIlluminationAngle
        End Get
        Set(ByVal value As Boolean)
            blnStandardIlluminationAngle = value
        End Set
    End Property
#End Region

#Region "Layout"
    ''' <summary>
    ''' Die Standardwerte werden beim Anlegen des Handles gesetzt, also nach den Designer-Werten.
    ''' </summary>
    Private Sub Button_DK_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        ' HandleCreated is raised again whenever the handle is recreated, so the settings are
        ' reapplied then as well.
        SetSettings()
    End Sub

    ''' <summary>
    ''' ButtonMenu_DK overrides this with its own settings keys. The final ReadLayout call
    ''' dispatches to the override, so the colours match the button kind.
    ''' </summary>
    Protected Overridable Sub SetSettings()
        If blnStandardBlendMode Then BlendMode = BlendModeAusText(My.Settings.ButtonBlendMode)
        If blnStandardBorderSize Then BorderSize = My.Settings.ButtonBorderSize
        If blnStandardBorderWidth3D Then BorderWidth3D = My.Settings.ButtonBorderWidth3D
        If blnStandardCornerRoundness Then CornerRoundness = My.Settings.ButtonCornerRoundness
        If blnStandardIlluminationAngle Then IlluminationAngle = My.Settings.ButtonIlluminationAngle
        MouseOverColor = My.Settings.ButtonMouseOverColor
        ReadLayout()
    End Sub

    ''' <summary>
    ''' The parse ignores case, so "angle" yields Angle. Any exception, for example from Nothing, an
    ''' empty string or an unknown name, yields Angle instead of failing.
    ''' </summary>
    Protected Shared Function BlendModeAusText(ByVal strMode As String) As ControlPaint.enmBlendMode
        Try
            Return CType([Enum].Parse(GetType(ControlPaint.enmBlendMode), strMode, True), ControlPaint.enmBlendMode)
        Catch ex As Exception
            Return ControlPaint.enmBlendMode.Angle
        End Try
    End Function

    ''' <summary>
    ''' Setzt die Farben; InverseColors vertauscht Color1 und Color2.
    ''' </summary>
    Protected Sub SetFarben(ByVal col1 As Color, ByVal col2 As Color, ByVal colChecked1 As Color, ByVal colChecked2 As Color)
        ' For example, col1 red and col2 blue with InverseColors give Color1 blue and Color2 red.
        ' The checked colours are never swapped.
        If blnInverseColors Then
            Color1 = col2 : Color2 = col1
        Else
            Color1 = col1 : Color2 = col2
        End If
        CheckedColor1 = colChecked1
        CheckedColor2 = colChecked2
        ' ForeColor is replaced only while the inherited StandardForeColor is True.
        If StandardForeColor Then ForeColor = DKConst.ForeColorLabel
        ' Invalidate makes the next paint use the new colours.
        Invalidate()
    End Sub

    Public Overridable Sub ReadLayout() Implements IColored_DKControl.ReadLayout
        ' These are the default button colours; ButtonMenu_DK replaces them with the menu colours.
        SetFarben(DKConst.ButtonColor1, DKConst.ButtonColor2, DKConst.ButtonCheckedColor1, DKConst.ButtonCheckedColor2)
    End Sub
#End Region

    ''' <summary>
    ''' Ein AlwaysDisabled-Knopf lässt sich nicht freigeben.
    ''' </summary>
    Protected Overrides Sub OnEnabledChanged(ByVal ea As EventArgs)
        ' Setting Enabled to False inside this handler raises EnabledChanged again. On that nested
        ' call Enabled is False, so the base handler runs once, for the disabled state only.
        ' Listeners never see the button enabled.
        If blnAlwaysDisabled AndAlso Enabled Then
            Enabled = False
            Exit Sub
        End If
        MyBase.OnEnabledChanged(ea)
    End Sub

End Class
