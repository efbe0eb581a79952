Namespace My.Resources

    ' This part's own tables beside the Z80 ones (Resources.Designer.vb, which 008 builds too).
    Partial Friend Module Resources

        Friend ReadOnly Property sms_reg() As String
            Get
                Return ResourceManager.GetString("sms_reg")
            End Get
        End Property

        Friend ReadOnly Property sms_psg() As String
            Get
                Return ResourceManager.GetString("sms_psg")
            End Get
        End Property

    End Module
End Namespace
