Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("FotoBeschriften.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Bildleiste() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bildleiste", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bildleiste2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bildleiste2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Border10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Border10", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Brush14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Brush14", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ButtonCyan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonCyan", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ButtonCyanSP() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonCyanSP", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ButtonEllipse() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonEllipse", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ButtonEllipse1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonEllipse1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ButtonGrau() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonGrau", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ButtonMagenta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonMagenta", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ButtonOcker() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ButtonOcker", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Demobild() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Demobild", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Doppelpfeil() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Doppelpfeil", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FBStile() As String
            Get
                Return ResourceManager.GetString("FBStile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Fenster1024() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fenster1024", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fenster1280() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fenster1280", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fenster1920() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fenster1920", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fontbild() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fontbild", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FontbildE() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FontbildE", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FotoBeschriften() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("FotoBeschriften", resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Fragezeichen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fragezeichen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Grau() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Grau", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lesefehler() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Lesefehler", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MPar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MPar", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MVor1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MVor1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MVor1b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MVor1b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MVor2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MVor2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MVor2b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MVor2b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MVor3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MVor3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MVor3b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MVor3b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MZur1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MZur1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MZur1b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MZur1b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MZur2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MZur2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MZur2b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MZur2b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MZur3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MZur3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MZur3b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MZur3b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P01", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P02", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P03", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P031() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P031", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P04", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P05", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P06", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P07() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P07", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P08() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P08", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P09() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P09", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P10", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P11", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P12", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P14", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P15", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P17", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P18() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P18", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P19", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P20", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P21", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P22", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P23", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property P24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("P24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pfeil() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pfeil", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PfeilLR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PfeilLR", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PfeilLRNeu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PfeilLRNeu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PfeilRL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PfeilRL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R011() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R011", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R012", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R013() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R013", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R014() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R014", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R015() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R015", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R016() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R016", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R017() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R017", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R021() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R021", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R022", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R023() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R023", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R024() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R024", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R025() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R025", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R026() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R026", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R027() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R027", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R031() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R031", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R032() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R032", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R033() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R033", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R034() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R034", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R035() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R035", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R036() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R036", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R037() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R037", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R041() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R041", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R042() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R042", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R043() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R043", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R044() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R044", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R045() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R045", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R046() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R046", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R047() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R047", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R051() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R051", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R052() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R052", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R053() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R053", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R054() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R054", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R055() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R055", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R056() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R056", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R057() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R057", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R061() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R061", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R062() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R062", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R063() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R063", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R064() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R064", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R065() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R065", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R066() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R066", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property R067() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("R067", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T011() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T011", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T012() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T012", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T013() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T013", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T014() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T014", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T015() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T015", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T016() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T016", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T017() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T017", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T021() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T021", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T022() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T022", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T023() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T023", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T024() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T024", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T025() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T025", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T026() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T026", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T027() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T027", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T031() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T031", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T032() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T032", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T033() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T033", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T034() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T034", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T035() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T035", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T036() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T036", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T037() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T037", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T041() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T041", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T042() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T042", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T043() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T043", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T044() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T044", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T045() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T045", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T046() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T046", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T047() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T047", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T051() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T051", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T052() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T052", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T053() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T053", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T054() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T054", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T055() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T055", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T056() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T056", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T057() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T057", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T061() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T061", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T062() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T062", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T063() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T063", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T064() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T064", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T065() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T065", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T066() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T066", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T067() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T067", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T071() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T071", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T072() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T072", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T073() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T073", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T074() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T074", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T075() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T075", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T076() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T076", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T077() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T077", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T081() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T081", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T082() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T082", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T083() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T083", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T084() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T084", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T085() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T085", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T086() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T086", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T087() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T087", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ThumbErr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ThumbErr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tipp1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tipp1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Tipp2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Tipp2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Trichter() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Trichter", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
