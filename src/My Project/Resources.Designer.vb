' The project's image resources (My.Resources): check marks, plus/minus buttons and a 48x48 icon,
' read from Resources.resx.
Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("ComPublic.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property chkRed_Check() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("chkRed_Check", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chkRed_nonCheck() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("chkRed_nonCheck", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chkGray0() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("chkGray0", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chkGray1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("chkGray1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plus_mini() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Plus_mini", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plus_mini_s() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Plus_mini_s", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Plus_mini_H() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Plus_mini_H", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Minus_mini() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Minus_mini", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Minus_mini_s() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Minus_mini_s", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Minus_mini_H() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Minus_mini_H", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Green_checked() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Green_checked", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Green_Unchecked() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Green_Unchecked", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Red_checked() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Red_checked", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Red_Unchecked() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Red_Unchecked", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _48x48() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_48x48", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
