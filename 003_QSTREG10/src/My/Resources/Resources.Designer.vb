Namespace My.Resources

    'Bilder der Lizenzbestellung (Platzhalter, leer)
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("QSTREG10.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property LIZENZ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LIZENZ"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GRUPPE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GRUPPE"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ENDE() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ENDE"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property BESTELLEN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("BESTELLEN"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DRUCKEN() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DRUCKEN"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZURUECK() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZURUECK"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
