Option Strict On
Option Explicit On

Namespace My.Resources

    ' Strongly typed access to Resources.resx of HAT600R_Module (blank placeholder images).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("HAT600R_Module.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property LED亮() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LED亮", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Gray_ULight() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Gray_ULight", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property c1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("c1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property c2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("c2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property L1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("L1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property L2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("L2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_合() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_合", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_断() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_断", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_竖上左开() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_竖上左开", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_竖上右开() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_竖上右开", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_竖上左合() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_竖上左合", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 开关_竖上右合() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("开关_竖上右合", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
