' A bordered panel with its own title strip that can be dragged by the title, zoomed in steps,
' collapsed to the title height, pinned, and closed. The constructor builds the title panel with
' five buttons and a label, applies the colors, and lays out the left-hand zoom buttons. The
' right-hand buttons are placed from the right edge whenever the title or one of those buttons
' resizes. Zoom, Minimize, MinimizeAlways and IgnoreZoom all resize the control and share sngZoom,
' sngWidth0 and intLastHeight. Mouse events on the label are shifted into title coordinates and
' passed to the title handlers, so dragging works from either.
Imports TeamControls_V2
Imports wpdf
Imports TeamKernel.TeamTools
Imports TeamKernel.TeamFiles

Public Class PanelMenuMove_DK
    Inherits Panel_T
    Implements IColored_DKControl

    ''' <summary>
    ''' Handlers set blnCancel to True to keep the panel visible, because btnClose_Click copies the
    ''' final value into Visible and it starts as False.
    ''' </summary>
    Public Delegate Sub CloseEventHandler(ByRef blnCancel As Boolean)
    Public Delegate Sub MoveEndEventHandler()
    Public Delegate Sub TitelDoubleClickEventHandler()
    Public Delegate Sub FixChangeEventHandler()

    Public Event Close As CloseEventHandler
    Public Event MoveEnd As MoveEndEventHandler
    Public Event TitelDoubleClick As TitelDoubleClickEventHandler
    Public Event FixChange As FixChangeEventHandler

    ''' <summary>
    ''' True from a left press on a moveable title until the next left release; MouseMove drags only
    ''' while it is set.
    ''' </summary>
    Private blnMove As Boolean = False
    ''' <summary>
    ''' dx and dy hold the press point in title coordinates, and MouseMove shifts the panel by the
    ''' difference from it.
    ''' </summary>
    Private dx As Integer
    Private dy As Integer
    Private blnMoveable As Boolean = True
    Private blnCloseBox As Boolean = True
    Private blnZoomPlusBox As Boolean = True
    Private blnZoomMinusBox As Boolean = True
    Private blnMinMaxBox As Boolean = True
    Private blnFixBox As Boolean = False
    ''' <summary>
    ''' Default zoom range is 1 to 3 in steps of 0.2; ZoomPlus and ZoomMinus clamp to this range,
    ''' while the Zoom property itself does not.
    ''' </summary>
    Private sngZoomStep As Single = 0.2
    Private sngZoomMin As Single = 1
    Private sngZoomMax As Single = 3
    Private sngZoom As Single = 1
    Private sngStandardZoom As Single = 1
    ''' <summary>
    ''' Zoom saved when Moveable is switched off; 0 means nothing has been saved, and StandardZoom
    ''' is used instead.
    ''' </summary>
    Private sngRestoreZoom As Single = 0
    Private blnMinimize As Boolean = False
    Private blnMinimizeAlways As Boolean = False
    Private blnTitelBar As Boolean = True
    ''' <summary>
    ''' Expanded height saved when the panel collapses; it stays 0 until the first collapse, which
    ''' HeightOrig relies on.
    ''' </summary>
    Private intLastHeight As Integer
    ''' <summary>
    ''' Unscaled title height; the title strip itself is sized with this value times
    ''' sngHeightFaktor.
    ''' </summary>
    Private cintTitelHeight As Integer = 24
    Private blnInit As Boolean = True
    Private blnIgnoreZoom As Boolean = False
    Private blnFix As Boolean = False
    ''' <summary>
    ''' Width the panel has at zoom 1; Zoom sets Width to this times the requested zoom, and
    ''' OnResize keeps it current.
    ''' </summary>
    Private sngWidth0 As Single

    Sub New()
        MyBase.New()

        Me.panTitel = New Panel_T
        Me.btnClose = New ButtonMenu_DK
        Me.btnZoomPlus = New ButtonMenu_DK
        Me.btnZoomMinus = New ButtonMenu_DK
        Me.btnMinMax = New ButtonMenu_DK
        Me.btnFix = New ButtonMenu_DK
        Me.lblText = New Label_DK

        'panTitel
        With Me.panTitel
            .ImageTransparentColor = System.Drawing.Color.Transparent
            .Location = New System.Drawing.Point(0, 0)
            .Name = "panTitel"
            ' At a height factor of 1 the title strip is 24 high.
            .Size = New System.Drawing.Size(146, cintTitelHeight * DKConst.sngHeightFaktor)
        End With

        'btnClose
        With Me.btnClose
            .Aktion = DKConst.enumProgrammState.enNo
            .BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.bm27
            .BorderWidth3D = 4
            .CornerRoundness = 0
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .Font = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Navy
            .IlluminationAngle = 85
            .Image = My.Resources.CloseKlein
            .ImageTransparentColor = System.Drawing.Color.Magenta
            .ImageChecked = Nothing
            .InverseColors = False
            ' Every button starts at the same spot; SetPosButtonsRight and SetPosButtonsLeft give
            ' each its real position later.
            .Location = New System.Drawing.Point(135, 1 * DKConst.sngHeightFaktor)
            .MenuBereich = DKConst.enumMenuBereich.enImmer
            .MenuElement = False
            .Name = "btnClose"
            .Opacity = 100
            .OpacityOnChecked = 100
            .OpacityOnMouseMove = 100
            ' The close button is square with a side of title height minus 2, so 22 by 22 at a
            ' factor of 1.
            .Size = New Size((cintTitelHeight - 2) * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardSize = New System.Drawing.Size((cintTitelHeight - 2) * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardBlendMode = True
            .StandardBorderSize = False
            .StandardBorderWidth3D = False
            .StandardCornerRoundness = False
            .StandardForeColor = False
            .StandardIlluminationAngle = False
        End With
        Me.panTitel.Controls.Add(Me.btnClose)


        'btnZoomPlus
        With Me.btnZoomPlus
            .Aktion = DKConst.enumProgrammState.enNo
            .BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.bm27
            .BorderWidth3D = 4
            .CornerRoundness = 0
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .Font = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Navy
            .IlluminationAngle = 85
            .Image = My.Resources.ZoomPlus
            .ImageTransparentColor = System.Drawing.Color.Magenta
            .ImageChecked = Nothing
            .InverseColors = False
            .Location = New System.Drawing.Point(135, 1 * DKConst.sngHeightFaktor)
            .MenuBereich = DKConst.enumMenuBereich.enImmer
            .MenuElement = False
            .Name = "btnZoomPlus"
            .Opacity = 100
            .OpacityOnChecked = 100
            .OpacityOnMouseMove = 100
            .Size = New Size(14 * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardSize = New System.Drawing.Size(14 * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardBlendMode = True
            .StandardBorderSize = False
            .StandardBorderWidth3D = False
            .StandardCornerRoundness = False
            .StandardForeColor = False
            .StandardIlluminationAngle = False
        End With
        Me.panTitel.Controls.Add(Me.btnZoomPlus)


        'btnZoomMinus
        With Me.btnZoomMinus
            .Aktion = DKConst.enumProgrammState.enNo
            .BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.bm27
            .BorderWidth3D = 4
            .CornerRoundness = 0
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .Font = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Navy
            .IlluminationAngle = 85
            .Image = My.Resources.ZoomMinus
            .ImageTransparentColor = System.Drawing.Color.Magenta
            .ImageChecked = Nothing
            .InverseColors = False
            .Location = New System.Drawing.Point(135, 1 * DKConst.sngHeightFaktor)
            .MenuBereich = DKConst.enumMenuBereich.enImmer
            .MenuElement = False
            .Name = "btnZoomMinus"
            .Opacity = 100
            .OpacityOnChecked = 100
            .OpacityOnMouseMove = 100
            .Size = New Size(14 * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardSize = New Size(14 * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardBlendMode = True
            .StandardBorderSize = False
            .StandardBorderWidth3D = False
            .StandardCornerRoundness = False
            .StandardForeColor = False
            .StandardIlluminationAngle = False
        End With
        Me.panTitel.Controls.Add(Me.btnZoomMinus)


        'btnMinMax
        With Me.btnMinMax
            .Aktion = DKConst.enumProgrammState.enNo
            .BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.bm27
            .BorderWidth3D = 4
            .CornerRoundness = 0
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .Font = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Navy
            .IlluminationAngle = 85
            .Image = My.Resources.Min
            .ImageTransparentColor = System.Drawing.Color.Magenta
            .ImageChecked = Nothing
            .InverseColors = False
            .Location = New System.Drawing.Point(135, 1 * DKConst.sngHeightFaktor)
            .MenuBereich = DKConst.enumMenuBereich.enImmer
            .MenuElement = False
            .Name = "btnMinMax"
            .Opacity = 100
            .OpacityOnChecked = 100
            .OpacityOnMouseMove = 100
            .Size = New Size(18 * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardSize = New Size(18 * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardBlendMode = True
            .StandardBorderSize = False
            .StandardBorderWidth3D = False
            .StandardCornerRoundness = False
            .StandardForeColor = False
            .StandardIlluminationAngle = False
        End With
        Me.panTitel.Controls.Add(Me.btnMinMax)


        'btnFix
        With Me.btnFix
            .Aktion = DKConst.enumProgrammState.enNo
            .BlendMode = TeamControls_V2.ControlPaint.enmBlendMode.bm27
            .BorderWidth3D = 4
            .CornerRoundness = 0
            ' A check button; its CheckedChange event is handled by btnFix_CheckedChange, which
            ' drives the Fix property.
            .CheckButton = True
            .FlatStyle = System.Windows.Forms.FlatStyle.Flat
            .Font = New System.Drawing.Font("Arial", 12, System.Drawing.FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Navy
            .IlluminationAngle = 85
            .ImageTransparentColor = System.Drawing.Color.Magenta
            .ImageChecked = Nothing
            .Image = My.Resources.Fix
            .InverseColors = False
            .Location = New System.Drawing.Point(135, 1 * DKConst.sngHeightFaktor)
            .MenuBereich = DKConst.enumMenuBereich.enImmer
            .MenuElement = False
            .Name = "btnDefault"
            .Opacity = 100
            .OpacityOnChecked = 100
            .OpacityOnMouseMove = 100
            .Size = New Size(18 * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardSize = New Size(18 * DKConst.sngWidthFaktor, (cintTitelHeight - 2) * DKConst.sngHeightFaktor)
            .StandardBlendMode = True
            .StandardBorderSize = False
            .StandardBorderWidth3D = False
            .StandardCornerRoundness = False
            .StandardForeColor = False
            .StandardIlluminationAngle = False
        End With
        Me.panTitel.Controls.Add(Me.btnFix)


        'Label
        With Me.lblText
            .StandardFont = False
            .Font = New Font(.Font.FontFamily, 7, .Font.Style)
            .StandardForeColor = False
            .ForeColor = Color.White
            .Left = 2
            .SendToBack()
            .Name = "lblText"
            .Text = ""
            .AutoSize = False
            .TextAlign = ContentAlignment.MiddleLeft
        End With
        Me.panTitel.Controls.Add(Me.lblText)

        'Panel 
        Me.Controls.Add(panTitel)
        Me.Name = "clsPanel"
        Me.Size = New System.Drawing.Size(146, 154)

        ' Colors are applied before the left side is laid out; the right side is laid out by the
        ' Resize handler when the title strip gets its width.
        SetSettings()
        SetPosButtonsLeft()
        ' Records the starting width as the zoom-1 width, since sngZoom is still 1 here.
        sngWidth0 = Me.Width
        blnInit = False
    End Sub

    Private Sub SetSettings()
        ReadLayout()
    End Sub

    ''' <summary>
    ''' Copies the menu-area border and back colors; the title gets a back color from
    ''' Color_Abdunkeln on the line color with 20. OnHandleCreated calls it again once the window
    ''' handle exists.
    ''' </summary>
    Public Sub ReadLayout() Implements IColored_DKControl.ReadLayout
        MyBase.BorderWidth = DKConst.MenuAreaLineWidth
        MyBase.BorderColor = DKConst.MenuAreaLineColor
        MyBase.BackColor = DKConst.MenuAreaBackColor
        Me.panTitel.BackColor = Color_Abdunkeln(DKConst.MenuAreaLineColor, 20)
        Me.panTitel.BorderColor = MyBase.BorderColor
        Me.panTitel.BorderStyle = MyBase.BorderStyle
    End Sub

#Region "Properties"

    Public Property Moveable() As Boolean
        Get
            Return blnMoveable
        End Get
        Set(ByVal Value As Boolean)
            blnMoveable = Value
            If Not blnMoveable Then
                ' Expands the panel before zooming and collapses it again afterwards, so the zoom
                ' scales the full height and not the collapsed one.
                Dim blnMin As Boolean = Me.Minimize
                If blnMin Then Me.Minimize = False
                ' Saves the current zoom so that switching Moveable back on can restore it.
                sngRestoreZoom = sngZoom
                Me.Zoom = 1
                If blnMin Then Me.Minimize = True
            Else
                ' sngRestoreZoom is 0 only if Moveable has never been switched off, so
                ' StandardZoom is used then.
                If sngRestoreZoom > 0 Then
                    Me.Zoom = sngRestoreZoom
                Else
                    Me.Zoom = StandardZoom
                End If
            End If
            ' While not moveable the zoom buttons are hidden; otherwise their visibility comes
            ' from the stored ZoomPlusBox and ZoomMinusBox flags.
            If blnMoveable Then
                Me.ZoomMinusBox = blnZoomMinusBox
                Me.ZoomPlusBox = blnZoomPlusBox
            Else
                btnZoomMinus.Visible = False
                btnZoomPlus.Visible = False
            End If
            SetPosButtonsLeft()
        End Set
    End Property

    Public Property CloseBox() As Boolean
        Get
            Return blnCloseBox
        End Get
        Set(ByVal Value As Boolean)
            blnCloseBox = Value
            btnClose.Visible = blnCloseBox
            SetPosButtonsRight()
        End Set
    End Property

    Public Property ZoomPlusBox() As Boolean
        Get
            Return blnZoomPlusBox
        End Get
        Set(ByVal Value As Boolean)
            blnZoomPlusBox = Value
            btnZoomPlus.Visible = blnZoomPlusBox
            SetPosButtonsLeft()
        End Set
    End Property

    Public Property ZoomMinusBox() As Boolean
        Get
            Return blnZoomMinusBox
        End Get
        Set(ByVal Value As Boolean)
            blnZoomMinusBox = Value
            btnZoomMinus.Visible = blnZoomMinusBox
            SetPosButtonsLeft()
        End Set
    End Property

    Public Property ZoomMin() As Single
        Get
            Return sngZoomMin
        End Get
        Set(ByVal Value As Single)
            sngZoomMin = Value
            ' Minus stays enabled only if one full step down remains at or above the minimum: zoom
            ' 1.4, step 0.2, min 1 gives 1.2, so it is enabled.
            btnZoomMinus.Enabled = (sngZoomMin <= (sngZoom - sngZoomStep))
        End Set
    End Property

    Public Property ZoomMax() As Single
        Get
            Return sngZoomMax
        End Get
        Set(ByVal Value As Single)
            sngZoomMax = Value
            ' Plus stays enabled only if one full step up remains at or below the maximum.
            btnZoomPlus.Enabled = (sngZoomMax >= (sngZoom + sngZoomStep))
        End Set
    End Property

    Public Property ZoomStep() As Single
        Get
            Return sngZoomStep
        End Get
        Set(ByVal Value As Single)
            sngZoomStep = Value
            btnZoomMinus.Enabled = (sngZoomMin <= (sngZoom - sngZoomStep))
            btnZoomPlus.Enabled = (sngZoomMax >= (sngZoom + sngZoomStep))
        End Set
    End Property

    Public Property StandardZoom() As Single
        Get
            Return sngStandardZoom
        End Get
        Set(ByVal Value As Single)
            sngStandardZoom = Value
            ' The value is clamped into the current range, for example 5 with max 3 becomes 3; the
            ' clamp uses the limits as they are now, so set ZoomMin and ZoomMax first.
            sngStandardZoom = Math.Min(sngStandardZoom, sngZoomMax)
            sngStandardZoom = Math.Max(sngStandardZoom, sngZoomMin)
        End Set
    End Property

    Public Property MinMaxBox() As Boolean
        Get
            Return blnMinMaxBox
        End Get
        Set(ByVal Value As Boolean)
            blnMinMaxBox = Value
            btnMinMax.Visible = blnMinMaxBox
            SetPosButtonsRight()
        End Set
    End Property

    Public Property FixBox() As Boolean
        Get
            Return blnFixBox
        End Get
        Set(ByVal Value As Boolean)
            blnFixBox = Value
            btnFix.Visible = blnFixBox
            SetPosButtonsRight()
        End Set
    End Property

    Public Property TitelBar() As Boolean
        Get
            Return blnTitelBar
        End Get
        Set(ByVal Value As Boolean)
            blnTitelBar = Value
            ' Only hides the title strip; the panel size and the saved heights stay unchanged.
            panTitel.Visible = blnTitelBar
        End Set
    End Property

    Public ReadOnly Property TitelHeight() As Integer
        Get
            Return cintTitelHeight * DKConst.sngHeightFaktor
        End Get
    End Property

    Public Overrides Property BorderWidth() As Integer
        Get
            Return MyBase.BorderWidth
        End Get
        Set(ByVal value As Integer)
            MyBase.BorderWidth = value
            ' The title border is one thinner than the panel border but never below 1: 3 gives 2,
            ' and 1 gives 1.
            panTitel.BorderWidth = Math.Max(value - 1, 1)
        End Set
    End Property

    <System.ComponentModel.Browsable(True)> Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal strValue As String)
            MyBase.Text = strValue
            ' The label is hidden when the text is empty.
            lblText.Visible = (MyBase.Text.Length <> 0)
            lblText.Text = MyBase.Text
        End Set
    End Property

    Public Property IgnoreZoom() As Boolean
        Get
            Return blnIgnoreZoom
        End Get
        Set(ByVal Value As Boolean)
            blnIgnoreZoom = Value
            ' Returns to zoom 1 directly: zoom 2 gives factor 0.5, so width 292 becomes 146 and
            ' the part below the title is halved. sngZoom is set to 1 first, so OnResize then
            ' records the new width as sngWidth0.
            If blnIgnoreZoom Then
                Dim sngFactor As Single = 1 / sngZoom
                sngZoom = 1
                With Me
                    .Height = CInt((.Height - cintTitelHeight) * sngFactor) + cintTitelHeight
                    .Width = .Width * sngFactor
                End With
                btnZoomMinus.Enabled = False
                btnZoomPlus.Enabled = False
                btnZoomMinus.Visible = False
                btnZoomPlus.Visible = False
                SetPosButtonsLeft()
            Else
                ' Re-applies the current zoom now that the flag is off, then restores the zoom
                ' button visibility from the stored flags.
                Me.Zoom = Me.Zoom
                Me.ZoomMinusBox = blnZoomMinusBox
                Me.ZoomPlusBox = blnZoomPlusBox
            End If
            ' While the flag is True, Zoom exits at once and this line does nothing; in the False
            ' branch it leaves the zoom at 1.
            Me.Zoom = 1
        End Set
    End Property

    Public Property Zoom() As Single
        Get
            Return sngZoom
        End Get
        Set(ByVal Value As Single)
            Dim sngFactor As Single

            ' Nothing is resized while IgnoreZoom is on.
            If blnIgnoreZoom Then Exit Property
            ' The factor is the ratio of new to old width, so the result depends only on sngWidth0
            ' and Value. With sngWidth0 146, width 175 and Value 1.4, the factor is about 1.168
            ' and the width becomes about 204. The height below the title grows by the same
            ' factor.
            sngFactor = (sngWidth0 / Me.Width) * Value
            ' sngZoom must be set before Width changes, because the resulting OnResize divides the
            ' new width by sngZoom to update sngWidth0.
            sngZoom = Value
            Me.Width = Me.Width * sngFactor
            Me.Height = CInt((Me.Height - cintTitelHeight) * sngFactor) + cintTitelHeight
            btnZoomMinus.Enabled = (sngZoomMin <= (sngZoom - sngZoomStep))
            btnZoomPlus.Enabled = (sngZoomMax >= (sngZoom + sngZoomStep))
        End Set
    End Property

    Public Property MinimizeAlways() As Boolean
        Get
            Return blnMinimizeAlways
        End Get
        Set(ByVal Value As Boolean)
            ' Acts only on an actual change; if the panel is already minimized, its height is left
            ' alone.
            If Not (blnMinimizeAlways = Value) Then
                blnMinimizeAlways = Value
                If Not blnMinimize Then
                    If blnMinimizeAlways Then
                        btnMinMax.Image = My.Resources.Max
                        ' Saves the expanded height, then shrinks the panel to the bottom of the
                        ' title strip.
                        intLastHeight = Me.Height
                        Me.Height = Me.panTitel.Top + Me.panTitel.Height
                        btnZoomMinus.Enabled = False
                        btnZoomPlus.Enabled = False
                    Else
                        Me.Height = intLastHeight
                    End If
                End If
            End If
            ' Calls the Minimize setter with its own value: it exits while MinimizeAlways is on,
            ' and otherwise it only refreshes the zoom buttons' enabled state.
            Me.Minimize = blnMinimize
        End Set
    End Property

    Public ReadOnly Property HeightOrig() As Integer
        Get
            ' Before the first collapse there is no saved height, so the current height is
            ' returned.
            If intLastHeight = 0 Then
                Return Me.Height
            Else
                Return intLastHeight
            End If
        End Get
    End Property

    Public Property Minimize() As Boolean
        Get
            Minimize = blnMinimize
        End Get
        Set(ByVal Value As Boolean)
            ' Ignored while MinimizeAlways is on, so the panel cannot be expanded or collapsed by
            ' hand.
            If Me.blnMinimizeAlways Then Exit Property
            If Not (blnMinimize = Value) Then
                blnMinimize = Value
                If Not blnMinimize Then
                    btnMinMax.Image = My.Resources.Min
                    Me.Height = intLastHeight
                Else
                    btnMinMax.Image = My.Resources.Max
                    intLastHeight = Me.Height
                    ' The title strip sits at Top 0 after OnResize, so the collapsed height equals
                    ' the scaled title height.
                    Me.Height = Me.panTitel.Top + Me.panTitel.Height
                End If
            End If
            ' Zoom buttons are disabled while collapsed, so no zoom can scale the collapsed
            ' height.
            btnZoomMinus.Enabled = Not Me.blnMinimize
            btnZoomPlus.Enabled = Not Me.blnMinimize
        End Set
    End Property

    Public Property Fix() As Boolean
        Get
            Return blnFix
        End Get
        Set(ByVal Value As Boolean)
            blnFix = Value
            btnFix.Checked = blnFix
            ' Pinning hides the zoom buttons; unpinning restores them from the stored ZoomMinusBox
            ' and ZoomPlusBox flags.
            If blnFix Then
                btnFix.Image = My.Resources.Fix
                btnZoomMinus.Visible = False
                btnZoomPlus.Visible = False
            Else
                btnFix.Image = My.Resources.FixNo
                Me.ZoomMinusBox = blnZoomMinusBox
                Me.ZoomPlusBox = blnZoomPlusBox
            End If
        End Set
    End Property

#End Region

#Region "Functions"

    ''' <summary>
    ''' Works leftward from the title's right edge, with a gap of 1 scaled unit, in the order close,
    ''' fix, min/max. Each button takes space only if its flag is set. At factor 1 and width 146:
    ''' close at 123, fix at 103, min/max at 83.
    ''' </summary>
    Private Sub SetPosButtonsRight()
        Dim intLeft As Integer = (panTitel.Width)
        If blnCloseBox Then
            With btnClose
                intLeft = intLeft - .Width - CInt(1 * DKConst.sngWidthFaktor)
                .Left = intLeft
                intLeft = intLeft - CInt(1 * DKConst.sngWidthFaktor)
                .Top = CInt(1 * DKConst.sngHeightFaktor)
            End With
        End If
        If blnFixBox Then
            With btnFix
                intLeft = intLeft - .Width - CInt(1 * DKConst.sngWidthFaktor)
                .Left = intLeft
                intLeft = intLeft - CInt(1 * DKConst.sngWidthFaktor)
                .Top = CInt(1 * DKConst.sngHeightFaktor)
            End With
        End If
        If blnMinMaxBox Then
            With btnMinMax
                intLeft = intLeft - .Width - CInt(1 * DKConst.sngWidthFaktor)
                .Left = intLeft
                intLeft = intLeft - CInt(1 * DKConst.sngWidthFaktor)
                .Top = CInt(1 * DKConst.sngHeightFaktor)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Places plus, then minus, from the left edge. Each is placed only if its flag is set and the
    ''' panel is either unpinned or moveable. The label takes the rest of the width: with both
    ''' buttons placed at factor 1 it starts at 31 and is 146 − 31 − 1 = 114 wide.
    ''' </summary>
    Private Sub SetPosButtonsLeft()
        Dim intLeft As Integer = (1 * DKConst.sngWidthFaktor)
        If blnZoomPlusBox And (Not blnFix Or Me.Moveable) Then
            With btnZoomPlus
                .Left = intLeft
                intLeft = intLeft + .Width + CInt(1 * DKConst.sngWidthFaktor)
            End With
        End If
        If blnZoomMinusBox And (Not blnFix Or Me.Moveable) Then
            With btnZoomMinus
                .Left = intLeft
                intLeft = intLeft + .Width + CInt(1 * DKConst.sngWidthFaktor)
            End With
        End If
        With lblText
            .Left = intLeft
            .Width = panTitel.Width - lblText.Left - CInt(1 * DKConst.sngWidthFaktor)
            ' The label spans the full title height, so its text is vertically centred by
            ' MiddleLeft.
            .Height = panTitel.Height
        End With
    End Sub

#End Region

#Region "Events"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' blnCancel starts False, so the panel hides unless a Close handler sets it to True; a
        ' right-click on the title also comes through here, with Nothing as arguments.
        Dim blnCancel As Boolean
        RaiseEvent Close(blnCancel)
        Me.Visible = blnCancel
    End Sub


    ''' <summary>
    ''' Keeps the title strip at the top left, with full width and fixed scaled height; changing its
    ''' width raises its Resize event, which re-places the right-hand buttons.
    ''' </summary>
    Protected Overrides Sub OnResize(ByVal eventargs As System.EventArgs)
        With panTitel
            .Height = cintTitelHeight * DKConst.sngHeightFaktor
            .Width = Me.Width
            .Left = 0
            .Top = 0
        End With
        MyBase.OnResize(eventargs)
        ' A manual resize redefines the zoom-1 width: width 300 at zoom 1.5 gives sngWidth0 200.
        sngWidth0 = Me.Width / sngZoom
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As System.EventArgs)
        ' Re-reads the colors before base handling, so they are in place once the handle exists.
        Me.SetSettings()
        MyBase.OnHandleCreated(e)
    End Sub


    Private Sub panTitel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitel.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Not blnMoveable Then Exit Sub
            blnMove = True
            dx = e.X
            dy = e.Y
        End If
    End Sub

    Private Sub panTitel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitel.MouseMove
        If Not blnMoveable Then Exit Sub
        If blnMove Then
            ' e.X is in title coordinates, and the title moves with the panel, so each move event
            ' adds only the new motion since the last one.
            Me.Left = Me.Left + e.X - dx
            Me.Top = Me.Top + e.Y - dy
        End If
    End Sub

    Private Sub panTitel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles panTitel.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If Not blnMoveable Then Exit Sub
            ' MoveEnd fires after any left press and release on a moveable title, even if the
            ' mouse did not move.
            If blnMove Then
                RaiseEvent MoveEnd()
            End If
            blnMove = False
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            If Me.CloseBox Then
                btnClose_Click(Nothing, Nothing)
            End If
        End If

    End Sub

    Private Sub btnFix_CheckedChange(ByVal sender As Button_T, ByVal blnChecked As Boolean) Handles btnFix.CheckedChange
        ' Syncs Fix from the button's state, then tells the owner.
        Me.Fix = btnFix.Checked
        RaiseEvent FixChange()
    End Sub

    ''' <summary>
    ''' Also runs when the close, fix or min/max button resizes, because their sizes decide the
    ''' right-hand positions.
    ''' </summary>
    Private Sub panTitel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles panTitel.Resize, btnFix.Resize, btnMinMax.Resize, btnClose.Resize
        SetPosButtonsRight()
    End Sub

    Private Sub panTitel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles panTitel.DoubleClick
        RaiseEvent TitelDoubleClick()
    End Sub

    Private Sub btnZoomMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomMinus.Click
        Me.ZoomMinus()
    End Sub

    Sub ZoomMinus()
        ' Clamped at the minimum, so from 1.1 with step 0.2 and min 1 the zoom goes to 1, not 0.9.
        Me.Zoom = Math.Max(sngZoomMin, sngZoom - sngZoomStep)
    End Sub

    Private Sub btnZoomPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomPlus.Click
        Me.ZoomPlus()
    End Sub

    Sub ZoomPlus()
        ' Clamped at the maximum in the same way.
        Me.Zoom = Math.Min(sngZoomMax, sngZoom + sngZoomStep)
    End Sub


    Private Sub btnMinMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinMax.Click
        Me.Minimize = Not blnMinimize
    End Sub

    Private Sub lblText_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblText.DoubleClick
        ' A double-click on the label reports as a title double-click; MouseDoubleClick below
        ' handles the same gesture as well.
        panTitel_DoubleClick(lblText, Nothing)
    End Sub

    Private Sub lblText_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblText.MouseDown
        ' Adds the label's offset so the coordinates are in title space; this keeps dx, dy and the
        ' move deltas in one space whether the press starts on the label or on the title.
        panTitel_MouseDown(lblText, New System.Windows.Forms.MouseEventArgs(e.Button, e.Clicks, e.X + Me.lblText.Left, e.Y + Me.lblText.Top, _
                                e.Delta))
    End Sub

    Private Sub lblText_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblText.MouseMove
        panTitel_MouseMove(lblText, New System.Windows.Forms.MouseEventArgs(e.Button, e.Clicks, e.X + Me.lblText.Left, e.Y + Me.lblText.Top, _
                                e.Delta))
    End Sub

    Private Sub lblText_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblText.MouseUp
        panTitel_MouseUp(lblText, New System.Windows.Forms.MouseEventArgs(e.Button, e.Clicks, e.X + Me.lblText.Left, e.Y + Me.lblText.Top, _
                                e.Delta))
    End Sub

    Private Sub lblText_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lblText.MouseDoubleClick
        ' A collapsed panel is expanded first.
        If blnMinimize Then
            btnMinMax_Click(Nothing, Nothing)
        Else
            ' With both zoom buttons enabled by flag and zoom not ignored, each double-click
            ' raises the zoom one step. Past the maximum it falls back to the minimum and
            ' collapses: with range 1 to 3 and step 0.2, clicks go 1.2, 1.4 and so on, and then
            ' back to 1, minimized.
            If blnZoomPlusBox And blnZoomMinusBox And Not blnIgnoreZoom Then
                If sngZoom + sngZoomStep <= sngZoomMax Then
                    Me.Zoom = sngZoom + sngZoomStep
                Else
                    Me.Zoom = sngZoomMin
                    btnMinMax_Click(Nothing, Nothing)
                End If
            Else
                ' Without zooming, a double-click simply collapses the panel.
                btnMinMax_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-lays out the left side whenever a zoom button is shown or hidden, so the label moves into
    ''' or out of the freed space.
    ''' </summary>
    Private Sub btn_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZoomPlus.VisibleChanged, btnZoomMinus.VisibleChanged
        SetPosButtonsLeft()
    End Sub

#End Region

    Protected Overrides Function GetToolTipText(ByVal ctl As System.Windows.Forms.Control) As String
        ' Gives the close button its own tooltip only while it is enabled by CloseBox; every other
        ' control falls back to the base text.
        If Me.blnCloseBox AndAlso ctl Is Me.btnClose Then
            'Close Button im Menu
            Return "Close"
        Else
            Return MyBase.GetToolTipText(ctl)
        End If
    End Function

End Class
