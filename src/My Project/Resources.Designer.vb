Namespace My.Resources

    ''' <summary>The project's own resources (My Project\Resources.resx).</summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("Productos.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        ''' <summary>The placeholder shown when a product has no till image.</summary>
        Friend ReadOnly Property sinimagen() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sinimagen"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
