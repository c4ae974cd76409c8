Namespace My.Resources

    ''' <summary>
    ''' The program's pictures, read from Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("FennoRel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property bs2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("bs2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property info() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tile"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tile4() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tile4"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
