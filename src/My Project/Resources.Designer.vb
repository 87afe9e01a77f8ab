Namespace My.Resources

    'My.Resources: Resources.resx の画像とアイコンです。
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TagPrv.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property MainIcon() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("MainIcon"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property bg_ts() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bg_ts"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property res() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("res"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rv() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rv"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fw() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fw"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ref() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ref"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property haguruma() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("haguruma"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property clip() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("clip"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nt() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nt"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rwt() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rwt"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property awt() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("awt"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property VerInfoIcon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("VerInfoIcon"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
