Namespace My.Resources

    ' The images of the diagrams, mode buttons and logos, from Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GalreRix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property PUNTOFISSO() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PUNTOFISSO", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CLIMATICA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CLIMATICA", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CLIMATICA_staticaA() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CLIMATICA_staticaA", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SETPOINT() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SETPOINT", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PUFINOSEL() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PUFINOSEL", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PUFISEL() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PUFISEL", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CLIMNOSEL() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CLIMNOSEL", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CLIMSEL() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CLIMSEL", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SETPNOSEL() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SETPNOSEL", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SETPSEL() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SETPSEL", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FENRELOR() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FENRELOR", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LogoWELDEDOR() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LogoWELDEDOR", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iconfinder_9_2169613() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iconfinder_9_2169613", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
