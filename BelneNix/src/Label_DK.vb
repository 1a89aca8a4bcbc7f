' Label that applies the program's standard look: a transparent background, the label font from
' settings (passed through DKTools.FontSizeAdjust) and the label foreground colour. SetSettings
' applies these in the constructor and again on HandleCreated. Each Standard flag is True by
' default, and clearing one lets the label keep its own value for that property. ReadLayout sets
' only the foreground colour and is the member required by IColored_DKControl.
Imports System.Drawing
Imports System.Windows.Forms

Public Class Label_DK
    Inherits System.Windows.Forms.Label
    Implements IColored_DKControl

    Private blnStandardFont As Boolean = True
    Private blnStandardForeColor As Boolean = True
    Private blnStandardBackColor As Boolean = True
    Private blnSizeAdjusted As Boolean = False

    Private parentForm As Form
    Private sngScaleFactor As Single = 1

    ''' <summary>
    ''' The handle is created after construction, so this second pass also applies any flag changes
    ''' made after construction, such as designer-set properties.
    ''' </summary>
    Private Sub Label_EvdaTra_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        SetSettings()
    End Sub

    Public Sub New()
        parentForm = Me.FindForm()
        sngScaleFactor = 1

        If blnStandardFont = False Then Font = DKTools.FontSizeAdjust(Font)
        SetSettings()

    End Sub

    Private Sub SetSettings()
        If blnStandardBackColor Then BackColor = Color.Transparent
        If blnStandardFont Then Font = DKTools.FontSizeAdjust(My.Settings.FontLabel)
        ReadLayout()
    End Sub
    ''' <summary>
    ''' Overridable so subclasses can extend the colour refresh; callers holding only the interface
    ''' reach it without reapplying font or background.
    ''' </summary>
    Public Overridable Sub ReadLayout() Implements IColored_DKControl.ReadLayout
        If blnStandardForeColor Then ForeColor = DKConst.ForeColorLabel
    End Sub

    Public Property StandardFont() As Boolean
        Get
            Return blnStandardFont
        End Get
        Set(ByVal value As Boolean)
            blnStandardFont = value
        End Set
    End Property

    Public Property StandardForeColor() As Boolean
        Get
            Return blnStandardForeColor
        End Get
        Set(ByVal value As Boolean)
            blnStandardForeColor = value
        End Set
    End Property

    Public Property StandardBackColor() As Boolean
        Get
            Return blnStandardBackColor
        End Get
        Set(ByVal value As Boolean)
            blnStandardBackColor = value
        End Set
    End Property
End Class
