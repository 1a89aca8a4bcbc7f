''' <summary>
''' A general bordered panel colored from the DKConst scheme by its Typ: the form color, the edit
''' color, or a container shade derived from the form color. Assigning Typ recolors immediately
''' through ReadLayout. Handle creation applies a fixed border width of 2 and a size-adjusted edit
''' font before recoloring. BackColor hides the base property and always resolves to the Typ color,
''' whatever value is assigned.
''' </summary>
Public Class Panel_DK
    Inherits TeamControls_V2.Panel_T
    Implements IColored_DKControl

    Private udtTyp As enumTyp
    Public Sub New()
        udtTyp = enumTyp.enNo
    End Sub

    ''' <summary>
    ''' Browsable(True) makes the property visible in the designer's property grid, while its value
    ''' is simply forwarded to the base class.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Overrides Property ImageTransparentColor() As System.Drawing.Color
        Get
            Return MyBase.ImageTransparentColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            MyBase.ImageTransparentColor = value
        End Set
    End Property

    ''' <summary>
    ''' Works like the menu panel's BackColor but starts from the form color, so for example
    ''' enContainer yields ConvertToContainerColor(DKConst.BackColorForm).
    ''' </summary>
    Public Overloads Property BackColor As System.Drawing.Color
        Get
            Select Case udtTyp
                Case enumTyp.enNo : Return DKConst.BackColorForm
                Case enumTyp.enWorkArea : Return DKConst.BackColorEdit
                Case enumTyp.enContainer : Return DKTools.ConvertToContainerColor(DKConst.BackColorForm)
            End Select
        End Get
        Set(value As System.Drawing.Color)
            Select Case udtTyp
                Case enumTyp.enNo : MyBase.BackColor = DKConst.BackColorForm
                Case enumTyp.enWorkArea : MyBase.BackColor = DKConst.BackColorEdit
                Case enumTyp.enContainer : MyBase.BackColor = DKTools.ConvertToContainerColor(DKConst.BackColorForm)
            End Select
        End Set
    End Property
    ''' <summary>
    ''' NonStandard, OuterPanel and Rahmen_Kopfdaten map to enContainer and every other alias maps
    ''' to enNo, so no alias selects enWorkArea.
    ''' </summary>
    Public Enum enumTyp
        enNo
        enWorkArea
        enContainer
        ' Namen aus den Designern der Aufrufer: Formularfarbe bzw. abgesetzter Container
        Standard = enNo
        enStandard = enNo
        typStandard = enNo
        standart = enNo
        Normal = enNo
        panNone = enNo
        ohne = enNo
        ohne_Farbverlauf = enNo
        trnsp = enNo
        panel = enNo
        Farbe = enNo
        Beveled_DoubleGradient = enNo
        NonStandard = enContainer
        OuterPanel = enContainer
        Rahmen_Kopfdaten = enContainer
    End Enum

    Public Property Typ As enumTyp
        Get
            Return udtTyp
        End Get
        Set(value As enumTyp)
            udtTyp = value
            ReadLayout()
        End Set
    End Property


    Private Sub Panel_DK_HandleCreated(sender As Object, e As EventArgs) Handles MyBase.HandleCreated
        SetSetting()

    End Sub

    Private Sub SetSetting()
        MyBase.BorderWidth = 2
        ' The edit font goes through DKTools.FontSizeAdjust first, unlike the other controls here,
        ' which take the settings font unchanged.
        Me.Font = DKTools.FontSizeAdjust(My.Settings.FontEdit)

        ReadLayout()
    End Sub

    Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
        Me.ForeColor = DKConst.ForeColorEdit

        ' The border uses the label foreground color rather than a dedicated line color.
        BorderColor = DKConst.ForeColorLabel

        Select Case udtTyp
            Case enumTyp.enNo : MyBase.BackColor = DKConst.BackColorForm
            Case enumTyp.enWorkArea : MyBase.BackColor = DKConst.BackColorEdit
            Case enumTyp.enContainer : MyBase.BackColor = DKTools.ConvertToContainerColor(DKConst.BackColorForm)
        End Select
    End Sub

End Class
