Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("elvelix.vistanaut.ChartEngine.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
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
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_AufGrund() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_AufGrund", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_BeimFischfang() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_BeimFischfang", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_DurchTiefgangBeschraenkt() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_DurchTiefgangBeschraenkt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_EingeschraenktManoevrierfaehig() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_EingeschraenktManoevrierfaehig", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_Festgemacht() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_Festgemacht", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_InFahrtMotor() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_InFahrtMotor", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_InFahrtSegel() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_InFahrtSegel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_NichtDefiniert() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_NichtDefiniert", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_NichtUnterKommando() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_NichtUnterKommando", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_VorAnker() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_VorAnker", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISNavStat_WertReserviert() As String
            Get
                Return ResourceManager.GetString("_AISNavStat_WertReserviert", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISPosGen_Gering() As String
            Get
                Return ResourceManager.GetString("_AISPosGen_Gering", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISPosGen_Hoch() As String
            Get
                Return ResourceManager.GetString("_AISPosGen_Hoch", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_Bergungsfahrzeug() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_Bergungsfahrzeug", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_Frachter() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_Frachter", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_HafenTender() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_HafenTender", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_KeineAngabe() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_KeineAngabe", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_Lotsenschiff() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_Lotsenschiff", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_MedizinischeTransporte() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_MedizinischeTransporte", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_Passagierschiff() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_Passagierschiff", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_Reserve() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_Reserve", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_Schlepper() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_Schlepper", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_Sonstige() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_Sonstige", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_Strafverfolgung() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_Strafverfolgung", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_Tanker() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_Tanker", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_UmweltAnlagen() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_UmweltAnlagen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property _AISSchifftyp_WertReserviert() As String
            Get
                Return ResourceManager.GetString("_AISSchifftyp_WertReserviert", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property AlarmZonePunkt_3ds() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AlarmZonePunkt_3ds", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property AlarmZonePunkt_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AlarmZonePunkt_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property alarmzonepunkt_textur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("alarmzonepunkt_textur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property AlarmZonePunkt_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("AlarmZonePunkt_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property AlarmZoneSchliessen() As String
            Get
                Return ResourceManager.GetString("AlarmZoneSchliessen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property DREI_WOLKEN_GRAU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DREI_WOLKEN_GRAU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property DUNST() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DUNST", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Fadenkreuz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fadenkreuz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Fahne_3DS() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Fahne_3DS", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Fahne_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Fahne_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fahne_textur_flagge_h() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fahne_textur_flagge_h", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fahne_textur_flagge_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fahne_textur_flagge_v", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fahne_textur_fuss() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fahne_textur_fuss", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fahne_textur_fuss_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fahne_textur_fuss_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fahne_textur_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fahne_textur_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property fahne_textur_stiel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fahne_textur_stiel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Fahne_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Fahne_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property KueG() As String
            Get
                Return ResourceManager.GetString("KueG", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Line3D_3ds() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Line3D_3ds", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Line3D_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Line3D_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Line3D_Text() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Line3D_Text", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Line3D_Text1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Line3D_Text1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Line3D_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Line3D_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property MessStock_3DS() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MessStock_3DS", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property MessStock_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MessStock_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property messstock_textur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("messstock_textur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property messstock_textur_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("messstock_textur_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property messstock_textur_pkt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("messstock_textur_pkt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property messstock_textur_u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("messstock_textur_u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property MessStock_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MessStock_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MOB() As String
            Get
                Return ResourceManager.GetString("MOB", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property MOB_Hinweis() As String
            Get
                Return ResourceManager.GetString("MOB_Hinweis", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Msg_DeviceUngueltig() As String
            Get
                Return ResourceManager.GetString("Msg_DeviceUngueltig", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Msg_UngueltigesBildformat() As String
            Get
                Return ResourceManager.GetString("Msg_UngueltigesBildformat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Navioncs_KartenFehler() As String
            Get
                Return ResourceManager.GetString("Navioncs_KartenFehler", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Ablassstelle() As String
            Get
                Return ResourceManager.GetString("NavL_Ablassstelle", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Adresse() As String
            Get
                Return ResourceManager.GetString("NavL_Adresse", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_AgesuchteGebiete() As String
            Get
                Return ResourceManager.GetString("NavL_AgesuchteGebiete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Ankergebiet() As String
            Get
                Return ResourceManager.GetString("NavL_Ankergebiet", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Bauten() As String
            Get
                Return ResourceManager.GetString("NavL_Bauten", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_BautenKueste() As String
            Get
                Return ResourceManager.GetString("NavL_BautenKueste", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Beschriftung() As String
            Get
                Return ResourceManager.GetString("NavL_Beschriftung", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_DiverseDaten() As String
            Get
                Return ResourceManager.GetString("NavL_DiverseDaten", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Eisenbahnen() As String
            Get
                Return ResourceManager.GetString("NavL_Eisenbahnen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Faehrstrecken() As String
            Get
                Return ResourceManager.GetString("NavL_Faehrstrecken", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Fischereigebiete() As String
            Get
                Return ResourceManager.GetString("NavL_Fischereigebiete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Gebaeude() As String
            Get
                Return ResourceManager.GetString("NavL_Gebaeude", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_GezeitenStroemungen() As String
            Get
                Return ResourceManager.GetString("NavL_GezeitenStroemungen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Grundbezeichnungen() As String
            Get
                Return ResourceManager.GetString("NavL_Grundbezeichnungen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Haefen() As String
            Get
                Return ResourceManager.GetString("NavL_Haefen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Hoehendarstellung() As String
            Get
                Return ResourceManager.GetString("NavL_Hoehendarstellung", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Kabel() As String
            Get
                Return ResourceManager.GetString("NavL_Kabel", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Klippen() As String
            Get
                Return ResourceManager.GetString("NavL_Klippen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Land() As String
            Get
                Return ResourceManager.GetString("NavL_Land", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Landmarken() As String
            Get
                Return ResourceManager.GetString("NavL_Landmarken", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_MagnAnamalien() As String
            Get
                Return ResourceManager.GetString("NavL_MagnAnamalien", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Manoever() As String
            Get
                Return ResourceManager.GetString("NavL_Manoever", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Metadaten() As String
            Get
                Return ResourceManager.GetString("NavL_Metadaten", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_MilitaerischeGeiete() As String
            Get
                Return ResourceManager.GetString("NavL_MilitaerischeGeiete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Navigationshilfen() As String
            Get
                Return ResourceManager.GetString("NavL_Navigationshilfen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_NichtVermesseneGebiete() As String
            Get
                Return ResourceManager.GetString("NavL_NichtVermesseneGebiete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_OffshoreAnlagen() As String
            Get
                Return ResourceManager.GetString("NavL_OffshoreAnlagen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Rohrleitungen() As String
            Get
                Return ResourceManager.GetString("NavL_Rohrleitungen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Schifffahrtshindernisse() As String
            Get
                Return ResourceManager.GetString("NavL_Schifffahrtshindernisse", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Schifffahrtswege() As String
            Get
                Return ResourceManager.GetString("NavL_Schifffahrtswege", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Seen() As String
            Get
                Return ResourceManager.GetString("NavL_Seen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Service() As String
            Get
                Return ResourceManager.GetString("NavL_Service", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Siedlung() As String
            Get
                Return ResourceManager.GetString("NavL_Siedlung", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Sperrgebiete() As String
            Get
                Return ResourceManager.GetString("NavL_Sperrgebiete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Strassen() As String
            Get
                Return ResourceManager.GetString("NavL_Strassen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Tiefenangaben() As String
            Get
                Return ResourceManager.GetString("NavL_Tiefenangaben", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Tiefenlinien() As String
            Get
                Return ResourceManager.GetString("NavL_Tiefenlinien", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Vegetation() As String
            Get
                Return ResourceManager.GetString("NavL_Vegetation", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Verkehr() As String
            Get
                Return ResourceManager.GetString("NavL_Verkehr", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Verkehrsgebiete() As String
            Get
                Return ResourceManager.GetString("NavL_Verkehrsgebiete", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_VermessenePunkte() As String
            Get
                Return ResourceManager.GetString("NavL_VermessenePunkte", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Verwaltungsbereich() As String
            Get
                Return ResourceManager.GetString("NavL_Verwaltungsbereich", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Wasserlinien() As String
            Get
                Return ResourceManager.GetString("NavL_Wasserlinien", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property NavL_Wracks() As String
            Get
                Return ResourceManager.GetString("NavL_Wracks", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NEBEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NEBEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property REGEN_MITTEL_WOLKEN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("REGEN_MITTEL_WOLKEN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property REGEN_SCHWACH_WOLKEN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("REGEN_SCHWACH_WOLKEN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property REGEN_STARK_WOLKEN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("REGEN_STARK_WOLKEN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property REGEN_WOLKE_GRAU_BLAU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("REGEN_WOLKE_GRAU_BLAU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Ring_3DS() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Ring_3DS", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Ring_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Ring_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Ring_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Ring_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ringtextur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ringtextur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Route_exist() As String
            Get
                Return ResourceManager.GetString("Route_exist", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_AIS_3ds() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_AIS_3ds", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_AIS_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_AIS_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_AIS_Text_Beweg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_AIS_Text_Beweg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_AIS_Text_imUmkreis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_AIS_Text_imUmkreis", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_AIS_Text_oBeweg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_AIS_Text_oBeweg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_AIS_Text_Unklar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_AIS_Text_Unklar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schiff_ais_textur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schiff_ais_textur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_AIS_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_AIS_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_M_Bild() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_M_Bild", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_M3D_3ds() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_M3D_3ds", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_M3D_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_M3D_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_M3D_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_M3D_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_S_Bild() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_S_Bild", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schiff_s_textur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schiff_s_textur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_S3D_3ds() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_S3D_3ds", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_S3D_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_S3D_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_S3D_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_S3D_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_Sm3D_3DS() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_Sm3D_3DS", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_Sm3D_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_Sm3D_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property Schiff_Sm3D_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_Sm3D_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_SymbAnkern() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_SymbAnkern", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_SymbFahrt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_SymbFahrt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_SymbLiegen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_SymbLiegen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_SymbSonstiges() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_SymbSonstiges", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Schiff_SymbWarten() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Schiff_SymbWarten", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schiff_textur_mast() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schiff_textur_mast", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schiff_textur_s2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schiff_textur_s2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schiff_textur_segel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schiff_textur_segel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schifftextur_m() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schifftextur_m", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schifftextur_m_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schifftextur_m_v", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schifftextur_m2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schifftextur_m2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schifftextur_m3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schifftextur_m3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property schifftextur_s() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schifftextur_s", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SCHNEE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SCHNEE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SCHNEE_LEICHT() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SCHNEE_LEICHT", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SCHNEE_REGEN_WOLKEN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SCHNEE_REGEN_WOLKEN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SCHNEE_WOLKE_BLAU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SCHNEE_WOLKE_BLAU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SONNE_MOND_HIMMEL_BLAU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SONNE_MOND_HIMMEL_BLAU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SONNE_MOND_HIMMEL_WOLKE_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SONNE_MOND_HIMMEL_WOLKE_30", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SONNE_MOND_HIMMEL_WOLKE_50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SONNE_MOND_HIMMEL_WOLKE_50", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property StockRouteOpt_3ds() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("StockRouteOpt_3ds", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property StockRouteOpt_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("StockRouteOpt_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property StockRouteOpt_Text() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StockRouteOpt_Text", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property StockRouteOpt_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("StockRouteOpt_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Stroemung_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stroemung_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Stroemung_02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stroemung_02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Stroemung_06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stroemung_06", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Stroemung_11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stroemung_11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Stroemung_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stroemung_16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Stroemung_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stroemung_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property TextMarkierung_3ds() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("TextMarkierung_3ds", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property TextMarkierung_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("TextMarkierung_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property textmarkierung_textur_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("textmarkierung_textur_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property textmarkierung_textur_u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("textmarkierung_textur_u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property textmarkierung_textur1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("textmarkierung_textur1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property textmarkierung_textur2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("textmarkierung_textur2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property Textmarkierung_Ueberschreiben() As String
            Get
                Return ResourceManager.GetString("Textmarkierung_Ueberschreiben", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property TextMarkierung_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("TextMarkierung_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property turm3D() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("turm3D", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property turm3D_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("turm3D_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property turm3D_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("turm3D_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property turmtextur_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("turmtextur_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property turmtextur_u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("turmtextur_u", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property turmtextur_u2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("turmtextur_u2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property VueG() As String
            Get
                Return ResourceManager.GetString("VueG", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_0", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_16", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_27() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_27", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_32", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_37() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_37", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_42() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_42", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_47() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_47", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_52() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_52", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_57() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_57", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_6", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_62() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_62", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_67() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_67", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_72() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_72", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Wind_77() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wind_77", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property WOLKEN_BLITZ_HAGEL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WOLKEN_BLITZ_HAGEL", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property WOLKEN_BLITZ_REGEN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WOLKEN_BLITZ_REGEN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property WOLKEN_BLITZ_REGEN_BLAU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WOLKEN_BLITZ_REGEN_BLAU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property WP() As String
            Get
                Return ResourceManager.GetString("WP", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized string.
        '''</summary>
        Friend ReadOnly Property WP_Ueberschreiben() As String
            Get
                Return ResourceManager.GetString("WP_Ueberschreiben", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property wpmark_textur() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wpmark_textur", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property wpmark_textur_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wpmark_textur_o", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property WPMarkierung_3DS() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("WPMarkierung_3DS", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property WPMarkierung_an8() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("WPMarkierung_an8", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized byte array.
        '''</summary>
        Friend ReadOnly Property WPMarkierung_x() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("WPMarkierung_x", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
    End Module
End Namespace
