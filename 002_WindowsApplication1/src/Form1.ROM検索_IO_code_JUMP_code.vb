' Two routines fill lookup tables held by the form. ROM検索_IO_code writes a fixed list of 69 byte
' values into IO_検索コード. ROM検索_JUMP_code fills ROM検索_JUMP, indexed by row code, entry and field.
' Field 0 is a base address, field 1 a block size, field 2 is set to &H8000 for some entries, and
' field 3 is a numbering value. Rows 50 and 58 take their entry count from ArDataPCE.Length, so
' ArDataPCE must already be loaded before it runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    'ROMからデータ読み込み

    'ROM解析用

    ''' <summary>
    ''' IO_検索コード must hold at least 69 elements.
    ''' </summary>
    Public Sub ROM検索_IO_code()
        ' The values rise across the list except the last, 185, which falls between 175 and 188.
        IO_検索コード(0) = 12
        IO_検索コード(1) = 13
        IO_検索コード(2) = 14
        IO_検索コード(3) = 15

        IO_検索コード(4) = 25
        IO_検索コード(5) = 28
        IO_検索コード(6) = 29
        IO_検索コード(7) = 30
        IO_検索コード(8) = 31

        IO_検索コード(9) = 44
        IO_検索コード(10) = 45
        IO_検索コード(11) = 46
        IO_検索コード(12) = 47

        IO_検索コード(13) = 57
        IO_検索コード(14) = 60
        IO_検索コード(15) = 61
        IO_検索コード(16) = 62
        IO_検索コード(17) = 63

        IO_検索コード(18) = 77
        IO_検索コード(19) = 78
        IO_検索コード(20) = 79
        IO_検索コード(21) = 89

        IO_検索コード(22) = 93
        IO_検索コード(23) = 94
        IO_検索コード(24) = 95
        IO_検索コード(25) = 98

        IO_検索コード(26) = 109
        IO_検索コード(27) = 110
        IO_検索コード(28) = 111
        IO_検索コード(29) = 121

        IO_検索コード(30) = 125
        IO_検索コード(31) = 126
        IO_検索コード(32) = 127
        IO_検索コード(33) = 140

        IO_検索コード(34) = 141
        IO_検索コード(35) = 142
        IO_検索コード(36) = 143
        IO_検索コード(37) = 153

        IO_検索コード(38) = 156
        IO_検索コード(39) = 157
        IO_検索コード(40) = 158
        IO_検索コード(41) = 159

        IO_検索コード(42) = 172
        IO_検索コード(43) = 173
        IO_検索コード(44) = 174
        IO_検索コード(45) = 175

        IO_検索コード(46) = 188
        IO_検索コード(47) = 189
        IO_検索コード(48) = 190
        IO_検索コード(49) = 191

        IO_検索コード(50) = 204
        IO_検索コード(51) = 205
        IO_検索コード(52) = 206
        IO_検索コード(53) = 207

        IO_検索コード(54) = 217
        IO_検索コード(55) = 221
        IO_検索コード(56) = 222
        IO_検索コード(57) = 223

        IO_検索コード(58) = 236
        IO_検索コード(59) = 237
        IO_検索コード(60) = 238
        IO_検索コード(61) = 239

        IO_検索コード(62) = 244
        IO_検索コード(63) = 249
        IO_検索コード(64) = 252
        IO_検索コード(65) = 253

        IO_検索コード(66) = 254
        IO_検索コード(67) = 255
        IO_検索コード(68) = 185

    End Sub

    Public Sub ROM検索_JUMP_code()
        Dim i, AR As Integer, Ar1 As Integer
        '0-7FFFは32番、8000-FFFFは48番 (上位3バイト/行先下位 / RAM or I/O? / JUMP or CALL / RAM-ROM)
        For AR = 0 To 127
            ' Rows 32 and 48 share 32KB bases; for example, entry 3 gets base &H18000, with field
            ' 3 equal to 3 in row 32 and 131 in row 48.
            ROM検索_JUMP(32, AR, 0) = AR * &H8000
            ROM検索_JUMP(32, AR, 1) = &H8000
            ROM検索_JUMP(32, AR, 3) = AR
            ROM検索_JUMP(48, AR, 0) = AR * &H8000
            ROM検索_JUMP(48, AR, 1) = &H8000
            ROM検索_JUMP(48, AR, 3) = AR + 128
        Next
        ' Only even entries get field 2; odd entries keep whatever the array already held.
        For AR = 0 To 127 Step 2
            ROM検索_JUMp(32, AR, 2) = &H8000
            ROM検索_JUMp(48, AR, 2) = &H8000
        Next

        '64KB単位で33,49
        For AR = 0 To 63
            ' i starts at 0 and grows after each use, so entry 0 gets base &H8000 and entry 1 gets
            ' &H10000, one 32KB block ahead of rows 32 and 48.
            ROM検索_JUMP(33, AR, 0) = i + &H8000
            ROM検索_JUMP(33, AR, 1) = &H8000
            ROM検索_JUMP(33, AR, 3) = AR
            ROM検索_JUMP(49, AR, 0) = i + &H8000
            ROM検索_JUMP(49, AR, 1) = &H8000
            ROM検索_JUMP(49, AR, 3) = AR + 128
            i = i + &H8000
        Next
        For AR = 64 To 127
            ' Entries 64 to 127 switch to 64KB blocks counted from zero, so entry 65 gets base
            ' &H10000.
            ROM検索_JUMP(33, AR, 0) = (AR - 64) * &H10000
            ROM検索_JUMP(33, AR, 1) = &H10000
            ROM検索_JUMP(33, AR, 3) = AR
            ROM検索_JUMp(49, AR, 0) = (AR - 64) * &H10000
            ROM検索_JUMp(49, AR, 1) = &H10000
            ROM検索_JUMp(49, AR, 3) = AR + 128
        Next

        '下位2バイト(RAM)
        For AR = 0 To 127
            ROM検索_JUMP(35, AR, 0) = AR * &H8000
            ROM検索_JUMP(35, AR, 1) = &H8000
        Next
        For AR = 0 To 127 Step 2
            ROM検索_JUMP(35, AR, 2) = &H8000
        Next
        For AR = 0 To 63
            ROM検索_JUMP(35, AR, 3) = AR
        Next
        For AR = 64 To 127
            ' Field 3 skips 64 to 127, so row 35 uses 0 to 63 and 128 to 191.
            ROM検索_JUMP(35, AR, 3) = AR + 64
        Next

        '下位部分
        '内部EPROM
        For AR = 0 To 63
            ROM検索_JUMP(51, AR, 0) = AR * &H10000
            ROM検索_JUMP(51, AR, 1) = &H10000
            ' Field 3 here runs from 192 to 255.
            ROM検索_JUMP(51, AR, 3) = AR + 192
        Next

        'ROM下位アドレス
        For Ar1 = 0 To (ArDataPCE.Length) / &H10000 - 1
            ROM検索_JUMP(50, Ar1, 0) = Ar1 * &H10000
            ROM検索_JUMP(50, Ar1, 1) = &H10000
            ROM検索_JUMP(50, Ar1, 3) = Ar1
        Next

        'RAMインデックス
        i = 0
        ' The bases repeat in each group of 16 entries because i is reset after each group; for
        ' example, entry 17 gets &H18000.
        For Ar1 = 0 To 64 - 1 Step 16
            For AR = 0 To 15
                ROM検索_JUMP(58, AR + Ar1, 0) = i + &H8000
                ROM検索_JUMp(58, AR + Ar1, 1) = &H8000
                i = i + &H10000
            Next
            i = 0
        Next
        ' Entries from 64 on mirror row 50's bases for the loaded data.
        For Ar1 = 64 To 64 + ((ArDataPCE.Length) / &H10000 - 1)
            ROM検索_JUMp(58, Ar1, 0) = (Ar1 - 64) * &H10000
            ROM検索_JUMp(58, Ar1, 1) = &H10000
        Next

        For AR = 0 To 63
            ROM検索_JUMp(58, AR, 3) = AR + 128
        Next
        ' Field 3 gives 128 to 191 for the first 64 entries and restarts at 0 from entry 64.
        For AR = 64 To 64 + (ArDataPCE.Length) / &H10000 - 1
            ROM検索_JUMp(58, AR, 3) = AR - 64
        Next


        '85->8重複7F-00重複
        For AR = 0 To 63
            ' Row 53 keeps 64KB bases throughout, but field 3 gives 64 to 127, then 192 to 255.
            ROM検索_JUMp(53, AR, 0) = AR * &H10000
            ROM検索_JUMp(53, AR, 1) = &H10000
            ROM検索_JUMp(53, AR, 3) = AR + 64
        Next

        For AR = 64 To 127
            ROM検索_JUMp(53, AR, 0) = AR * &H10000
            ROM検索_JUMp(53, AR, 1) = &H10000
            ROM検索_JUMp(53, AR, 3) = AR + 128
        Next

    End Sub


End Class
