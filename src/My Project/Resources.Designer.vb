Namespace My.Resources

    'Strongly-typed access to the art in My Project\Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("calnetra.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property p_Welcome() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_Welcome"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_agreement() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_agreement"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_install() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_install"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property p_progress() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("p_progress"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
