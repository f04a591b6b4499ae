Namespace My.Resources

    '這個類別是由 StronglyTypedResourceBuilder 自動產生的格式，對應 Resources.resx。
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("NORSALIX.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _29() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_29", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _Select() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_Select", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Close", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property YSLOGO3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("YSLOGO3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _2024052001() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_2024052001", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _1729236891152() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_1729236891152", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property renew() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("renew", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GarbageEmpty() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GarbageEmpty", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property add_2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add_2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SAVER() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SAVER", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("print", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Search", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Picture() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Picture", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property check() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("check", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property business_64x64() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("business_64x64", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property YSLOGO2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("YSLOGO2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property White() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("White", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PDF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PDF", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add_Image() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add_Image", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
