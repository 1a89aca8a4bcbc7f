Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("elvelix.vistanaut.GPS.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die GPS-Port ist belegt durch anderes Programm ähnelt.
        '''</summary>
        Friend ReadOnly Property Error_PortBelegt() As String
            Get
                Return ResourceManager.GetString("Error_PortBelegt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die GPS-Port konnte wg. unklaren Fehler nicht geöffnet werden ähnelt.
        '''</summary>
        Friend ReadOnly Property Error_PortSonstige() As String
            Get
                Return ResourceManager.GetString("Error_PortSonstige", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die GPS-Navigation ähnelt.
        '''</summary>
        Friend ReadOnly Property GPS_Navigation() As String
            Get
                Return ResourceManager.GetString("GPS_Navigation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property HKREIS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HKREIS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Koppelnavigation ähnelt.
        '''</summary>
        Friend ReadOnly Property Koppelnavigation() As String
            Get
                Return ResourceManager.GetString("Koppelnavigation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KREIS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KREIS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Einstellung von Port wäre OK, jetzt kann mit der Konfiguration eines anderen GPS-Types fortgesetzt werden ähnelt.
        '''</summary>
        Friend ReadOnly Property Msg_PortGefunden() As String
            Get
                Return ResourceManager.GetString("Msg_PortGefunden", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die An dem seriellem Port wurde keine NMEA-Daten ähnelt.
        '''</summary>
        Friend ReadOnly Property Msg_PortNichtGefunden() As String
            Get
                Return ResourceManager.GetString("Msg_PortNichtGefunden", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Port konnte nicht geöffnet werden ähnelt.
        '''</summary>
        Friend ReadOnly Property Msg_PortOeffnenFehler() As String
            Get
                Return ResourceManager.GetString("Msg_PortOeffnenFehler", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Ports müssen verschieden sein ähnelt.
        '''</summary>
        Friend ReadOnly Property Msg_PortsIdentisch() As String
            Get
                Return ResourceManager.GetString("Msg_PortsIdentisch", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Port wird benutzt von ähnelt.
        '''</summary>
        Friend ReadOnly Property PortFrei() As String
            Get
                Return ResourceManager.GetString("PortFrei", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge, die Port wird benutzt für ähnelt.
        '''</summary>
        Friend ReadOnly Property PortWieGPS() As String
            Get
                Return ResourceManager.GetString("PortWieGPS", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
