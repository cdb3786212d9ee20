Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  The program's images (Resources.resx, embedded as HAT600R.Resources.resources).
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("HAT600R.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property 通讯连接() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("通讯连接", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 通讯故障() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("通讯故障", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 通讯正常() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("通讯正常", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
