Namespace My.Resources

    ''' <summary>
    ''' The images of My Project/Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("AdaptBrisato.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property bug_48() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bug_48"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flecheBas() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("flecheBas"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property flecheHaut() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("flecheHaut"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
