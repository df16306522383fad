Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("DalviRo.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property back() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("back", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bback() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bback", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bback_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bback_disabled", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bback_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bback_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bclose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bclose", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bclose_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bclose_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property beyedropper() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("beyedropper", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property beyedropper_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("beyedropper_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bframe_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bframe_b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bframe_b_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bframe_b_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bframe_b_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bframe_b_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bframe_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bframe_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bframe_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bframe_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bframe_t() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bframe_t", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bframe_t_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bframe_t_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bframe_t_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bframe_t_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bfwd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bfwd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bfwd_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bfwd_disabled", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bfwd_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bfwd_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bgenerate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bgenerate", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bgenerate_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bgenerate_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bgenopal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bgenopal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bgradient() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bgradient", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bgradient_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bgradient_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bgradient_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bgradient_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bgradient_t_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bgradient_t_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bgradient_t_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bgradient_t_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bL() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bL", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property blogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("blogo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmin", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bmin_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bmin_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bminus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bminus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bminus_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bminus_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bplus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bplus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bplus_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bplus_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bslider() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bslider", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bslider_circle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bslider_circle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btab_corner_b_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btab_corner_b_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btab_corner_b_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btab_corner_b_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btab_corner_t_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btab_corner_t_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btab_corner_t_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btab_corner_t_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btab_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btab_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btab_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("btab_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property C() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("C", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property color() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("color", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property color_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("color_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property color_input() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("color_input", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ColorPicker() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ColorPicker", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eyedropper() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eyedropper", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eyedropper_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eyedropper_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frame_b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_b_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frame_b_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_b_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frame_b_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frame_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frame_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_t() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frame_t", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_t_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frame_t_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property frame_t_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frame_t_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fwd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fwd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property generate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("generate", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property genopal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("genopal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gp25_box3_220x220() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gp25_box3_220x220", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gray_genopal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gray_genopal", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gray_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gray_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gray_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gray_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B0() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B0", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B10", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B100", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B11", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B12", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B14", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B15", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B17", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B18() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B18", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B19", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B20", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B21", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B22", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B23", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B25", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B26", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B27() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B27", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B28() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B28", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B29() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B29", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B30", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B31() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B31", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B33() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B33", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B34() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B34", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B35() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B35", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B36", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B37() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B37", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B38() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B38", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B39() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B39", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B40() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B40", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B41() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B41", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B42() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B42", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B43() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B43", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B44() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B44", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B45() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B45", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B46() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B46", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B47() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B47", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B49() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B49", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B50", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B51() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B51", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B52() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B52", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B53() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B53", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B54() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B54", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B55() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B55", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B56() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B56", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B57() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B57", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B58() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B58", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B59() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B59", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B60", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B61() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B61", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B62() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B62", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B63() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B63", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B64", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B65() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B65", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B66() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B66", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B67() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B67", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B68() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B68", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B69() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B69", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B70() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B70", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B71() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B71", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B72() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B72", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B73() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B73", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B74() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B74", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B75() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B75", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B76() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B76", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B77() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B77", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B78() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B78", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B79() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B79", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B80() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B80", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B81() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B81", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B82() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B82", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B83() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B83", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B84() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B84", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B85() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B85", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B86() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B86", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B87() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B87", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B88() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B88", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B89() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B89", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B90() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B90", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B91() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B91", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B92() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B92", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B93() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B93", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B94() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B94", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B95() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B95", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B96() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B96", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B97() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B97", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B98() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B98", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HSB_Map_B99() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HSB_Map_B99", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property L() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property loader() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("loader", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property min() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("min", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property min_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("min_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minus_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minus_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nback() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nback", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nback_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nback_disabled", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nback_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nback_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbback() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbback", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbback_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbback_disabled", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbback_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbback_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbeyedropper() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbeyedropper", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbeyedropper_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbeyedropper_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbfwd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbfwd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbfwd_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbfwd_disabled", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbfwd_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbfwd_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbgenerate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbgenerate", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nbgenerate_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nbgenerate_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nfwd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nfwd", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nfwd_disabled() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nfwd_disabled", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nfwd_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nfwd_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ngenerate() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ngenerate", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ngenerate_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ngenerate_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ngenerate_over() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ngenerate_over", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ok", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plus", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plus_down", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property screen_504x307() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("screen_504x307", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property screen_GenoPal3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("screen_GenoPal3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property screen_DalviRo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("screen_DalviRo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property screenpro_504x307() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("screenpro_504x307", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property slider() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("slider", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property slider_circle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("slider_circle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property slider_handle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("slider_handle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property swatch_dark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("swatch_dark", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property swatch_white() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("swatch_white", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_corner_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_corner_b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_corner_b_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_corner_b_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_corner_b_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_corner_b_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_corner_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_corner_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_corner_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_corner_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_corner_t() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_corner_t", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_corner_t_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_corner_t_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_corner_t_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_corner_t_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_corner_t1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_corner_t1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_off() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_off", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tab_on() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tab_on", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tbframe_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tbframe_b", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tbframe_b_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tbframe_b_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tbframe_b_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tbframe_b_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property white_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("white_l", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property white_r() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("white_r", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
