Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property pce_6280op() As String
            Get
                Return ResourceManager.GetString("pce_6280op")
            End Get
        End Property

        Friend ReadOnly Property pce_reg() As String
            Get
                Return ResourceManager.GetString("pce_reg")
            End Get
        End Property

        Friend ReadOnly Property pce_mmr() As String
            Get
                Return ResourceManager.GetString("pce_mmr")
            End Get
        End Property
    End Module
End Namespace
