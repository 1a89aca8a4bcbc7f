Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("51, 69, 135")>  _
        Public Property ButtonColor1_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor1_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor1_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("154, 155, 172")>  _
        Public Property ButtonColor2_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor2_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor2_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 27, 119")>  _
        Public Property ButtonCheckedColor1_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor1_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor1_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("51, 69, 135")>  _
        Public Property ButtonCheckedColor2_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor2_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor2_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("184, 185, 192")>  _
        Public Property BackColorForm_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorForm_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorForm_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0, 40")>  _
        Public Property ForeColorEdit_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorEdit_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorEdit_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0, 40")>  _
        Public Property ForeColorLabel_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorLabel_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorLabel_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ivory")>  _
        Public Property BackColorEdit_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorEdit_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorEdit_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0, 40")>  _
        Public Property FormBorderColor_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("FormBorderColor_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FormBorderColor_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0, 90")>  _
        Public Property TitelLeisteColor1_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor1_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor1_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("150, 170, 190")>  _
        Public Property TitelLeisteColor2_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor2_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor2_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("99, 112, 154")>  _
        Public Property MenuAreaBackColor_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaBackColor_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaBackColor_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 23, 95")>  _
        Public Property MenuAreaLineColor_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaLineColor_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaLineColor_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gainsboro")>  _
        Public Property BackColorGrid_F1() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorGrid_F1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorGrid_F1") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ivory")>  _
        Public Property BackColorEdit_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorEdit_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorEdit_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gainsboro")>  _
        Public Property BackColorGrid_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorGrid_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorGrid_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("205, 212, 204")>  _
        Public Property BackColorForm_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorForm_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorForm_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("67, 139, 34")>  _
        Public Property ButtonCheckedColor1_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor1_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor1_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("109, 165, 91")>  _
        Public Property ButtonCheckedColor2_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor2_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor2_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("109, 165, 91")>  _
        Public Property ButtonColor1_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor1_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor1_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("195, 212, 194")>  _
        Public Property ButtonColor2_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor2_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor2_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 50, 0")>  _
        Public Property ForeColorEdit_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorEdit_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorEdit_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 50, 0")>  _
        Public Property ForeColorLabel_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorLabel_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorLabel_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0, 50, 0")>  _
        Public Property FormBorderColor_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("FormBorderColor_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FormBorderColor_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("172, 204, 159")>  _
        Public Property MenuAreaBackColor_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaBackColor_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaBackColor_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("73, 145, 40")>  _
        Public Property MenuAreaLineColor_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaLineColor_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaLineColor_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DarkGreen")>  _
        Public Property TitelLeisteColor1_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor1_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor1_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("220, 240, 200")>  _
        Public Property TitelLeisteColor2_F2() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor2_F2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor2_F2") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ivory")>  _
        Public Property BackColorEdit_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorEdit_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorEdit_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ivory")>  _
        Public Property BackColorEdit_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorEdit_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorEdit_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property BackColorEdit_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorEdit_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorEdit_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("212, 204, 205")>  _
        Public Property BackColorForm_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorForm_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorForm_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("155, 144, 152")>  _
        Public Property BackColorForm_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorForm_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorForm_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("156, 156, 156")>  _
        Public Property BackColorForm_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorForm_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorForm_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gainsboro")>  _
        Public Property BackColorGrid_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorGrid_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorGrid_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property BackColorGrid_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorGrid_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorGrid_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Gray")>  _
        Public Property BackColorGrid_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorGrid_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorGrid_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("107, 0, 1")>  _
        Public Property ButtonCheckedColor1_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor1_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor1_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("47, 0, 20")>  _
        Public Property ButtonCheckedColor1_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor1_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor1_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50, 50, 50")>  _
        Public Property ButtonCheckedColor1_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor1_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor1_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("147, 0, 1")>  _
        Public Property ButtonCheckedColor2_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor2_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor2_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80, 0, 20")>  _
        Public Property ButtonCheckedColor2_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor2_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor2_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80, 80, 80")>  _
        Public Property ButtonCheckedColor2_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor2_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor2_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("147, 0, 1")>  _
        Public Property ButtonColor1_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor1_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor1_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80, 0, 20")>  _
        Public Property ButtonColor1_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor1_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor1_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("80, 80, 80")>  _
        Public Property ButtonColor1_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor1_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor1_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("192, 84, 86")>  _
        Public Property ButtonColor2_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor2_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor2_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("132, 24, 46")>  _
        Public Property ButtonColor2_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor2_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor2_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("170, 170, 170")>  _
        Public Property ButtonColor2_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor2_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor2_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50, 0, 0")>  _
        Public Property ForeColorEdit_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorEdit_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorEdit_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30, 0, 0")>  _
        Public Property ForeColorEdit_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorEdit_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorEdit_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ForeColorEdit_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorEdit_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorEdit_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50, 0, 0")>  _
        Public Property ForeColorLabel_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorLabel_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorLabel_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Snow")>  _
        Public Property ForeColorLabel_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorLabel_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorLabel_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property ForeColorLabel_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorLabel_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorLabel_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50, 0, 0")>  _
        Public Property FormBorderColor_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("FormBorderColor_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FormBorderColor_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("30, 0, 10")>  _
        Public Property FormBorderColor_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("FormBorderColor_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FormBorderColor_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FormBorderColor_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("FormBorderColor_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FormBorderColor_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("180, 60, 65")>  _
        Public Property MenuAreaBackColor_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaBackColor_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaBackColor_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("140, 60, 65")>  _
        Public Property MenuAreaBackColor_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaBackColor_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaBackColor_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("160, 160, 160")>  _
        Public Property MenuAreaBackColor_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaBackColor_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaBackColor_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("85, 0, 0")>  _
        Public Property MenuAreaLineColor_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaLineColor_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaLineColor_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("25, 0, 20")>  _
        Public Property MenuAreaLineColor_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaLineColor_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaLineColor_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("45, 45, 45")>  _
        Public Property MenuAreaLineColor_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaLineColor_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaLineColor_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("69, 0, 0")>  _
        Public Property TitelLeisteColor1_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor1_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor1_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("9, 0, 20")>  _
        Public Property TitelLeisteColor1_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor1_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor1_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("10, 10, 10")>  _
        Public Property TitelLeisteColor1_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor1_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor1_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("180, 60, 65")>  _
        Public Property TitelLeisteColor2_F3() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor2_F3"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor2_F3") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("120, 0, 25")>  _
        Public Property TitelLeisteColor2_F4() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor2_F4"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor2_F4") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("190, 190, 190")>  _
        Public Property TitelLeisteColor2_F5() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor2_F5"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor2_F5") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("210, 210, 210")>  _
        Public Property ButtonColor2_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor2_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor2_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("85, 85, 85")>  _
        Public Property MenuAreaLineColor_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaLineColor_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaLineColor_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property ForeColorEdit_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorEdit_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorEdit_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("120, 120, 120")>  _
        Public Property ButtonCheckedColor2_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor2_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor2_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50, 50, 50")>  _
        Public Property TitelLeisteColor1_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor1_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor1_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
        Public Property BackColorEdit_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorEdit_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorEdit_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightGray")>  _
        Public Property BackColorGrid_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorGrid_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorGrid_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
        Public Property FormBorderColor_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("FormBorderColor_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FormBorderColor_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("200, 200, 200")>  _
        Public Property MenuAreaBackColor_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaBackColor_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaBackColor_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("40, 40, 40")>  _
        Public Property ForeColorLabel_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorLabel_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorLabel_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("120, 120, 120")>  _
        Public Property ButtonColor1_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor1_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor1_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("196, 196, 196")>  _
        Public Property BackColorForm_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorForm_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorForm_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("90, 90, 90")>  _
        Public Property ButtonCheckedColor1_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor1_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor1_F6") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("230, 230, 230")>  _
        Public Property TitelLeisteColor2_F6() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor2_F6"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor2_F6") = value
            End Set
        End Property
    End Class
End Namespace
