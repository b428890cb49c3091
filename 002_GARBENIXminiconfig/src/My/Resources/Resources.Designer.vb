Option Strict On
Option Explicit On

Imports System

Namespace My.Resources

    ''' <summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GARBENIX.mini.config.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property comport() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("comport", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GARBENIX_Mini() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GARBENIX_Mini", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sendenempfangen() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sendenempfangen", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Fronius_Logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Fronius_Logo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property floppyicon16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("floppyicon16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property huawei_1024x224() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("huawei_1024x224", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_wechselrichter() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_wechselrichter", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon_wlandongle() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon_wlandongle", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fronius() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fronius", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fragezeichen_inverted() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fragezeichen_inverted", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property auge() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("auge", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property go_e() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("go_e", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property myStrom() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("myStrom", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property temperatureicon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("temperatureicon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SmartPhoneBorder1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SmartPhoneBorder1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property abbruch_12() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("abbruch_12", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zahnrad() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zahnrad", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property line() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("line", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property microsd() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("microsd", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
