Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' Strongly typed access to the images and icons in My Project/Resources.resx.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Snipping_Tool.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property Icon2() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Icon2", resourceCulture), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property options2() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("options2", resourceCulture), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property ClipboardCheck() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ClipboardCheck", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ClipboardLoading() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ClipboardLoading", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ClipboardNone() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ClipboardNone", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Copyright() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Copyright", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CopyrightKlein() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("CopyrightKlein", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Desktop() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Desktop", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Eraser() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Eraser", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Icon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Icon", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Info() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Info", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Logo_opt() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Logo_opt", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PenBlue() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PenBlue", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stempel() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Stempel", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Stoppen() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Stoppen", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrow() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrow", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property email() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("email", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property facebook() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("facebook", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property line() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("line", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property loadSettings() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("loadSettings", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property minus() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("minus", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property offline() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("offline", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property online() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("online", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property online2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("online2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property options() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("options", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property paypal_spenden() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("paypal_spenden", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pixelate() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pixelate", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plus() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("plus", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property printer() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("printer", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property raster() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("raster", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property resize() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("resize", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property settings() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("settings", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sniptool() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sniptool", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sterngefüllt() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sterngefüllt", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sternleer() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sternleer", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property text() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("text", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
