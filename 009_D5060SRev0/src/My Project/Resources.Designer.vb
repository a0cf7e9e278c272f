Namespace My.Resources

    'The project's images: blank placeholders in Resources\Blank.png.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("D5060S_Rev0.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property FENDALIO_RGB_01() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FENDALIO_RGB_01"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
