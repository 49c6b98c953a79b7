Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The designer's pictures and icon, from My\Resources.resx (each a blank picture or icon).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("BELSARIX.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property BELSARIX() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("BELSARIX"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Splash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Splash"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Surface() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Surface"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Button_Green() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Button_Green"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Button_Red() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Button_Red"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Complete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Complete"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Incomplete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Incomplete"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
