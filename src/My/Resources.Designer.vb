Namespace My.Resources

    '''<summary>
    '''  The images of the power forms, read from My/Resources.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Simusat.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Management() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Management"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pann_eclipse() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pann_eclipse"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fleche_charge() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fleche_charge"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fleche_shunt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fleche_shunt"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fleche_gs() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("fleche_gs"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
