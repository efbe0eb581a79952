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

        Friend ReadOnly Property snes_spc700op() As String
            Get
                Return ResourceManager.GetString("snes_spc700op")
            End Get
        End Property

        Friend ReadOnly Property snes_spc700io() As String
            Get
                Return ResourceManager.GetString("snes_spc700io")
            End Get
        End Property
    End Module
End Namespace
