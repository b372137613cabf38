Namespace My.Resources
    ''' <summary>
    ''' The program's own resources (Resources.resx beside this file).
    ''' </summary>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property splash_screen_2019() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("splash_screen_2019"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
