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

        Friend ReadOnly Property f1_Z80op_csv形式() As String
            Get
                Return ResourceManager.GetString("f1_Z80op_csv形式")
            End Get
        End Property

        Friend ReadOnly Property f2_Z80CBop_csv形式() As String
            Get
                Return ResourceManager.GetString("f2_Z80CBop_csv形式")
            End Get
        End Property

        Friend ReadOnly Property f3_Z80DDop_csv形式() As String
            Get
                Return ResourceManager.GetString("f3_Z80DDop_csv形式")
            End Get
        End Property

        Friend ReadOnly Property f4_Z80EDop_csv形式() As String
            Get
                Return ResourceManager.GetString("f4_Z80EDop_csv形式")
            End Get
        End Property

        Friend ReadOnly Property f5_Z80FDop_csv形式() As String
            Get
                Return ResourceManager.GetString("f5_Z80FDop_csv形式")
            End Get
        End Property
    End Module
End Namespace
