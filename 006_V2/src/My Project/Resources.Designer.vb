Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("ファミコン音楽V2.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property nsf_21_nes_v2() As String
            Get
                Return ResourceManager.GetString("nsf_21_nes_v2")
            End Get
        End Property
        Friend ReadOnly Property nsf_22_fds_v2() As String
            Get
                Return ResourceManager.GetString("nsf_22_fds_v2")
            End Get
        End Property
        Friend ReadOnly Property nsf_23_fds_hacker_v2() As String
            Get
                Return ResourceManager.GetString("nsf_23_fds_hacker_v2")
            End Get
        End Property
    End Module
End Namespace
