''' <summary>
''' A bordered menu-area panel whose background is picked by its Typ, not by callers: the menu-area
''' color, the edit color, or a container shade that DKTools.ConvertToContainerColor derives from
''' the menu color. Assigning Typ recolors at once through ReadLayout. When the handle is created,
''' SetSettings applies the configured border width and recolors again.
''' </summary>
Public Class PanelMenu_DK
    Inherits TeamControls_V2.Panel_T
    Implements IColored_DKControl

    Private udtTyp As enumTyp

    Private Sub SetSettings()

        MyBase.BorderWidth = My.Settings.MenuAreaLineWidth
        ReadLayout()
    End Sub

    ''' <summary>
    ''' Hides the base BackColor. Both the getter and setter map Typ to a color, so setting any
    ''' value with Typ enWorkArea still stores DKConst.BackColorEdit. Through a base-class reference
    ''' the ordinary BackColor is used instead.
    ''' </summary>
    Public Overloads Property BackColor As System.Drawing.Color
        Get
            Select Case udtTyp
                Case enumTyp.enNo :
                    Return DKConst.MenuAreaBackColor
                Case enumTyp.enWorkArea : Return DKConst.BackColorEdit
                Case enumTyp.enContainer
                    Return DKTools.ConvertToContainerColor(DKConst.MenuAreaBackColor)
            End Select
        End Get
        Set(value As System.Drawing.Color)
            Select Case udtTyp
                Case enumTyp.enNo :
                    MyBase.BackColor = DKConst.MenuAreaBackColor
                Case enumTyp.enWorkArea :
                    MyBase.BackColor = DKConst.BackColorEdit
                Case enumTyp.enContainer
                    MyBase.BackColor = DKTools.ConvertToContainerColor(DKConst.MenuAreaBackColor)
            End Select
        End Set
    End Property

    Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
        MyBase.BorderColor = DKConst.MenuAreaLineColor

        ' The same Typ-to-color mapping as the BackColor property, written straight to the base
        ' property.
        Select Case udtTyp
            Case enumTyp.enNo
                MyBase.BackColor = DKConst.MenuAreaBackColor
            Case enumTyp.enWorkArea
                MyBase.BackColor = DKConst.BackColorEdit
            Case enumTyp.enContainer
                MyBase.BackColor = DKTools.ConvertToContainerColor(DKConst.MenuAreaBackColor)
        End Select
    End Sub

    Private Sub PanelMenu_DK_HandleCreated(sender As Object, e As EventArgs) Handles Me.HandleCreated
        SetSettings()

    End Sub


    ''' <summary>
    ''' Only three distinct values exist, and every extra name is an alias of enNo, so any of them
    ''' gives the plain menu-area color.
    ''' </summary>
    Public Enum enumTyp
        enNo
        enWorkArea
        enContainer
        ' Namen aus den Designern der Aufrufer: Menüfarbe
        Standard = enNo
        Normal = enNo
        Menu = enNo
        NoHeader = enNo
        Karte = enNo
        MenuItemBox = enNo
        Rand3D = enNo
        Rechteckig = enNo
        Farbe = enNo
        menuA = enNo
        panChart = enNo
        std = enNo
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


    ''' <summary>
    ''' Sets the default without calling ReadLayout, so colors first appear when Typ is assigned or
    ''' the handle is created.
    ''' </summary>
    Public Sub New()
        udtTyp = enumTyp.enNo

    End Sub


End Class
