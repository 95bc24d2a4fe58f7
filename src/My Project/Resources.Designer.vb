Namespace My.Resources

    'Accesso tipizzato a My Project/Resources.resx
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("soldarel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property soldarel_logo_() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("soldarel_logo_"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
