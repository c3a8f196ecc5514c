Namespace My.Resources

    ' The program's images: the red and green status squares.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("DalvoNor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property red() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("red"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property green2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("green2"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
