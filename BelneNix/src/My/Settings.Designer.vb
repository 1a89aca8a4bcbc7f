Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "Funktion zum automatischen Speichern von My.Settings"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region

        'Mono schreibt nie gelesene Werte leer in die user.config; so kommt jeder Wert mit.
        Public Overrides Sub Save()
            For Each p As Global.System.Configuration.SettingsProperty In Me.Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("3"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonBorderWidth3D() As Integer
            Get
                Return CType(Me("ButtonBorderWidth3D"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("85"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonIlluminationAngle() As Integer
            Get
                Return CType(Me("ButtonIlluminationAngle"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("100"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonCornerRoundness() As Integer
            Get
                Return CType(Me("ButtonCornerRoundness"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Angle"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonBlendMode() As String
            Get
                Return CType(Me("ButtonBlendMode"),String)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Yellow"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonMouseOverColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonMouseOverColor"),Global.System.Drawing.Color)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Angle"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonBlendModeChecked() As String
            Get
                Return CType(Me("ButtonBlendModeChecked"),String)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt, style=Bold"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FontEdit() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontEdit"),Global.System.Drawing.Font)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt, style=Bold"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FontLabel() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontLabel"),Global.System.Drawing.Font)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Vistanaut"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationName_kurz() As String
            Get
                Return CType(Me("ApplicationName_kurz"),String)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Vistanaut"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ApplicationName_lang() As String
            Get
                Return CType(Me("ApplicationName_lang"),String)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("100"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonWidthSmall() As Integer
            Get
                Return CType(Me("ButtonWidthSmall"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("160"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonWidthLarge() As Integer
            Get
                Return CType(Me("ButtonWidthLarge"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("60"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonHeight() As Integer
            Get
                Return CType(Me("ButtonHeight"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FontButtonDX() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontButtonDX"),Global.System.Drawing.Font)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Arial, 12pt, style=Bold"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FontButton() As Global.System.Drawing.Font
            Get
                Return CType(Me("FontButton"),Global.System.Drawing.Font)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("1"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonBorderSize() As Integer
            Get
                Return CType(Me("ButtonBorderSize"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("1"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonMenuBorderSize() As Integer
            Get
                Return CType(Me("ButtonMenuBorderSize"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("90"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonMenuIlluminationAngle() As Integer
            Get
                Return CType(Me("ButtonMenuIlluminationAngle"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("100"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonMenuCornerRoundness() As Integer
            Get
                Return CType(Me("ButtonMenuCornerRoundness"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("4"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonMenuBorderWidth3D() As Integer
            Get
                Return CType(Me("ButtonMenuBorderWidth3D"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Convex"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ButtonMenuBlendMode() As String
            Get
                Return CType(Me("ButtonMenuBlendMode"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("131, 149, 195")>  _
        Public Property ButtonMenuColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonMenuColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonMenuColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("214, 215, 222")>  _
        Public Property ButtonMenuColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonMenuColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonMenuColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("74, 107, 189")>  _
        Public Property ButtonMenuCheckedColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonMenuCheckedColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonMenuCheckedColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("131, 149, 195")>  _
        Public Property ButtonMenuCheckedColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonMenuCheckedColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonMenuCheckedColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("25"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupBoxRoudness() As Integer
            Get
                Return CType(Me("GroupBoxRoudness"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("3"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MenuAreaLineWidth() As Integer
            Get
                Return CType(Me("MenuAreaLineWidth"),Integer)
            End Get
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Log_Standard.mdb"),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LogBuchDB_Standard() As String
            Get
                Return CType(Me("LogBuchDB_Standard"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("131, 149, 195")>  _
        Public Property ButtonColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("214, 215, 222")>  _
        Public Property ButtonColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("74, 107, 189")>  _
        Public Property ButtonCheckedColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("131, 149, 195")>  _
        Public Property ButtonCheckedColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("ButtonCheckedColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ButtonCheckedColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("214, 215, 222")>  _
        Public Property BackColorForm() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorForm"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorForm") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Navy")>  _
        Public Property ForeColorEdit() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorEdit"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorEdit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Navy")>  _
        Public Property ForeColorLabel() As Global.System.Drawing.Color
            Get
                Return CType(Me("ForeColorLabel"),Global.System.Drawing.Color)
            End Get
            Set
                Me("ForeColorLabel") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Ivory")>  _
        Public Property BackColorEdit() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorEdit"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorEdit") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Navy")>  _
        Public Property FormBorderColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("FormBorderColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("FormBorderColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("DarkBlue")>  _
        Public Property TitelLeisteColor1() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor1"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("LightSteelBlue")>  _
        Public Property TitelLeisteColor2() As Global.System.Drawing.Color
            Get
                Return CType(Me("TitelLeisteColor2"),Global.System.Drawing.Color)
            End Get
            Set
                Me("TitelLeisteColor2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("131, 149, 195")>  _
        Public Property MenuAreaBackColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaBackColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaBackColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("70, 103, 185")>  _
        Public Property MenuAreaLineColor() As Global.System.Drawing.Color
            Get
                Return CType(Me("MenuAreaLineColor"),Global.System.Drawing.Color)
            End Get
            Set
                Me("MenuAreaLineColor") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("224, 224, 224")>  _
        Public Property BackColorGrid() As Global.System.Drawing.Color
            Get
                Return CType(Me("BackColorGrid"),Global.System.Drawing.Color)
            End Get
            Set
                Me("BackColorGrid") = value
            End Set
        End Property
        
        <Global.System.Configuration.DefaultSettingValueAttribute("Diese Funktion ist noch nicht realisiert."),  _
         Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FunktionNichtRealisiert() As String
            Get
                Return CType(Me("FunktionNichtRealisiert"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As My.MySettings
            Get
                Return My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
