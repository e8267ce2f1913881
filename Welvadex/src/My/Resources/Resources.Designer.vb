Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Visszaadja a(z) Welvadex.Resources osztály által használt gyorsítótárazott ResourceManager példányt.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Welvadex.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Az összes erőforrás aktuális szálának CurrentUICulture tulajdonságát felülbíráló
        '''  CurrentUICulture tulajdonság felülírása az aktuális szál számára.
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
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property About___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("About___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Accept___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Accept___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Add___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Add___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property All_reports___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("All_reports___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Application___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Application___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Apply___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Apply___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Cancel___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cancel___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Close___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Close___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Create___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Create___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Danger___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Danger___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Delete___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property demo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("demo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Destroy___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Destroy___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Download() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Download", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Download_button___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Download_button___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Edit_document___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Edit_document___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Email_archive___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Email_archive___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Error___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Error___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Exits() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Exits", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Gear___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Gear___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Get_message___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Get_message___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Green_pencil___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Green_pencil___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Help___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Info___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Info___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Keys___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Keys___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property List___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("List___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Lists___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lists___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Locked_door___Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Locked_door___Copy", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Mark_box() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Mark_box", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property No_entry() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("No_entry", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Plus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property PrintPreviewHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintPreviewHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Remove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Remove", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property SaveHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SaveHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Turn_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Turn_off", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Turn_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Turn_on", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Warning() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Warning", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property Zalktisudenszime() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Zalktisudenszime", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  A lokalizált erőforrást megkereső keresési (System.Drawing.Bitmap) típusú sablontulajdonság.
        '''</summary>
        Friend ReadOnly Property zalktisudenszime1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zalktisudenszime1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
