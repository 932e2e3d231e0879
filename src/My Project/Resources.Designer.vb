Namespace My.Resources
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Open_Excel_File.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property openfolderHS() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("openfolderHS"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
