Namespace My.Resources

    'Strongly typed access to the images in Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ENB_FXAA_SweetFX_Manager.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property FO4_ICON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FO4_ICON"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property REMOVE_FO4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("REMOVE_FO4"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property REMOVE_W3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("REMOVE_W3"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Reset_ICON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Reset_ICON"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Skyrim_Icon4() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Skyrim_Icon4"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property W3_ICON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("W3_ICON"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module

End Namespace
