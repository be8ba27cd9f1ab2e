Namespace My.Resources

    ''' <summary>
    ''' The images of My/Resources.resx, read through its resource manager.
    ''' </summary>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("PrintBraille.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property zoomin() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoomin"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zoomput() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zoomput"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
