Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The program's icons and images, read from My Project\Resources.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Szinkronizalas.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property PD50() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("PD50"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property PD52() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("PD52"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property bal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bal"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jobbra() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("jobbra"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property semmi() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("semmi"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kuka() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("kuka"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nb() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nb"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nj() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nj"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
