Namespace My.Resources

    ' This part's own tables beside the Z80 ones of 011 (its My Project/Resources.Designer.vb).
    Partial Friend Module Resources

        ''' <summary>
        ''' Each property reads its string resource by key on every call. GetString returns Nothing
        ''' when no resource has that key, so renaming an entry means changing the key string too.
        ''' </summary>
        Friend ReadOnly Property f6_msx_bios_csv形式() As String
            Get
                Return ResourceManager.GetString("f6_msx_bios_csv形式")
            End Get
        End Property

        Friend ReadOnly Property f7_msx_io_csv形式() As String
            Get
                Return ResourceManager.GetString("f7_msx_io_csv形式")
            End Get
        End Property

        Friend ReadOnly Property f8_msx_title_map_csv形式() As String
            Get
                Return ResourceManager.GetString("f8_msx_title_map_csv形式")
            End Get
        End Property

        ''' <summary>
        ''' As with the properties above, the key string here matches the property name exactly.
        ''' </summary>
        Friend ReadOnly Property msx_psg() As String
            Get
                Return ResourceManager.GetString("msx_psg")
            End Get
        End Property

    End Module
End Namespace
