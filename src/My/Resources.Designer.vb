Namespace My.Resources

    ''' <summary>The program's images (blank placeholders), read from Resources.resources.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property add32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("add32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property convert100() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("convert100"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property empty24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("empty24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lang24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lang24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property license24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("license24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property locked24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("locked24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo120() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo120"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo128() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo128"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property open_folder24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open_folder24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property open_folder241() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("open_folder241"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property opt24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("opt24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ptd48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ptd48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pth40() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pth40"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pth48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pth48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ptj48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ptj48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ptt40() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ptt40"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ptt48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ptt48"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ptx40() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ptx40"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property remove24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("remove24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reset24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reset24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tsslogo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tsslogo"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property unlocked24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("unlocked24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property view16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("view16"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property view24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("view24"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
