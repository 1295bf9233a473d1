Namespace My.Resources

    'Strongly typed access to the pictures of My Project/Resources.resx
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("sanctuary.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property activate_logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("activate_logo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property xml_logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("xml_logo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property text_Logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("text_Logo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property html() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("html"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExcelLogo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ExcelLogo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property activate_key() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("activate_key"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property about_chapel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("about_chapel"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property contact_us() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("contact_us"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exit_chapel() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exit_chapel"), System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
