Namespace My.Resources

    'The pictures of My Project/Resources.resx, read through one ResourceManager.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PelbeFen.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property cq_pt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cq_pt"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cq_yr() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cq_yr"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gj_pt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gj_pt"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gj_yr() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gj_yr"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property xm_pt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("xm_pt"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property xm_yr() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("xm_yr"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
