Option Strict On
Option Explicit On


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
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""E:\Dokumente und Einstellungen\Benutzer1"& _ 
            "\Eigene Dateien\TalviVan\Vistanaut\Logbuch\Log_Standard.mdb"";Persist Secur"& _ 
            "ity Info=True;Password=<PASSWORD>;User ID=<USER_ID>;Jet OLEDB:System database=""E:\Doku"& _ 
            "mente und Einstellungen\Benutzer1\Eigene Dateien\TalviVan\Vistanaut\ynp3.mdw"";Jet"& _ 
            " OLEDB:Database Password=<PASSWORD>"),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString)>  _
        Public ReadOnly Property Log_StandardConnectionString() As String
            Get
                Return CType(Me("Log_StandardConnectionString"),String)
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
        Friend ReadOnly Property Settings() As Global.elvelix.vistanaut.Logbuch.My.MySettings
            Get
                Return Global.elvelix.vistanaut.Logbuch.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
