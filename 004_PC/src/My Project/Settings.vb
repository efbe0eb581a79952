Namespace My

    ' The settings this part has beside those of 006_V2's 保存設定 (My Project/Settings.Designer.vb there).
    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Saved per user under the key "PCEフォーマット名語尾選択", and it reads as True until a value is
        ''' saved.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property PCEフォーマット名語尾選択() As Boolean
            Get
                ' The getter and setter index by the same string, so changing only one of the two
                ' keys breaks the round trip.
                Return CType(Me("PCEフォーマット名語尾選択"),Boolean)
            End Get
            Set
                Me("PCEフォーマット名語尾選択") = value
            End Set
        End Property
        
        ''' <summary>
        ''' Defaults to "[music]". 保存設定 loads this into its suffix box and writes the box text back
        ''' whenever it closes.
        ''' </summary>
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("[music]")>  _
        Public Property PCEフォーマット語尾名() As String
            Get
                Return CType(Me("PCEフォーマット語尾名"),String)
            End Get
            Set
                Me("PCEフォーマット語尾名") = value
            End Set
        End Property

    End Class
End Namespace
