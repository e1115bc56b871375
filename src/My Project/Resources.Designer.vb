Namespace My.Resources

    'Strongly typed access to the program's images.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property facebook32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("facebook32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property load32_white() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("load32_white"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reset32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reset32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo64() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo64"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property more32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("more32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property twitter32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("twitter32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property support32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("support32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property g_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("g_32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property license32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("license32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("help32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property home32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("home32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property opt32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("opt32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property find128() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("find128"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property stop128() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("stop128"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module

End Namespace
