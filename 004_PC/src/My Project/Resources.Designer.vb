Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PCエンジン音楽.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property PCEHES2emu() As String
            Get
                Return ResourceManager.GetString("PCEHES2emu")
            End Get
        End Property
        Friend ReadOnly Property RST3F() As Byte()
            Get
                Return CType(ResourceManager.GetObject("RST3F"), Byte())
            End Get
        End Property
        Friend ReadOnly Property RST2F() As Byte()
            Get
                Return CType(ResourceManager.GetObject("RST2F"), Byte())
            End Get
        End Property
    End Module
End Namespace
