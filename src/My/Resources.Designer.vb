Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource module, for looking up the images in Resources.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("HANS.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Hans_02() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Hans_02"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Landevex() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Landevex"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LandevexTMss() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LandevexTMss"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
