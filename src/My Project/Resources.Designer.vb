Namespace My.Resources

    ''' <summary>
    ''' Reads the images kept in My Project/Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Camera_On_and_Off.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ptz_small() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ptz_small"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
