Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SybeRio.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property _end() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("end", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property a_01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("a_01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property a_02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("a_02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property a_03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("a_03", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property a_04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("a_04", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property b_01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("b_01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property b_02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("b_02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property banner_02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("banner_02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_011() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_011", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_03() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_03", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_04() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_04", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_05() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_05", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_06() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_06", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_07() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_07", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_08() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_08", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_09() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_09", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_10", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_11", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_12", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property c_13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("c_13", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property db_a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("db_a", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property db_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("db_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property db_c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("db_c", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property db_top_rogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("db_top_rogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f_up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f_up_common() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f_up_common", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property go() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("go", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property head_rogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("head_rogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property head_rogo_a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("head_rogo_a", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property head_rogo_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("head_rogo_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property head_rogo_c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("head_rogo_c", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property head_rogo1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("head_rogo1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property login_area() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_area", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property login_btn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_btn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property login_head() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_head", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property login_head1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("login_head1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property m_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property m_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m_up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property print_12a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print_12a", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property print_12b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print_12b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property print_14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print_14", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property print_18() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print_18", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property print_postcard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("print_postcard", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property r_down() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_down", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property r_up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("r_up", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property title_a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("title_a", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property title_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("title_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property title_c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("title_c", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property title_d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("title_d", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property to_a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("to_a", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property to_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("to_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property to_c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("to_c", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property to_portal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("to_portal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property to_top() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("to_top", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property to_ver() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("to_ver", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
