Partial Class frmMain
    Inherits BelneNix.Form_DK

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnDRingePlus.Checked = False
        Me.btnDRingePlus.CheckedColor1 = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(107, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.btnDRingePlus.CheckedColor2 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDRingePlus.Color1 = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.btnDRingePlus.Color2 = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.btnDRingePlus.CornerRoundness = 100
        Me.btnDRingePlus.FaktorHeight = 1.0!
        Me.btnDRingePlus.FaktorWidth = 1.0!
        Me.btnDRingePlus.ForeColor = System.Drawing.Color.Navy
        Me.btnDRingePlus.IlluminationAngle = 90
        Me.btnDRingePlus.Image = My.Resources.Resources.DistanzRingePlus
        Me.btnDRingePlus.ImageChecked = Nothing
        Me.btnDRingePlus.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.btnDRingePlus.InverseColors = False
        Me.btnDRingePlus.LocationX = 1.0!
        Me.btnDRingePlus.LocationY = 1.0!
        Me.btnDRingePlus.MenuBereich = BelneNix.DKConst.enumMenuBereich.Karte
        Me.btnDRingePlus.MenuElement = False
        Me.btnDRingePlus.MouseOverColor = System.Drawing.Color.Yellow
        Me.btnDRingePlus.Name = "btnDRingePlus"
        Me.btnDRingePlus.Opacity = 100
        Me.btnDRingePlus.OpacityOnChecked = 100
        Me.btnDRingePlus.OpacityOnMouseMove = 100
        Me.btnDRingePlus.PressButton = True
        Me.btnDRingePlus.PressButtonDelayFirstEvent = True
        Me.btnDRingePlus.PressButtonIntervall = 100
        Me.btnDRingePlus.RadioButton = False
        Me.btnDRingePlus.RadioButtonKennung = ""
        Me.btnDRingePlus.StandardBlendMode = True
        Me.btnDRingePlus.StandardBorderSize = True
        Me.btnDRingePlus.StandardBorderWidth3D = True
        Me.btnDRingePlus.StandardCornerRoundness = True
        Me.btnDRingePlus.StandardForeColor = True
        Me.btnDRingePlus.StandardIlluminationAngle = True
        Me.btnDRingePlus.StandardSize = New System.Drawing.Size(43, 43)
        Me.ToolTip_DK1.SetToolTip(Me.btnDRingePlus, resources.GetString("btnDRingePlus.ToolTip"))
        Me.btnDRingePlus.UseVisualStyleBackColor = True
        '
        'panKPParent
        '
        Me.panKPParent.AccessibleDescription = Nothing
        Me.panKPParent.AccessibleName = Nothing
        resources.ApplyResources(Me.panKPParent, "panKPParent")
        Me.panKPParent.BackColor = System.Drawing.Color.FromArgb(CType(CType(138, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panKPParent.BackgroundImage = Nothing
        Me.panKPParent.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panKPParent.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panKPParent.BorderWidth = 3
        Me.panKPParent.Font = Nothing
        Me.panKPParent.Image = Nothing
        Me.panKPParent.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panKPParent.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.panKPParent.Name = "panKPParent"
        Me.ToolTip_DK1.SetToolTip(Me.panKPParent, resources.GetString("panKPParent.ToolTip"))
        Me.panKPParent.Typ = BelneNix.PanelMenu_DK.enumTyp.menuA
        '
        'panIntro
        '
        Me.panIntro.AccessibleDescription = Nothing
        Me.panIntro.AccessibleName = Nothing
        resources.ApplyResources(Me.panIntro, "panIntro")
        Me.panIntro.BackColor = System.Drawing.Color.FromArgb(CType(CType(131, Byte), Integer), CType(CType(149, Byte), Integer), CType(CType(195, Byte), Integer))
        Me.panIntro.BackgroundImage = Nothing
        Me.panIntro.BorderColor = System.Drawing.Color.FromArgb(CType(CType(70, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(185, Byte), Integer))
        Me.panIntro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panIntro.BorderWidth = 3
        Me.panIntro.Controls.Add(Me.panIntroBild)
        Me.panIntro.ForeColor = System.Drawing.Color.Navy
        Me.panIntro.Image = Nothing
        Me.panIntro.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panIntro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.panIntro.Name = "panIntro"
        Me.ToolTip_DK1.SetToolTip(Me.panIntro, resources.GetString("panIntro.ToolTip"))
        Me.panIntro.Typ = BelneNix.PanelMenu_DK.enumTyp.Normal
        '
        'panIntroBild
        '
        Me.panIntroBild.AccessibleDescription = Nothing
        Me.panIntroBild.AccessibleName = Nothing
        resources.ApplyResources(Me.panIntroBild, "panIntroBild")
        Me.panIntroBild.BackColor = System.Drawing.Color.FromArgb(CType(CType(214, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.panIntroBild.BackgroundImage = Nothing
        Me.panIntroBild.BorderColor = System.Drawing.Color.Navy
        Me.panIntroBild.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panIntroBild.BorderWidth = 2
        Me.panIntroBild.Controls.Add(Me.lblStartinfo)
        Me.panIntroBild.Controls.Add(Me.lblVersion)
        Me.panIntroBild.Controls.Add(Me.lblAppName)
        Me.panIntroBild.ForeColor = System.Drawing.Color.Navy
        Me.panIntroBild.Image = My.Resources.Resources.Introbild
        Me.panIntroBild.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.panIntroBild.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.panIntroBild.Name = "panIntroBild"
        Me.ToolTip_DK1.SetToolTip(Me.panIntroBild, resources.GetString("panIntroBild.ToolTip"))
        Me.panIntroBild.Typ = BelneNix.Panel_DK.enumTyp.Normal
        '
        'lblStartinfo
        '
        Me.lblStartinfo.AccessibleDescription = Nothing
        Me.lblStartinfo.AccessibleName = Nothing
        resources.ApplyResources(Me.lblStartinfo, "lblStartinfo")
        Me.lblStartinfo.BackColor = System.Drawing.Color.Transparent
        Me.lblStartinfo.ForeColor = System.Drawing.Color.Red
        Me.lblStartinfo.Name = "lblStartinfo"
        Me.lblStartinfo.StandardBackColor = True
        Me.lblStartinfo.StandardFont = False
        Me.lblStartinfo.StandardForeColor = False
        Me.ToolTip_DK1.SetToolTip(Me.lblStartinfo, resources.GetString("lblStartinfo.ToolTip"))
        '
        'lblVersion
        '
        Me.lblVersion.AccessibleDescription = Nothing
        Me.lblVersion.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.ForeColor = System.Drawing.Color.Navy
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.StandardBackColor = True
        Me.lblVersion.StandardFont = False
        Me.lblVersion.StandardForeColor = False
        Me.ToolTip_DK1.SetToolTip(Me.lblVersion, resources.GetString("lblVersion.ToolTip"))
        '
        'lblAppName
        '
        Me.lblAppName.AccessibleDescription = Nothing
        Me.lblAppName.AccessibleName = Nothing
        resources.ApplyResources(Me.lblAppName, "lblAppName")
        Me.lblAppName.BackColor = System.Drawing.Color.Transparent
        Me.lblAppName.ForeColor = System.Drawing.Color.Navy
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.StandardBackColor = True
        Me.lblAppName.StandardFont = False
        Me.lblAppName.StandardForeColor = False
        Me.ToolTip_DK1.SetToolTip(Me.lblAppName, resources.GetString("lblAppName.ToolTip"))
        '
        'ToolTip_DK1
        '
        resources.ApplyResources(Me.ToolTip_DK1, "ToolTip_DK1")
        '
        'UcKP
        '
        Me.UcKP.AccessibleDescription = Nothing
        Me.UcKP.AccessibleName = Nothing
        resources.ApplyResources(Me.UcKP, "UcKP")
        Me.UcKP.BackgroundImage = Nothing
        Me.UcKP.Name = "UcKP"
        Me.ToolTip_DK1.SetToolTip(Me.UcKP, resources.GetString("UcKP.ToolTip"))
        Me.UcKP.VisibleRoute = False
        Me.UcKP.VisibleSolldaten = False
        Me.UcKP.VisibleWegpunkt = False
        '
        'frmMain
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.panKarte)
        Me.Controls.Add(Me.panIntro)
        Me.Controls.Add(Me.UcKP)
        Me.Controls.Add(Me.panKPParent)
        Me.Name = "frmMain"
        Me.TitelBar = False
        Me.ToolTip_DK1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.Visible_HG = False
        Me.Visible_Logo = False
        Me.Controls.SetChildIndex(Me.panKPParent, 0)
        Me.Controls.SetChildIndex(Me.UcKP, 0)
        Me.Controls.SetChildIndex(Me.panIntro, 0)
        Me.Controls.SetChildIndex(Me.panKarte, 0)
        Me.panWegpunkte.ResumeLayout(False)
        Me.panPeilung.ResumeLayout(False)
        Me.panRouten.ResumeLayout(False)
        Me.panKarte.ResumeLayout(False)
        Me.panMovePlanortControl.ResumeLayout(False)
        Me.panMoveKP_Objekt.ResumeLayout(False)
        Me.panMoveWindlupe.ResumeLayout(False)
        Me.panMoveInfo.ResumeLayout(False)
        CType(Me.grdInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMoveGRIB.ResumeLayout(False)
        Me.panMoveKP_NavData.ResumeLayout(False)
        Me.panFilm.ResumeLayout(False)
        Me.panFilm.PerformLayout()
        CType(Me.tbFilmSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panAlarmzonen.ResumeLayout(False)
        Me.panTextmarkierungen.ResumeLayout(False)
        CType(Me.C1DateEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panKreuzPeilung.ResumeLayout(False)
        Me.panKoppelNav.ResumeLayout(False)
        CType(Me.fgridBuffer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panKoppelNavPosWahl.ResumeLayout(False)
        Me.panOptionen.ResumeLayout(False)
        Me.panMoveKP_SKK.ResumeLayout(False)
        Me.panMoveAutobahn.ResumeLayout(False)
        Me.panIntro.ResumeLayout(False)
        Me.panIntroBild.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
