Namespace My.Resources

    'Bilder des Assistenten (Platzhalter, leer)
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("QSTFST10.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Ubersicht_inaktiv_24px() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ubersicht_inaktiv_24px"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property beenden_24px() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("beenden_24px"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property links_24px() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("links_24px"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rechts_24px() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rechts_24px"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
