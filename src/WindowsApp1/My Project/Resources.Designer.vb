Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _61208A() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("_61208A"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property guardar1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("guardar1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property icon1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("icon1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property signo2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("signo2"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
