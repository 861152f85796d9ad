Namespace My.Resources

    ''' <summary>
    ''' The project's strongly typed resources, read from My Project\Resources.resx.
    ''' </summary>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PelvaNia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property FENMETRA_logo_3() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FENMETRA_logo_3"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SVD160_1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SVD160_1"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
