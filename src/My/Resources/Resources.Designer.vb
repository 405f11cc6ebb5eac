Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("S32Terminal.Resources", GetType(Resources).Assembly)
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
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property _1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property airhorn() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("airhorn", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Arrow_Info() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Arrow-Info", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BIDhelpDE2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BIDhelpDE2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property BIDhelpEN3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("BIDhelpEN3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property big_bopper_hello_baby() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("big_bopper_hello_baby", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property connected() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("connected", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property cuckoo() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("cuckoo", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property disconnected() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("disconnected", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Eight() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Eight", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Eight_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Eight-2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Eight1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Eight1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property EightB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EightB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ESCinfoDE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ESCinfoDE", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ESCinfoDE1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ESCinfoDE1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ESCinfoDEnewJpro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ESCinfoDEnewJpro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ESCinfoDEnewTRIB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ESCinfoDEnewTRIB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ESCinfoEN() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ESCinfoEN", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ESCinfoEN1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ESCinfoEN1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ESCinfoENnewJpro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ESCinfoENnewJpro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ESCinfoENnewTRIB() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ESCinfoENnewTRIB", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Five() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Five", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property flush_y() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("flush_y", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Four() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Four", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property getrennt() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("getrennt", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GlobusR2small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GlobusR2small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GlobusR2small1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GlobusR2small1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GlobusR2small2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GlobusR2small2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property GlobusS32small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GlobusS32small", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property hasta_la_vista_baby() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("hasta_la_vista_baby", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property hasta_la_vista_baby1() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("hasta_la_vista_baby1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property ill_be_back() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("ill_be_back", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property microSD() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("microSD", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property microSD1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("microSD1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property microSDnontrans() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("microSDnontrans", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property microSDnontransSmall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("microSDnontransSmall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property microSDtrans() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("microSDtrans", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property musicfox1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("musicfox1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property musicOFF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("musicOFF", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property musicON() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("musicON", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mymute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mymute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property mynomute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mynomute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NOAA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NOAA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property One() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("One", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property One1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("One1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property One2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("One2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property quick_fart_x() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("quick_fart_x", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property R2bufferV4_AlarmConnection() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R2bufferV4-AlarmConnection", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RedCross() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RedCross", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32_Sbus2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32-Sbus2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsides() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsides", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsides2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsides2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsides3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsides3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsides4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsides4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsidesII4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsidesII4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsidesII4_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsidesII4-2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsidesII4_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsidesII4-21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsidesII4_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsidesII4-22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsidesII4_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsidesII4-23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32bothsidesII4_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32bothsidesII4-24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32botSmall() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32botSmall", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32botSmall90() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32botSmall90", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32titleline2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32titleline2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32view1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32view1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32view2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32view2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32view3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32view3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32view4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32view4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property S32view5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("S32view5", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Seven() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Seven", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Six() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Six", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property t3_dont_do_dat() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("t3_dont_do_dat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property t3_programmed() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("t3_programmed", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property t3_terminated() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("t3_terminated", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Three() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Three", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Two() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Two", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Two1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Two1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Two2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Two2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Unidisplay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Unidisplay", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property unmute() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("unmute", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property verbunden() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("verbunden", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property whah_whah() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("whah_whah", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.IO.UnmanagedMemoryStream.
        '''</summary>
        Friend ReadOnly Property yay_z() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("yay_z", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property YouThink() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("YouThink", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property YouThink2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("YouThink2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property YouThink3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("YouThink3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
