Namespace My.Resources
    ''' <summary>
    ''' The play button's two images; blank placeholders in Resources.resx.
    ''' </summary>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsIPTVPlayer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property PlayButtonPressed() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PlayButtonPressed"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PlayButtonNormal() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PlayButtonNormal"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
