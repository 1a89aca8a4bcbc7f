Imports elvelix
Imports elvelix.DataCore
Imports elvelix.HilfsMittel
Imports elvelix.c1
Imports elvelix.BelneNix
Imports elvelix.BelneNix.DKConst
Imports elvelix.TeamControls_V2.Interfaces
Imports elvelix.TeamControls_V2.ControlPaint
Imports elvelix.TeamControls_V2
Imports elvelix.TeamControls_V2.enmRecordState
Imports System.Windows.Forms
Imports System.Windows.Forms.DialogResult
Imports System.ComponentModel

Imports elvelix.YNChartEngine
Imports elvelix.YNChartEngine.TYNChartEngine
Imports elvelix.YNChartEngine.YNCharting

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Diagnostics

Imports Microsoft.Win32
Imports elvelix.vistanaut
Imports System.Math



Partial Public Class frmMain
    Inherits Form_DK
#Region "Form-Dialog"
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lblTrack_Datum.ForeColor = System.Drawing.Color.Navy
        Me.lblTrack_Datum.MenuBereich = enumMenuBereich.Track
        Me.lblTrack_Datum.Name = "lblTrack_Datum"
        Me.lblTrack_Datum.StandardBackColor = True
        Me.lblTrack_Datum.StandardFont = True
        Me.lblTrack_Datum.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblTrack_Datum, resources.GetString("lblTrack_Datum.ToolTip"))
        Me.btnFilmStop.AccessibleDescription = Nothing
        Me.btnFilmStop.AccessibleName = Nothing
        Me.btnFilmStop.Aktion = enumProgrammState.Keine
        Me.btnFilmStop.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFilmStop, "btnFilmStop")
        Me.btnFilmStop.BackgroundImage = Nothing
        Me.btnFilmStop.BlendMode = enmBlendMode.Glass
        Me.btnFilmStop.BorderColor = System.Drawing.Color.LightGray
        Me.btnFilmStop.BorderWidth3D = 4
        Me.btnFilmStop.CheckButton = True
        Me.btnFilmStop.Checked = False
        Me.btnFilmStop.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnFilmStop.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnFilmStop.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnFilmStop.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnFilmStop.CornerRoundness = 100
        Me.btnFilmStop.FaktorHeight = 1.0!
        Me.btnFilmStop.FaktorWidth = 1.0!
        Me.btnFilmStop.ForeColor = System.Drawing.Color.Navy
        Me.btnFilmStop.IlluminationAngle = 90
        Me.btnFilmStop.Image = My.Resources.FilmStop
        Me.btnFilmStop.ImageChecked = Nothing
        Me.btnFilmStop.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFilmStop.InverseColors = False
        Me.btnFilmStop.LocationX = 0.0!
        Me.btnFilmStop.LocationY = 0.0!
        Me.btnFilmStop.MenuBereich = enumMenuBereich.Track
        Me.btnFilmStop.MenuElement = False
        Me.btnFilmStop.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFilmStop.Name = "btnFilmStop"
        Me.btnFilmStop.Opacity = 100
        Me.btnFilmStop.OpacityOnChecked = 100
        Me.btnFilmStop.OpacityOnMouseMove = 100
        Me.btnFilmStop.PressButton = False
        Me.btnFilmStop.PressButtonDelayFirstEvent = True
        Me.btnFilmStop.PressButtonIntervall = 100
        Me.btnFilmStop.RadioButton = False
        Me.btnFilmStop.RadioButtonKennung = ""
        Me.btnFilmStop.StandardBlendMode = True
        Me.btnFilmStop.StandardBorderSize = True
        Me.btnFilmStop.StandardBorderWidth3D = True
        Me.btnFilmStop.StandardCornerRoundness = True
        Me.btnFilmStop.StandardForeColor = True
        Me.btnFilmStop.StandardIlluminationAngle = True
        Me.btnFilmStop.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnFilmStop, resources.GetString("btnFilmStop.ToolTip"))
        Me.btnFilmStop.UseVisualStyleBackColor = True
        Me.btnFilmStart.AccessibleDescription = Nothing
        Me.btnFilmStart.AccessibleName = Nothing
        Me.btnFilmStart.Aktion = enumProgrammState.Keine
        Me.btnFilmStart.AlwaysDisabled = False
        resources.ApplyResources(Me.btnFilmStart, "btnFilmStart")
        Me.btnFilmStart.BackgroundImage = Nothing
        Me.btnFilmStart.BlendMode = enmBlendMode.Glass
        Me.btnFilmStart.BorderColor = System.Drawing.Color.LightGray
        Me.btnFilmStart.BorderWidth3D = 4
        Me.btnFilmStart.CheckButton = False
        Me.btnFilmStart.Checked = False
        Me.btnFilmStart.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnFilmStart.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnFilmStart.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnFilmStart.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnFilmStart.CornerRoundness = 100
        Me.btnFilmStart.FaktorHeight = 1.0!
        Me.btnFilmStart.FaktorWidth = 1.0!
        Me.btnFilmStart.ForeColor = System.Drawing.Color.Navy
        Me.btnFilmStart.IlluminationAngle = 90
        Me.btnFilmStart.Image = My.Resources.FilmStart
        Me.btnFilmStart.ImageChecked = Nothing
        Me.btnFilmStart.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnFilmStart.InverseColors = False
        Me.btnFilmStart.LocationX = 1.0!
        Me.btnFilmStart.LocationY = 0.0!
        Me.btnFilmStart.MenuBereich = enumMenuBereich.Track
        Me.btnFilmStart.MenuElement = False
        Me.btnFilmStart.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnFilmStart.Name = "btnFilmStart"
        Me.btnFilmStart.Opacity = 100
        Me.btnFilmStart.OpacityOnChecked = 100
        Me.btnFilmStart.OpacityOnMouseMove = 100
        Me.btnFilmStart.PressButton = False
        Me.btnFilmStart.PressButtonDelayFirstEvent = True
        Me.btnFilmStart.PressButtonIntervall = 100
        Me.btnFilmStart.RadioButton = False
        Me.btnFilmStart.RadioButtonKennung = ""
        Me.btnFilmStart.StandardBlendMode = True
        Me.btnFilmStart.StandardBorderSize = True
        Me.btnFilmStart.StandardBorderWidth3D = True
        Me.btnFilmStart.StandardCornerRoundness = True
        Me.btnFilmStart.StandardForeColor = True
        Me.btnFilmStart.StandardIlluminationAngle = True
        Me.btnFilmStart.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnFilmStart, resources.GetString("btnFilmStart.ToolTip"))
        Me.btnFilmStart.UseVisualStyleBackColor = True
        Me.hscTrackPosition.AccessibleDescription = Nothing
        Me.hscTrackPosition.AccessibleName = Nothing
        resources.ApplyResources(Me.hscTrackPosition, "hscTrackPosition")
        Me.hscTrackPosition.BackgroundImage = Nothing
        Me.hscTrackPosition.Font = Nothing
        Me.hscTrackPosition.Name = "hscTrackPosition"
        Me.ToolTip_DK1.SetToolTip(Me.hscTrackPosition, resources.GetString("hscTrackPosition.ToolTip"))
        Me.lblTrack_Uhrzeit.AccessibleDescription = Nothing
        Me.lblTrack_Uhrzeit.AccessibleName = Nothing
        Me.lblTrack_Uhrzeit.Aktion = enumProgrammState.Keine
        resources.ApplyResources(Me.lblTrack_Uhrzeit, "lblTrack_Uhrzeit")
        Me.lblTrack_Uhrzeit.BackColor = System.Drawing.Color.Transparent
        Me.lblTrack_Uhrzeit.ForeColor = System.Drawing.Color.Navy
        Me.lblTrack_Uhrzeit.MenuBereich = enumMenuBereich.Track
        Me.lblTrack_Uhrzeit.Name = "lblTrack_Uhrzeit"
        Me.lblTrack_Uhrzeit.StandardBackColor = True
        Me.lblTrack_Uhrzeit.StandardFont = True
        Me.lblTrack_Uhrzeit.StandardForeColor = True
        Me.ToolTip_DK1.SetToolTip(Me.lblTrack_Uhrzeit, resources.GetString("lblTrack_Uhrzeit.ToolTip"))
        Me.tbFilmSpeed.AccessibleDescription = Nothing
        Me.tbFilmSpeed.AccessibleName = Nothing
        resources.ApplyResources(Me.tbFilmSpeed, "tbFilmSpeed")
        Me.tbFilmSpeed.BackgroundImage = Nothing
        Me.tbFilmSpeed.Font = Nothing
        Me.tbFilmSpeed.Name = "tbFilmSpeed"
        Me.tbFilmSpeed.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ToolTip_DK1.SetToolTip(Me.tbFilmSpeed, resources.GetString("tbFilmSpeed.ToolTip"))
        Me.tbFilmSpeed.Value = 5
        Me.btnChartObjekteAnAus.AccessibleDescription = Nothing
        Me.btnChartObjekteAnAus.AccessibleName = Nothing
        Me.btnChartObjekteAnAus.Aktion = enumProgrammState.Keine
        Me.btnChartObjekteAnAus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnChartObjekteAnAus, "btnChartObjekteAnAus")
        Me.btnChartObjekteAnAus.BackgroundImage = Nothing
        Me.btnChartObjekteAnAus.BlendMode = enmBlendMode.Glass
        Me.btnChartObjekteAnAus.BorderColor = System.Drawing.Color.LightGray
        Me.btnChartObjekteAnAus.BorderWidth3D = 4
        Me.btnChartObjekteAnAus.CheckButton = True
        Me.btnChartObjekteAnAus.Checked = False
        Me.btnChartObjekteAnAus.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnChartObjekteAnAus.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnChartObjekteAnAus.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnChartObjekteAnAus.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnChartObjekteAnAus.CornerRoundness = 100
        Me.btnChartObjekteAnAus.FaktorHeight = 1.0!
        Me.btnChartObjekteAnAus.FaktorWidth = 1.0!
        Me.btnChartObjekteAnAus.ForeColor = System.Drawing.Color.Navy
        Me.btnChartObjekteAnAus.IlluminationAngle = 90
        Me.btnChartObjekteAnAus.Image = My.Resources.Einstellungen_OnOff
        Me.btnChartObjekteAnAus.ImageChecked = Nothing
        Me.btnChartObjekteAnAus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnChartObjekteAnAus.InverseColors = False
        Me.btnChartObjekteAnAus.LocationX = 0.0!
        Me.btnChartObjekteAnAus.LocationY = 2.0!
        Me.btnChartObjekteAnAus.MenuBereich = enumMenuBereich.Karte
        Me.btnChartObjekteAnAus.MenuElement = False
        Me.btnChartObjekteAnAus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnChartObjekteAnAus.Name = "btnChartObjekteAnAus"
        Me.btnChartObjekteAnAus.Opacity = 100
        Me.btnChartObjekteAnAus.OpacityOnChecked = 100
        Me.btnChartObjekteAnAus.OpacityOnMouseMove = 100
        Me.btnChartObjekteAnAus.PressButton = False
        Me.btnChartObjekteAnAus.PressButtonDelayFirstEvent = True
        Me.btnChartObjekteAnAus.PressButtonIntervall = 100
        Me.btnChartObjekteAnAus.RadioButton = False
        Me.btnChartObjekteAnAus.RadioButtonKennung = ""
        Me.btnChartObjekteAnAus.StandardBlendMode = True
        Me.btnChartObjekteAnAus.StandardBorderSize = True
        Me.btnChartObjekteAnAus.StandardBorderWidth3D = True
        Me.btnChartObjekteAnAus.StandardCornerRoundness = True
        Me.btnChartObjekteAnAus.StandardForeColor = True
        Me.btnChartObjekteAnAus.StandardIlluminationAngle = True
        Me.btnChartObjekteAnAus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnChartObjekteAnAus, resources.GetString("btnChartObjekteAnAus.ToolTip"))
        Me.btnChartObjekteAnAus.UseVisualStyleBackColor = True
        Me.btnDRingeMinus.AccessibleDescription = Nothing
        Me.btnDRingeMinus.AccessibleName = Nothing
        Me.btnDRingeMinus.Aktion = enumProgrammState.Keine
        Me.btnDRingeMinus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnDRingeMinus, "btnDRingeMinus")
        Me.btnDRingeMinus.BackgroundImage = Nothing
        Me.btnDRingeMinus.BlendMode = enmBlendMode.Glass
        Me.btnDRingeMinus.BorderColor = System.Drawing.Color.LightGray
        Me.btnDRingeMinus.BorderWidth3D = 4
        Me.btnDRingeMinus.CheckButton = False
        Me.btnDRingeMinus.Checked = False
        Me.btnDRingeMinus.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnDRingeMinus.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnDRingeMinus.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnDRingeMinus.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnDRingeMinus.CornerRoundness = 100
        Me.btnDRingeMinus.FaktorHeight = 1.0!
        Me.btnDRingeMinus.FaktorWidth = 1.0!
        Me.btnDRingeMinus.ForeColor = System.Drawing.Color.Navy
        Me.btnDRingeMinus.IlluminationAngle = 90
        Me.btnDRingeMinus.Image = My.Resources.DistanzRingeMinus
        Me.btnDRingeMinus.ImageChecked = Nothing
        Me.btnDRingeMinus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnDRingeMinus.InverseColors = False
        Me.btnDRingeMinus.LocationX = 0.0!
        Me.btnDRingeMinus.LocationY = 1.0!
        Me.btnDRingeMinus.MenuBereich = enumMenuBereich.Karte
        Me.btnDRingeMinus.MenuElement = False
        Me.btnDRingeMinus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDRingeMinus.Name = "btnDRingeMinus"
        Me.btnDRingeMinus.Opacity = 100
        Me.btnDRingeMinus.OpacityOnChecked = 100
        Me.btnDRingeMinus.OpacityOnMouseMove = 100
        Me.btnDRingeMinus.PressButton = True
        Me.btnDRingeMinus.PressButtonDelayFirstEvent = True
        Me.btnDRingeMinus.PressButtonIntervall = 100
        Me.btnDRingeMinus.RadioButton = False
        Me.btnDRingeMinus.RadioButtonKennung = ""
        Me.btnDRingeMinus.StandardBlendMode = True
        Me.btnDRingeMinus.StandardBorderSize = True
        Me.btnDRingeMinus.StandardBorderWidth3D = True
        Me.btnDRingeMinus.StandardCornerRoundness = True
        Me.btnDRingeMinus.StandardForeColor = True
        Me.btnDRingeMinus.StandardIlluminationAngle = True
        Me.btnDRingeMinus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnDRingeMinus, resources.GetString("btnDRingeMinus.ToolTip"))
        Me.btnDRingeMinus.UseVisualStyleBackColor = True
        Me.panAlarmzonen.AccessibleDescription = Nothing
        Me.panAlarmzonen.AccessibleName = Nothing
        resources.ApplyResources(Me.panAlarmzonen, "panAlarmzonen")
        Me.panAlarmzonen.BackColor = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.panAlarmzonen.BackgroundImage = Nothing
        Me.panAlarmzonen.BorderColor = System.Drawing.Color.FromArgb(70, 103, 185)
        Me.panAlarmzonen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panAlarmzonen.BorderWidth = 3
        Me.panAlarmzonen.Controls.Add(Me.btnAZ_Aus)
        Me.panAlarmzonen.Controls.Add(Me.btnAZ_Save)
        Me.panAlarmzonen.Controls.Add(Me.btnAZ_Close)
        Me.panAlarmzonen.Controls.Add(Me.btnAZ_Load)
        Me.panAlarmzonen.Controls.Add(Me.btnAZ_AddMdl)
        Me.panAlarmzonen.Controls.Add(Me.btnAZ_Move)
        Me.panAlarmzonen.Controls.Add(Me.btnAZ_Del)
        Me.panAlarmzonen.Controls.Add(Me.btnAZ_AddEnd)
        Me.panAlarmzonen.Controls.Add(Me.btnAT_AddPos)
        Me.panAlarmzonen.Font = Nothing
        Me.panAlarmzonen.Image = Nothing
        Me.panAlarmzonen.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panAlarmzonen.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panAlarmzonen.Name = "panAlarmzonen"
        Me.ToolTip_DK1.SetToolTip(Me.panAlarmzonen, resources.GetString("panAlarmzonen.ToolTip"))
        Me.panAlarmzonen.Typ = PanelMenu_DK.enumTyp.Standard
        Me.btnAZ_Aus.AccessibleDescription = Nothing
        Me.btnAZ_Aus.AccessibleName = Nothing
        Me.btnAZ_Aus.Aktion = enumProgrammState.Keine
        Me.btnAZ_Aus.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAZ_Aus, "btnAZ_Aus")
        Me.btnAZ_Aus.BackgroundImage = Nothing
        Me.btnAZ_Aus.BlendMode = enmBlendMode.Glass
        Me.btnAZ_Aus.BorderColor = System.Drawing.Color.LightGray
        Me.btnAZ_Aus.BorderWidth3D = 4
        Me.btnAZ_Aus.CheckButton = False
        Me.btnAZ_Aus.Checked = False
        Me.btnAZ_Aus.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnAZ_Aus.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Aus.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Aus.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnAZ_Aus.CornerRoundness = 100
        Me.btnAZ_Aus.FaktorHeight = 1.0!
        Me.btnAZ_Aus.FaktorWidth = 1.5!
        Me.btnAZ_Aus.ForeColor = System.Drawing.Color.Navy
        Me.btnAZ_Aus.IlluminationAngle = 90
        Me.btnAZ_Aus.Image = My.Resources.AZ_Aus
        Me.btnAZ_Aus.ImageChecked = Nothing
        Me.btnAZ_Aus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAZ_Aus.InverseColors = False
        Me.btnAZ_Aus.LocationX = 12.0!
        Me.btnAZ_Aus.LocationY = 0.0!
        Me.btnAZ_Aus.MenuBereich = enumMenuBereich.Karte
        Me.btnAZ_Aus.MenuElement = False
        Me.btnAZ_Aus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAZ_Aus.Name = "btnAZ_Aus"
        Me.btnAZ_Aus.Opacity = 100
        Me.btnAZ_Aus.OpacityOnChecked = 100
        Me.btnAZ_Aus.OpacityOnMouseMove = 100
        Me.btnAZ_Aus.PressButton = False
        Me.btnAZ_Aus.PressButtonDelayFirstEvent = True
        Me.btnAZ_Aus.PressButtonIntervall = 100
        Me.btnAZ_Aus.RadioButton = False
        Me.btnAZ_Aus.RadioButtonKennung = ""
        Me.btnAZ_Aus.StandardBlendMode = True
        Me.btnAZ_Aus.StandardBorderSize = True
        Me.btnAZ_Aus.StandardBorderWidth3D = True
        Me.btnAZ_Aus.StandardCornerRoundness = True
        Me.btnAZ_Aus.StandardForeColor = True
        Me.btnAZ_Aus.StandardIlluminationAngle = True
        Me.btnAZ_Aus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAZ_Aus, resources.GetString("btnAZ_Aus.ToolTip"))
        Me.btnAZ_Aus.UseVisualStyleBackColor = True
        Me.btnAZ_Save.AccessibleDescription = Nothing
        Me.btnAZ_Save.AccessibleName = Nothing
        Me.btnAZ_Save.Aktion = enumProgrammState.Keine
        Me.btnAZ_Save.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAZ_Save, "btnAZ_Save")
        Me.btnAZ_Save.BackgroundImage = Nothing
        Me.btnAZ_Save.BlendMode = enmBlendMode.Glass
        Me.btnAZ_Save.BorderColor = System.Drawing.Color.LightGray
        Me.btnAZ_Save.BorderWidth3D = 4
        Me.btnAZ_Save.CheckButton = False
        Me.btnAZ_Save.Checked = False
        Me.btnAZ_Save.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnAZ_Save.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Save.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Save.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnAZ_Save.CornerRoundness = 100
        Me.btnAZ_Save.FaktorHeight = 1.0!
        Me.btnAZ_Save.FaktorWidth = 1.5!
        Me.btnAZ_Save.ForeColor = System.Drawing.Color.Navy
        Me.btnAZ_Save.IlluminationAngle = 90
        Me.btnAZ_Save.Image = My.Resources.AZ_Save
        Me.btnAZ_Save.ImageChecked = Nothing
        Me.btnAZ_Save.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAZ_Save.InverseColors = False
        Me.btnAZ_Save.LocationX = 10.5!
        Me.btnAZ_Save.LocationY = 0.0!
        Me.btnAZ_Save.MenuBereich = enumMenuBereich.Karte
        Me.btnAZ_Save.MenuElement = False
        Me.btnAZ_Save.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAZ_Save.Name = "btnAZ_Save"
        Me.btnAZ_Save.Opacity = 100
        Me.btnAZ_Save.OpacityOnChecked = 100
        Me.btnAZ_Save.OpacityOnMouseMove = 100
        Me.btnAZ_Save.PressButton = False
        Me.btnAZ_Save.PressButtonDelayFirstEvent = True
        Me.btnAZ_Save.PressButtonIntervall = 100
        Me.btnAZ_Save.RadioButton = False
        Me.btnAZ_Save.RadioButtonKennung = ""
        Me.btnAZ_Save.StandardBlendMode = True
        Me.btnAZ_Save.StandardBorderSize = True
        Me.btnAZ_Save.StandardBorderWidth3D = True
        Me.btnAZ_Save.StandardCornerRoundness = True
        Me.btnAZ_Save.StandardForeColor = True
        Me.btnAZ_Save.StandardIlluminationAngle = True
        Me.btnAZ_Save.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAZ_Save, resources.GetString("btnAZ_Save.ToolTip"))
        Me.btnAZ_Save.UseVisualStyleBackColor = True
        Me.btnAZ_Close.AccessibleDescription = Nothing
        Me.btnAZ_Close.AccessibleName = Nothing
        Me.btnAZ_Close.Aktion = enumProgrammState.Keine
        Me.btnAZ_Close.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAZ_Close, "btnAZ_Close")
        Me.btnAZ_Close.BackgroundImage = Nothing
        Me.btnAZ_Close.BlendMode = enmBlendMode.Glass
        Me.btnAZ_Close.BorderColor = System.Drawing.Color.LightGray
        Me.btnAZ_Close.BorderWidth3D = 4
        Me.btnAZ_Close.CheckButton = True
        Me.btnAZ_Close.Checked = False
        Me.btnAZ_Close.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnAZ_Close.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Close.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Close.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnAZ_Close.CornerRoundness = 100
        Me.btnAZ_Close.FaktorHeight = 1.0!
        Me.btnAZ_Close.FaktorWidth = 1.5!
        Me.btnAZ_Close.ForeColor = System.Drawing.Color.Navy
        Me.btnAZ_Close.IlluminationAngle = 90
        Me.btnAZ_Close.Image = My.Resources.AZ_Close
        Me.btnAZ_Close.ImageChecked = Nothing
        Me.btnAZ_Close.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAZ_Close.InverseColors = False
        Me.btnAZ_Close.LocationX = 6.0!
        Me.btnAZ_Close.LocationY = 0.0!
        Me.btnAZ_Close.MenuBereich = enumMenuBereich.Karte
        Me.btnAZ_Close.MenuElement = False
        Me.btnAZ_Close.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAZ_Close.Name = "btnAZ_Close"
        Me.btnAZ_Close.Opacity = 100
        Me.btnAZ_Close.OpacityOnChecked = 100
        Me.btnAZ_Close.OpacityOnMouseMove = 100
        Me.btnAZ_Close.PressButton = False
        Me.btnAZ_Close.PressButtonDelayFirstEvent = True
        Me.btnAZ_Close.PressButtonIntervall = 100
        Me.btnAZ_Close.RadioButton = False
        Me.btnAZ_Close.RadioButtonKennung = ""
        Me.btnAZ_Close.StandardBlendMode = True
        Me.btnAZ_Close.StandardBorderSize = True
        Me.btnAZ_Close.StandardBorderWidth3D = True
        Me.btnAZ_Close.StandardCornerRoundness = True
        Me.btnAZ_Close.StandardForeColor = True
        Me.btnAZ_Close.StandardIlluminationAngle = True
        Me.btnAZ_Close.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAZ_Close, resources.GetString("btnAZ_Close.ToolTip"))
        Me.btnAZ_Close.UseVisualStyleBackColor = True
        Me.btnAZ_Load.AccessibleDescription = Nothing
        Me.btnAZ_Load.AccessibleName = Nothing
        Me.btnAZ_Load.Aktion = enumProgrammState.Keine
        Me.btnAZ_Load.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAZ_Load, "btnAZ_Load")
        Me.btnAZ_Load.BackgroundImage = Nothing
        Me.btnAZ_Load.BlendMode = enmBlendMode.Glass
        Me.btnAZ_Load.BorderColor = System.Drawing.Color.LightGray
        Me.btnAZ_Load.BorderWidth3D = 4
        Me.btnAZ_Load.CheckButton = False
        Me.btnAZ_Load.Checked = False
        Me.btnAZ_Load.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnAZ_Load.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Load.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Load.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnAZ_Load.CornerRoundness = 100
        Me.btnAZ_Load.FaktorHeight = 1.0!
        Me.btnAZ_Load.FaktorWidth = 1.5!
        Me.btnAZ_Load.ForeColor = System.Drawing.Color.Navy
        Me.btnAZ_Load.IlluminationAngle = 90
        Me.btnAZ_Load.Image = My.Resources.AZ_Load
        Me.btnAZ_Load.ImageChecked = Nothing
        Me.btnAZ_Load.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAZ_Load.InverseColors = False
        Me.btnAZ_Load.LocationX = 9.0!
        Me.btnAZ_Load.LocationY = 0.0!
        Me.btnAZ_Load.MenuBereich = enumMenuBereich.Karte
        Me.btnAZ_Load.MenuElement = False
        Me.btnAZ_Load.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAZ_Load.Name = "btnAZ_Load"
        Me.btnAZ_Load.Opacity = 100
        Me.btnAZ_Load.OpacityOnChecked = 100
        Me.btnAZ_Load.OpacityOnMouseMove = 100
        Me.btnAZ_Load.PressButton = False
        Me.btnAZ_Load.PressButtonDelayFirstEvent = True
        Me.btnAZ_Load.PressButtonIntervall = 100
        Me.btnAZ_Load.RadioButton = False
        Me.btnAZ_Load.RadioButtonKennung = ""
        Me.btnAZ_Load.StandardBlendMode = True
        Me.btnAZ_Load.StandardBorderSize = True
        Me.btnAZ_Load.StandardBorderWidth3D = True
        Me.btnAZ_Load.StandardCornerRoundness = True
        Me.btnAZ_Load.StandardForeColor = True
        Me.btnAZ_Load.StandardIlluminationAngle = True
        Me.btnAZ_Load.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAZ_Load, resources.GetString("btnAZ_Load.ToolTip"))
        Me.btnAZ_Load.UseVisualStyleBackColor = True
        Me.btnAZ_AddMdl.AccessibleDescription = Nothing
        Me.btnAZ_AddMdl.AccessibleName = Nothing
        Me.btnAZ_AddMdl.Aktion = enumProgrammState.Keine
        Me.btnAZ_AddMdl.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAZ_AddMdl, "btnAZ_AddMdl")
        Me.btnAZ_AddMdl.BackgroundImage = Nothing
        Me.btnAZ_AddMdl.BlendMode = enmBlendMode.Glass
        Me.btnAZ_AddMdl.BorderColor = System.Drawing.Color.LightGray
        Me.btnAZ_AddMdl.BorderWidth3D = 4
        Me.btnAZ_AddMdl.CheckButton = True
        Me.btnAZ_AddMdl.Checked = False
        Me.btnAZ_AddMdl.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnAZ_AddMdl.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_AddMdl.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_AddMdl.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnAZ_AddMdl.CornerRoundness = 100
        Me.btnAZ_AddMdl.FaktorHeight = 1.0!
        Me.btnAZ_AddMdl.FaktorWidth = 1.5!
        Me.btnAZ_AddMdl.ForeColor = System.Drawing.Color.Navy
        Me.btnAZ_AddMdl.IlluminationAngle = 90
        Me.btnAZ_AddMdl.Image = My.Resources.AZ_Add
        Me.btnAZ_AddMdl.ImageChecked = Nothing
        Me.btnAZ_AddMdl.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAZ_AddMdl.InverseColors = False
        Me.btnAZ_AddMdl.LocationX = 1.5!
        Me.btnAZ_AddMdl.LocationY = 0.0!
        Me.btnAZ_AddMdl.MenuBereich = enumMenuBereich.Karte
        Me.btnAZ_AddMdl.MenuElement = False
        Me.btnAZ_AddMdl.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAZ_AddMdl.Name = "btnAZ_AddMdl"
        Me.btnAZ_AddMdl.Opacity = 100
        Me.btnAZ_AddMdl.OpacityOnChecked = 100
        Me.btnAZ_AddMdl.OpacityOnMouseMove = 100
        Me.btnAZ_AddMdl.PressButton = False
        Me.btnAZ_AddMdl.PressButtonDelayFirstEvent = True
        Me.btnAZ_AddMdl.PressButtonIntervall = 100
        Me.btnAZ_AddMdl.RadioButton = False
        Me.btnAZ_AddMdl.RadioButtonKennung = ""
        Me.btnAZ_AddMdl.StandardBlendMode = True
        Me.btnAZ_AddMdl.StandardBorderSize = True
        Me.btnAZ_AddMdl.StandardBorderWidth3D = True
        Me.btnAZ_AddMdl.StandardCornerRoundness = True
        Me.btnAZ_AddMdl.StandardForeColor = True
        Me.btnAZ_AddMdl.StandardIlluminationAngle = True
        Me.btnAZ_AddMdl.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAZ_AddMdl, resources.GetString("btnAZ_AddMdl.ToolTip"))
        Me.btnAZ_AddMdl.UseVisualStyleBackColor = True
        Me.btnAZ_Move.AccessibleDescription = Nothing
        Me.btnAZ_Move.AccessibleName = Nothing
        Me.btnAZ_Move.Aktion = enumProgrammState.Keine
        Me.btnAZ_Move.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAZ_Move, "btnAZ_Move")
        Me.btnAZ_Move.BackgroundImage = Nothing
        Me.btnAZ_Move.BlendMode = enmBlendMode.Glass
        Me.btnAZ_Move.BorderColor = System.Drawing.Color.LightGray
        Me.btnAZ_Move.BorderWidth3D = 4
        Me.btnAZ_Move.CheckButton = True
        Me.btnAZ_Move.Checked = False
        Me.btnAZ_Move.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnAZ_Move.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Move.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Move.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnAZ_Move.CornerRoundness = 100
        Me.btnAZ_Move.FaktorHeight = 1.0!
        Me.btnAZ_Move.FaktorWidth = 1.5!
        Me.btnAZ_Move.ForeColor = System.Drawing.Color.Navy
        Me.btnAZ_Move.IlluminationAngle = 90
        Me.btnAZ_Move.ImageChecked = Nothing
        Me.btnAZ_Move.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAZ_Move.InverseColors = False
        Me.btnAZ_Move.LocationX = 3.0!
        Me.btnAZ_Move.LocationY = 0.0!
        Me.btnAZ_Move.MenuBereich = enumMenuBereich.Karte
        Me.btnAZ_Move.MenuElement = False
        Me.btnAZ_Move.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAZ_Move.Name = "btnAZ_Move"
        Me.btnAZ_Move.Opacity = 100
        Me.btnAZ_Move.OpacityOnChecked = 100
        Me.btnAZ_Move.OpacityOnMouseMove = 100
        Me.btnAZ_Move.PressButton = False
        Me.btnAZ_Move.PressButtonDelayFirstEvent = True
        Me.btnAZ_Move.PressButtonIntervall = 100
        Me.btnAZ_Move.RadioButton = False
        Me.btnAZ_Move.RadioButtonKennung = ""
        Me.btnAZ_Move.StandardBlendMode = True
        Me.btnAZ_Move.StandardBorderSize = True
        Me.btnAZ_Move.StandardBorderWidth3D = True
        Me.btnAZ_Move.StandardCornerRoundness = True
        Me.btnAZ_Move.StandardForeColor = True
        Me.btnAZ_Move.StandardIlluminationAngle = True
        Me.btnAZ_Move.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAZ_Move, resources.GetString("btnAZ_Move.ToolTip"))
        Me.btnAZ_Move.UseVisualStyleBackColor = True
        Me.btnAZ_Del.AccessibleDescription = Nothing
        Me.btnAZ_Del.AccessibleName = Nothing
        Me.btnAZ_Del.Aktion = enumProgrammState.Keine
        Me.btnAZ_Del.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAZ_Del, "btnAZ_Del")
        Me.btnAZ_Del.BackgroundImage = Nothing
        Me.btnAZ_Del.BlendMode = enmBlendMode.Glass
        Me.btnAZ_Del.BorderColor = System.Drawing.Color.LightGray
        Me.btnAZ_Del.BorderWidth3D = 4
        Me.btnAZ_Del.CheckButton = True
        Me.btnAZ_Del.Checked = False
        Me.btnAZ_Del.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnAZ_Del.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Del.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_Del.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnAZ_Del.CornerRoundness = 100
        Me.btnAZ_Del.FaktorHeight = 1.0!
        Me.btnAZ_Del.FaktorWidth = 1.5!
        Me.btnAZ_Del.ForeColor = System.Drawing.Color.Navy
        Me.btnAZ_Del.IlluminationAngle = 90
        Me.btnAZ_Del.ImageChecked = Nothing
        Me.btnAZ_Del.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAZ_Del.InverseColors = False
        Me.btnAZ_Del.LocationX = 4.5!
        Me.btnAZ_Del.LocationY = 0.0!
        Me.btnAZ_Del.MenuBereich = enumMenuBereich.Karte
        Me.btnAZ_Del.MenuElement = False
        Me.btnAZ_Del.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAZ_Del.Name = "btnAZ_Del"
        Me.btnAZ_Del.Opacity = 100
        Me.btnAZ_Del.OpacityOnChecked = 100
        Me.btnAZ_Del.OpacityOnMouseMove = 100
        Me.btnAZ_Del.PressButton = False
        Me.btnAZ_Del.PressButtonDelayFirstEvent = True
        Me.btnAZ_Del.PressButtonIntervall = 100
        Me.btnAZ_Del.RadioButton = False
        Me.btnAZ_Del.RadioButtonKennung = ""
        Me.btnAZ_Del.StandardBlendMode = True
        Me.btnAZ_Del.StandardBorderSize = True
        Me.btnAZ_Del.StandardBorderWidth3D = True
        Me.btnAZ_Del.StandardCornerRoundness = True
        Me.btnAZ_Del.StandardForeColor = True
        Me.btnAZ_Del.StandardIlluminationAngle = True
        Me.btnAZ_Del.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAZ_Del, resources.GetString("btnAZ_Del.ToolTip"))
        Me.btnAZ_Del.UseVisualStyleBackColor = True
        Me.btnAZ_AddEnd.AccessibleDescription = Nothing
        Me.btnAZ_AddEnd.AccessibleName = Nothing
        Me.btnAZ_AddEnd.Aktion = enumProgrammState.Keine
        Me.btnAZ_AddEnd.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAZ_AddEnd, "btnAZ_AddEnd")
        Me.btnAZ_AddEnd.BackgroundImage = Nothing
        Me.btnAZ_AddEnd.BlendMode = enmBlendMode.Glass
        Me.btnAZ_AddEnd.BorderColor = System.Drawing.Color.LightGray
        Me.btnAZ_AddEnd.BorderWidth3D = 4
        Me.btnAZ_AddEnd.CheckButton = True
        Me.btnAZ_AddEnd.Checked = False
        Me.btnAZ_AddEnd.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnAZ_AddEnd.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_AddEnd.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAZ_AddEnd.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnAZ_AddEnd.CornerRoundness = 100
        Me.btnAZ_AddEnd.FaktorHeight = 1.0!
        Me.btnAZ_AddEnd.FaktorWidth = 1.5!
        Me.btnAZ_AddEnd.ForeColor = System.Drawing.Color.Navy
        Me.btnAZ_AddEnd.IlluminationAngle = 90
        Me.btnAZ_AddEnd.Image = My.Resources.AZ_Set
        Me.btnAZ_AddEnd.ImageChecked = Nothing
        Me.btnAZ_AddEnd.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAZ_AddEnd.InverseColors = False
        Me.btnAZ_AddEnd.LocationX = 0.0!
        Me.btnAZ_AddEnd.LocationY = 0.0!
        Me.btnAZ_AddEnd.MenuBereich = enumMenuBereich.Karte
        Me.btnAZ_AddEnd.MenuElement = False
        Me.btnAZ_AddEnd.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnAZ_AddEnd.Name = "btnAZ_AddEnd"
        Me.btnAZ_AddEnd.Opacity = 100
        Me.btnAZ_AddEnd.OpacityOnChecked = 100
        Me.btnAZ_AddEnd.OpacityOnMouseMove = 100
        Me.btnAZ_AddEnd.PressButton = False
        Me.btnAZ_AddEnd.PressButtonDelayFirstEvent = True
        Me.btnAZ_AddEnd.PressButtonIntervall = 100
        Me.btnAZ_AddEnd.RadioButton = False
        Me.btnAZ_AddEnd.RadioButtonKennung = ""
        Me.btnAZ_AddEnd.StandardBlendMode = True
        Me.btnAZ_AddEnd.StandardBorderSize = True
        Me.btnAZ_AddEnd.StandardBorderWidth3D = True
        Me.btnAZ_AddEnd.StandardCornerRoundness = True
        Me.btnAZ_AddEnd.StandardForeColor = True
        Me.btnAZ_AddEnd.StandardIlluminationAngle = True
        Me.btnAZ_AddEnd.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnAZ_AddEnd, resources.GetString("btnAZ_AddEnd.ToolTip"))
        Me.btnAZ_AddEnd.UseVisualStyleBackColor = True
        Me.btnAT_AddPos.AccessibleDescription = Nothing
        Me.btnAT_AddPos.AccessibleName = Nothing
        Me.btnAT_AddPos.Aktion = enumProgrammState.Keine
        Me.btnAT_AddPos.AlwaysDisabled = False
        resources.ApplyResources(Me.btnAT_AddPos, "btnAT_AddPos")
        Me.btnAT_AddPos.BackgroundImage = Nothing
        Me.btnAT_AddPos.BlendMode = enmBlendMode.Glass
        Me.btnAT_AddPos.BorderColor = System.Drawing.Color.LightGray
        Me.btnAT_AddPos.BorderWidth3D = 4
        Me.btnAT_AddPos.CheckButton = False
        Me.btnAT_AddPos.Checked = False
        Me.btnAT_AddPos.CheckedColor1 = System.Drawing.Color.FromArgb(74, 107, 189)
        Me.btnAT_AddPos.CheckedColor2 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAT_AddPos.Color1 = System.Drawing.Color.FromArgb(131, 149, 195)
        Me.btnAT_AddPos.Color2 = System.Drawing.Color.FromArgb(214, 215, 222)
        Me.btnAT_AddPos.CornerRoundness = 100
        Me.btnAT_AddPos.FaktorHeight = 1.0!
        Me.btnAT_AddPos.FaktorWidth = 1.5!
        Me.btnAT_AddPos.ForeColor = System.Drawing.Color.Navy
        Me.btnAT_AddPos.IlluminationAngle = 90
        Me.btnAT_AddPos.Image = My.Resources.Position
        Me.btnAT_AddPos.ImageChecked = Nothing
        Me.btnAT_AddPos.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnAT_AddPos.InverseColors = False
        Me.btnAT_AddPos.LocationX = 7.5!
        Me.btnAT_AddPos.LocationY = 0.0!
        Me.btnAT_AddPos.MenuBereich = enumMenuBereich.Karte
        Me.btnAT_AddPos.MenuElement = False
        Me.btnAT_AddPos.MouseOverColor = System.Drawing.Color.Yellow
    End Sub
#End Region


End Class
