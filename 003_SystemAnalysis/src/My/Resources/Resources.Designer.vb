Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly typed resource class for the tab images in Resources.resx.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("SystemAnalysis.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property windowsicon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("windowsicon", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property harddisk() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("harddisk", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cpuicon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cpuicon", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property motherboard() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("motherboard", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property bios() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bios", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property memory() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("memory", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cdrom() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cdrom", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
