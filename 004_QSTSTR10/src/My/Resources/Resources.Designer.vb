Namespace My.Resources

    'Bilder des Starters (Platzhalter, leer)
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("QSTSTR10.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property quisytime_logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("quisytime_logo"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
