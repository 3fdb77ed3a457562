Namespace My.Resources
    ''' <summary>
    ''' The project's own images, read from the embedded Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Ideal10Key.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property MainIcon() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("MainIcon"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property TelroTia() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TelroTia"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
