Namespace My.Resources

    '''<summary>A strongly-typed resource class, for looking up the add-in's images and icon.</summary>
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("FlatPatternExtractor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Extract() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Extract"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Options() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Options"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ralnotra() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("ralnotra"), System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
