Namespace My.Resources

    ''' <summary>
    ''' The project's resources (My/Resources.resx).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Mount_Hub_Pro_V4.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property hta_logo11() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("hta_logo11"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
