''' <summary>
''' ToolTip ALVITIA
''' </summary>
''' <remarks></remarks>
Public Class ToolTip_DK
  Inherits System.Windows.Forms.ToolTip
  Implements IColored_DKControl

  Public Sub New()
    MyBase.New()
    SetSettings()
  End Sub

  Private Sub SetSettings()
    IsBalloon = True
    ReadLayout()
  End Sub
  ''' <summary>
  ''' When True, ReadLayout uses the button colour with white text instead of the form and label
  ''' colours.
  ''' </summary>
  Private blnMenu As Boolean = False
  Public Overridable Sub ReadLayout() Implements IColored_DKControl.ReadLayout
    If blnMenu Then
      BackColor = DKConst.ButtonColor1
      ForeColor = Color.White
    Else
      BackColor = DKConst.BackColorForm
      ForeColor = DKConst.ForeColorLabel

    End If
  End Sub
  ''' <summary>
  ''' Setting it reapplies the colours at once.
  ''' </summary>
  Public Property Menu() As Boolean
    Get
      Return blnMenu
    End Get
    Set(ByVal value As Boolean)
      blnMenu = value
      ReadLayout()
    End Set
  End Property

  ''' <summary>
  ''' Colours are read again before each popup, so changes in DKConst show without recreating the
  ''' tooltip.
  ''' </summary>
  Private Sub ToolTip_DK_Popup(ByVal sender As Object, ByVal e As PopupEventArgs) Handles Me.Popup
    ReadLayout()
  End Sub
End Class
