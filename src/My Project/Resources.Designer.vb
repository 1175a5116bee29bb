' The project's own resources: the images that the forms' designers use (blank placeholders).
Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Kozai.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property NCsoft_for_Machineshop() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("NCsoft_for_Machineshop"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 現場で使う() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("現場で使う"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ObdeNo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ObdeNo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kozai_Ara2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kozai_Ara2"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kozai_Siage2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Kozai_Siage2"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
