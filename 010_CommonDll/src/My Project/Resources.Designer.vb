Namespace My.Resources

    'The project's images: blank placeholders in Resources\Blank.png.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("CommonDll.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Splash() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Splash"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FENDALIO_logo___configurator() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FENDALIO_logo___configurator"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FolderClosed() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FolderClosed"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FolderOpen() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FolderOpen"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FormData() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FormData"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FolderNew() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FolderNew"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FileSave() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FileSave"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BmpExit() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BmpExit"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FileOpen() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FileOpen"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
