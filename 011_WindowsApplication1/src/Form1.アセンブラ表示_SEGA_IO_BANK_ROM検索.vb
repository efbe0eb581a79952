' Works on the ROM bytes held in ArDataPCE in two ways: it emits one disassembly row at a time,
' and it searches the whole ROM for byte patterns. SEGA_OUT, SEGA_IN and the SEGA_BANK… routines
' read the operand bytes after the opcode at ROMアドレス and put a port or bank label into the shared
' ST4 field. アセンブラ表示 then adds ST1–ST4 as one ListView row and moves ROMアドレス and 開始アドレス forward by
' 次アドレス, so the caller must fill those fields before each call. Button3_Click runs the search
' chosen by the radio buttons and adds each hit to ListView_ROMアドレス検索 as a 6-digit hex offset plus
' a title. When a search finds nothing it adds a single "なし" row instead.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '***** ROMデータの読み出し


    '***** Z80逆アセンブル用


    '***********************************************
    '***** アセンブラ表示 *************************
    '***********************************************
    Sub アセンブラ表示()
        ' Only the mnemonic column ST2 is lowercased. ST1, ST3 and ST4 are shown exactly as the
        ' caller set them.
        If Me.ToolStripMenuItem_小文字.Checked Then ST2 = ST2.ToLower

        'リストビューに表示する内容を設定
        Dim lvi As New ListViewItem(New String() {Hex(開始アドレス).PadLeft(4, "0"), ST1, ST2, ST3, ST4})

        'ListViewに項目を追加
        list.Items.Add(lvi)

        'RETの時はラインの色を変える
        If ArDataPCE(ROMアドレス) = 201 Then list.Items(list.Items.Count - 1).ForeColor = Color.Blue


        ' The ROM offset and the displayed address both move by the same 次アドレス, so the gap between
        ' them stays fixed. The caller must set 次アドレス to the length of the current instruction
        ' before calling, or the next row starts at the wrong byte.
        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス
    End Sub


    '*************************************************************
    '***    SEGAレジスタ読み込み
    '*************************************************************
    Sub SEGA_OUT()
        ' a is the offset of the operand byte; the port number is the single byte right after the
        ' OUT opcode at ROMアドレス.
        Dim a, opA As Integer
        a = 1  'アドレスを進める

        opA = ArDataPCE(ROMアドレス + a)
        ' Maps the port number to a name in ST4. This table matches SEGA_IN except for $7E/$7F,
        ' which both map to "PSG-W" here, and the "-W" suffix on the fallback label.
        Select Case opA
            Case 0   '$00
                ST4 = "GG-JOY/COUNTRY"
            Case 62  '$3E
                ST4 = "MS_RAM_BANK"
            Case 63  '$3F
                ST4 = "CONTROL"
            Case 126 '$7E
                ST4 = "PSG-W"
            Case 127 '$7F
                ST4 = "PSG-W"
            Case 190 '$BE
                ST4 = "VDP_VRAM_DATA"
            Case 191 '$BF
                ST4 = "VDP_COTROL"
            Case 192  '$C0
                ST4 = "JOY1/FG_JOY3_M"
            Case 193  '$C1
                ST4 = "JOY2/FG_JOY4_M"
            Case 194  '$C2
                ST4 = "FG_JOY5_M"
            Case 195  '$C3
                ST4 = "FG_JOY6_M"
            Case 196  '$C4
                ST4 = "FG_JOY_C6_M"
            Case 197  '$C5
                ST4 = "FG_JOY_C7_M"
            Case 198  '$C6
                ST4 = "FG_JOY1_M"
            Case 199  '$C7
                ST4 = "FG_JOY2_M"
            Case 220  '$DC
                ST4 = "JOY1/SK1"
            Case 221  '$DD
                ST4 = "JOY2/SK2/EX/C"
            Case 222  '$DE
                ST4 = "SK3/FG_JOY1"
            Case 223  '$DF
                ST4 = "SK4/FG_JOY2"
            Case 224  '$E0
                ST4 = "FG-2000_JOY3"
            Case 225  '$E1
                ST4 = "FG-2000_JOY4"
            Case 226  '$E2
                ST4 = "FG-2000_JOY5"
            Case 227  '$E3
                ST4 = "FG-2000_JOY6"
            Case 228  '$E4
                ST4 = "SF-7000_1"
            Case 229  '$E5
                ST4 = "SF-7000_2"
            Case 230  '$E6
                ST4 = "SF-7000_3"
            Case 231  '$E7
                ST4 = "SF-7000_4"
            Case 232  '$E8
                ST4 = "SF-7000_5"
            Case 233  '$E9
                ST4 = "SF-7000_6"
            Case 240  '$F0
                ST4 = "FM-70_1"
            Case 241  '$F1
                ST4 = "FM-70_2"
            Case 242  '$F2
                ST4 = "FM-70_3"
            ' Any port not listed gets a generic write label, so ST4 is always overwritten and
            ' never keeps a value from an earlier instruction.
            Case Else  ' $XX
                ST4 = "I/O-????-W"
        End Select
    End Sub

    Sub SEGA_IN()
        Dim a, opA As Integer
        a = 1  'アドレスを進める

        ' Reads the port byte at the same offset SEGA_OUT uses. Only the $7E/$7F names and the
        ' "-R" fallback differ from the OUT table.
        opA = ArDataPCE(ROMアドレス + a)
        Select Case opA
            Case 0   '$00
                ST4 = "GG-JOY/COUNTRY"
            Case 62  '$3E
                ST4 = "MS_RAM_BANK"
            Case 63  '$3F
                ST4 = "CONTROL"
            Case 126 '$7E
                ST4 = "V_COUNTER"
            Case 127 '$7F
                ST4 = "H_COUNTER"
            Case 190 '$BE
                ST4 = "VDP_VRAM_DATA"
            Case 191 '$BF
                ST4 = "VDP_COTROL"
            Case 192  '$C0
                ST4 = "JOY1/FG_JOY3_M"
            Case 193  '$C1
                ST4 = "JOY2/FG_JOY4_M"
            Case 194  '$C2
                ST4 = "FG_JOY5_M"
            Case 195  '$C3
                ST4 = "FG_JOY6_M"
            Case 196  '$C4
                ST4 = "FG_JOY_C6_M"
            Case 197  '$C5
                ST4 = "FG_JOY_C7_M"
            Case 198  '$C6
                ST4 = "FG_JOY1_M"
            Case 199  '$C7
                ST4 = "FG_JOY2_M"
            Case 220  '$DC
                ST4 = "JOY1/SK1"
            Case 221  '$DD
                ST4 = "JOY2/SK2/EX/C"
            Case 222  '$DE
                ST4 = "SK3/FG_JOY1"
            Case 223  '$DF
                ST4 = "SK4/FG_JOY2"
            Case 224  '$E0
                ST4 = "FG-2000_JOY3"
            Case 225  '$E1
                ST4 = "FG-2000_JOY4"
            Case 226  '$E2
                ST4 = "FG-2000_JOY5"
            Case 227  '$E3
                ST4 = "FG-2000_JOY6"
            Case 228  '$E4
                ST4 = "SF-7000_1"
            Case 229  '$E5
                ST4 = "SF-7000_2"
            Case 230  '$E6
                ST4 = "SF-7000_3"
            Case 231  '$E7
                ST4 = "SF-7000_4"
            Case 232  '$E8
                ST4 = "SF-7000_5"
            Case 233  '$E9
                ST4 = "SF-7000_6"
            Case 240  '$F0
                ST4 = "FM-70_1"
            Case 241  '$F1
                ST4 = "FM-70_2"
            Case 242  '$F2
                ST4 = "FM-70_3"
            Case Else  ' $XX
                ST4 = "I/O-????-R"
        End Select
    End Sub

    '*************************************************************
    '***    SEGAバンクに使用するコード解析　00000000バンク
    '*************************************************************

    Sub SEGA_BANK00()
        ' The operand is a little-endian address at ROMアドレス+1 (low byte) and +2 (high byte). For
        ' example, bytes FE FF mean $FFFE and give "BANK-4000". Any low byte from F8 to FB with
        ' high byte FF falls into the first case.
        If (ArDataPCE(ROMアドレス + 1) >= &HF8 AndAlso ArDataPCE(ROMアドレス + 1) <= &HFB) AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-3D_SYS"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFC AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-RAM"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFD AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-0000"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFE AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-4000"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFF AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-8000"
        Else
            ' An empty ST4 means the address is not one of the bank registers, and it clears any
            ' label left from the previous instruction.
            ST4 = ""
        End If
    End Sub

    ''' <summary>
    ''' Uses the same tests as SEGA_BANK00 and only adds the "-W" suffix, so a change to one address
    ''' range must be repeated in all six bank routines.
    ''' </summary>
    Sub SEGA_BANK00_W()
        If (ArDataPCE(ROMアドレス + 1) >= &HF8 AndAlso ArDataPCE(ROMアドレス + 1) <= &HFB) AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-3D_SYS-W"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFC AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-RAM-W"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFD AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-0000-W"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFE AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-4000-W"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFF AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-8000-W"
        Else
            ST4 = ""
        End If
    End Sub

    ''' <summary>
    ''' Same tests as SEGA_BANK00 with an "-R" suffix on every label.
    ''' </summary>
    Sub SEGA_BANK00_R()
        If (ArDataPCE(ROMアドレス + 1) >= &HF8 AndAlso ArDataPCE(ROMアドレス + 1) <= &HFB) AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-3D_SYS-R"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFC AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-RAM-R"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFD AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-0000-R"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFE AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-4000-R"
        ElseIf ArDataPCE(ROMアドレス + 1) = &HFF AndAlso ArDataPCE(ROMアドレス + 2) = &HFF Then
            ST4 = "BANK-8000-R"
        Else
            ST4 = ""
        End If
    End Sub


    ''' <summary>
    ''' The address sits one byte later than in SEGA_BANK00, at +2 (low byte) and +3 (high byte).
    ''' This fits instructions whose opcode takes two bytes before the address. For example, bytes
    ''' at +2/+3 of FC FF give "BANK-RAM".
    ''' </summary>
    Sub SEGA_BANKDD()
        If (ArDataPCE(ROMアドレス + 2) >= &HF8 AndAlso ArDataPCE(ROMアドレス + 2) <= &HFB) AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-3D_SYS"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFC AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-RAM"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFD AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-0000"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFE AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-4000"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFF AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-8000"
        Else
            ST4 = ""
        End If
    End Sub

    ''' <summary>
    ''' Same +2/+3 layout as SEGA_BANKDD, with "-W" appended to each label.
    ''' </summary>
    Sub SEGA_BANKDDED_W()
        If (ArDataPCE(ROMアドレス + 2) >= &HF8 AndAlso ArDataPCE(ROMアドレス + 2) <= &HFB) AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-3D_SYS-W"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFC AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-RAM-W"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFD AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-0000-W"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFE AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-4000-W"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFF AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-8000-W"
        Else
            ST4 = ""
        End If
    End Sub

    ''' <summary>
    ''' Same +2/+3 layout as SEGA_BANKDD, with "-R" appended to each label.
    ''' </summary>
    Sub SEGA_BANKDDED_R()
        If (ArDataPCE(ROMアドレス + 2) >= &HF8 AndAlso ArDataPCE(ROMアドレス + 2) <= &HFB) AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-3D_SYS-R"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFC AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-RAM-R"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFD AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-0000-R"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFE AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-4000-R"
        ElseIf ArDataPCE(ROMアドレス + 2) = &HFF AndAlso ArDataPCE(ROMアドレス + 3) = &HFF Then
            ST4 = "BANK-8000-R"
        Else
            ST4 = ""
        End If
    End Sub


    '*********************************************
    '***  21、検索
    '*********************************************
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索.Click
        ' Any exception in the searches ends the whole handler with the ERR40 message. That
        ' includes a FormatException from Convert.ToInt32 on text that is not hex, and an index
        ' that runs past the end of ArDataPCE. Rows already added to the list stay there.
        Try
            '選択せずスタートボタンをクリックされた場合
            If RadioButton_コードデータ.Checked = False AndAlso RadioButton_コード3行.Checked = False AndAlso RadioButton_セガバンク.Checked = False AndAlso RadioButton_CALL別1000単位.Checked = False AndAlso RadioButton_レジスタ.Checked = False Then
                MsgBox("検索するものを選択してください。", MsgBoxStyle.Exclamation, "選択エラー")
                Exit Sub
            End If

            Dim i As Integer
            ' One hit flag is shared by every search branch below. It starts False, and each
            ' branch adds its "なし" row only when the flag is still False after its own loop.
            Dim Str_Hit As Boolean = False


            'レジスタ
            If RadioButton_レジスタ.Checked Then SEGA_検索()

            Dim Str_Title As String

            'セガバンク
            If RadioButton_セガバンク.Checked Then


                Dim TGAR, TG2, TG3 As Integer

                検索毎クリア()

                ' The combo index picks the opcode byte (50 with the "-W" titles, 58 with the "-R"
                ' titles) and an inclusive range for the low address byte. Only index 8 and the
                ' Else case cover a range, 248–251; every other index uses a single value, so TG2
                ' = TG3.
                If ComboBox_セガバンク.SelectedIndex = 0 Then
                    TGAR = 50 : TG2 = 255 : TG3 = 255 : Str_Title = "B-8000-W"
                ElseIf ComboBox_セガバンク.SelectedIndex = 1 Then
                    TGAR = 58 : TG2 = 255 : TG3 = 255 : Str_Title = "B-8000-R"

                ElseIf ComboBox_セガバンク.SelectedIndex = 2 Then
                    TGAR = 50 : TG2 = 254 : TG3 = 254 : Str_Title = "B-4000-W"
                ElseIf ComboBox_セガバンク.SelectedIndex = 3 Then
                    TGAR = 58 : TG2 = 254 : TG3 = 254 : Str_Title = "B-4000-R"

                ElseIf ComboBox_セガバンク.SelectedIndex = 4 Then
                    TGAR = 50 : TG2 = 253 : TG3 = 253 : Str_Title = "B-0000-W"
                ElseIf ComboBox_セガバンク.SelectedIndex = 5 Then
                    TGAR = 58 : TG2 = 253 : TG3 = 253 : Str_Title = "B-0000-R"

                ElseIf ComboBox_セガバンク.SelectedIndex = 6 Then
                    TGAR = 50 : TG2 = 252 : TG3 = 252 : Str_Title = "B-RAM-W"
                ElseIf ComboBox_セガバンク.SelectedIndex = 7 Then
                    TGAR = 58 : TG2 = 252 : TG3 = 252 : Str_Title = "B-RAM-R"

                ElseIf ComboBox_セガバンク.SelectedIndex = 8 Then
                    TGAR = 50 : TG2 = 248 : TG3 = 251 : Str_Title = "B-3D-W"
                Else
                    TGAR = 58 : TG2 = 248 : TG3 = 251 : Str_Title = "B-3D-R"
                End If


                ' Stopping at Length-3 keeps i+2, the high address byte, inside the array.
                For i = 0 To ArDataPCE.Length - 3
                    ' A hit needs three bytes in a row. For example, with index 2 the bytes 50 FE
                    ' FF match, and the high byte must always be 255.
                    If ArDataPCE(i) = TGAR AndAlso ArDataPCE(i + 1) >= TG2 AndAlso ArDataPCE(i + 1) <= TG3 AndAlso ArDataPCE(i + 2) = 255 Then 'SEGA
                        Str_Hit = True

                        ' The hit offset is padded to six hex digits, so offset &H1A2B3 shows as
                        ' "01A2B3".
                        Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                    End If
                Next

                If Str_Hit = False Then
                    Dim itemm1 As String() = {"なし", Str_Title}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                End If
            End If


            'CALL別
            If RadioButton_CALL別1000単位.Checked Then

                Dim TGAR, TG2 As Integer
                検索毎クリア()

                ' 999 can never equal a byte, so it serves as a flag meaning a one-byte opcode
                ' followed directly by a 16-bit address. IX and IY replace it with a real second
                ' byte below.
                TG2 = 999 'JPとCALL専用
                If ComboBox_CALL別1000単位.SelectedIndex = 0 Then
                    TGAR = 205 : Str_Title = "CALL"
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 1 Then
                    TGAR = 195 : Str_Title = "JP"
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 2 Then
                    TGAR = 33 : Str_Title = "HL"
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 3 Then
                    TGAR = 1 : Str_Title = "BC"
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 4 Then
                    TGAR = 17 : Str_Title = "DE"
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 5 Then
                    TGAR = 49 : Str_Title = "SP"
                ElseIf ComboBox_CALL別1000単位.SelectedIndex = 6 Then
                    ' IX and IY are two-byte patterns (221 or 253, then 33), so their address
                    ' starts one byte later than for the other entries.
                    TGAR = 221 : TG2 = 33 : Str_Title = "IX"  '33=IXの記号
                Else
                    TGAR = 253 : TG2 = 33 : Str_Title = "IY"  '33=IYの記号
                End If

                'CALL
                For i = Me.NumericUpDown_CALL別1000単位.Value * 4096 To CInt(Me.NumericUpDown_CALL別1000単位.Value * 4096) + 4096 - 4
                    If TG2 = 999 Then
                        If ArDataPCE(i) = TGAR Then
                            Str_Hit = True
                            ' Builds the address high byte first from the little-endian bytes. For
                            ' example, CD 34 12 at i gives "CALL 1234". Every byte is padded to
                            ' two digits, so the text always has four digits.
                            Dim Str As String = Hex(ArDataPCE(i + 2)).PadLeft(2, "0") & Hex(ArDataPCE(i + 1)).PadLeft(2, "0")

                            ' When the duplicate box is checked, only the first offset is kept for
                            ' each distinct address. The empty-list case is split off so
                            ' FindItemWithText is only called when at least one item exists.
                            If CheckBox_CALL別1000単位_重複.Checked = True Then
                                If ListView_ROMアドレス検索.Items.Count = 0 Then
                                    Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title & " " & Str}
                                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                                Else
                                    ' FindItemWithText does a prefix match that includes
                                    ' sub-items. Every entry has the form title + space + four hex
                                    ' digits, and the first column holds only hex offsets, so in
                                    ' practice this finds an exact repeat of the same address.
                                    If ListView_ROMアドレス検索.FindItemWithText(Str_Title & " " & Str, True, 0, True) Is Nothing = True Then
                                        Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title & " " & Str}
                                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                                    End If
                                End If
                            Else
                                Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title & " " & Str}
                                ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                            End If
                        End If
                        '一部のBIT操作はJPは呼び出せるが、CALLはエラーになる為
                    ElseIf ArDataPCE(i) = TGAR AndAlso ArDataPCE(i + 1) = TG2 Then
                        Str_Hit = True
                        ' With the two-byte prefix, the address is in bytes i+2 (low) and i+3
                        ' (high). For example, DD 21 00 C0 gives "IX C000".
                        Dim Str As String = Hex(ArDataPCE(i + 3)).PadLeft(2, "0") & Hex(ArDataPCE(i + 2)).PadLeft(2, "0")
                        If CheckBox_CALL別1000単位_重複.Checked = True Then
                            If ListView_ROMアドレス検索.Items.Count = 0 Then
                                Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title & " " & Str}
                                ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                            Else
                                If ListView_ROMアドレス検索.FindItemWithText(Str_Title & " " & Str, True, 0, True) Is Nothing = True Then
                                    Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title & " " & Str}
                                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                                End If
                            End If
                        Else
                            Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title & " " & Str}
                            ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                        End If
                    End If
                Next

                If Str_Hit = False Then
                    Dim itemm1 As String() = {"なし", Str_Title}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                End If
            End If


            'コードデータ
            If RadioButton_コードデータ.Checked = True Then
                If TextBox_コードデータ_DATA.Text = "" Then
                    MsgBox("オペランドを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
                    Exit Sub
                Else   'コードが入力されている場合
                    検索毎クリア()
                    Dim KAISI, OWARI As Integer
                    If CheckBox_コードデータ_ALL.Checked = True Then   '全検索
                        ' The whole-ROM search sets OWARI to Length. Each loop below subtracts the
                        ' pattern length from OWARI, so the last read is the final byte.
                        KAISI = 0 : OWARI = ArDataPCE.Length
                    Else  '1000h
                        ' Searches one 4096-byte block. For example, 3 in the numeric box covers
                        ' offsets 12288 up to, but not including, 12288 + 4096.
                        KAISI = CInt(NumericUpDown_コードデータ_1000h.Value * 4096) : OWARI = KAISI + 4096
                    End If

                    ' With no opcode entered, DATA alone is the pattern. Three or more digits are
                    ' treated as a 16-bit value; fewer are treated as a single byte.
                    If TextBox_コードデータ_OP.Text = "" Then  '1バイトの場合とデータの場合は本来は同じだが、bit関連の場合検索漏れの可能性有り
                        If TextBox_コードデータ_DATA.TextLength >= 3 Then
                            ' Padding to four digits puts the high byte first. For example, "123"
                            ' becomes "0123", high 01 and low 23, so the loop looks for 23
                            ' followed by 01, the little-endian order.
                            Dim Str As String = TextBox_コードデータ_DATA.Text.PadLeft(4, "0")
                            Dim Str1 As String = Str.Substring(0, 2)
                            Dim Str2 As Integer = Convert.ToInt32(Str.Substring(2, 2), 16)
                            Dim Str3 As Integer = Convert.ToInt32(Str1, 16)
                            Str_Title = Str

                            'コードデータ検索　スタート　ここから
                            For i = KAISI To OWARI - 2
                                ' The low byte must come at i and the high byte at i+1. The loop
                                ' ends at OWARI-2 so i+1 stays below OWARI.
                                If ArDataPCE(i) = Str2 AndAlso ArDataPCE(i + 1) = Str3 Then
                                    Str_Hit = True

                                    Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title}
                                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                                End If
                            Next
                            'コードデータ検索　スタート　ここまで
                            If Str_Hit = False Then
                                Dim itemm1 As String() = {"なし", Str_Title}
                                ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                            End If
                        Else

                            ' Starting at 6 (MsgBoxResult.Yes) lets a single-block search go ahead
                            ' without asking. Only the whole-ROM case shows the Yes/No prompt that
                            ' can change aa.
                            Dim aa = 6 'MsgBoxResult.Yesと同じ値
                            If CheckBox_コードデータ_ALL.Checked = True Then
                                aa = MsgBox("検索数がかなり多くなることが予想されます。" & vbCr & "検索しますか？" & vbCr & "(かなり時間がかかります。フリーズ状態に見えますが検索終了までお待ち下さい。)", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "検索しますか？")
                            End If

                            ' Answering No leaves the handler without adding a "なし" row.
                            If aa = MsgBoxResult.Yes Then
                                Dim Str As String = TextBox_コードデータ_DATA.Text.PadLeft(2, "0")
                                Dim Str1 As Integer = Convert.ToInt32(Str, 16)
                                Str_Title = Str

                                '以下、コード検索
                                For i = KAISI To OWARI - 1
                                    ' A single-byte search lists every matching byte in the range,
                                    ' with no check on whether it begins an instruction.
                                    If ArDataPCE(i) = Str1 Then
                                        Str_Hit = True

                                        Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title}
                                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                                    End If
                                Next
                                'コード検索を終了　ここまで
                                If Str_Hit = False Then
                                    Dim itemm1 As String() = {"なし", Str_Title}
                                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                                End If
                            Else  '全て検索の中止
                                Exit Sub
                            End If
                        End If
                    Else  'コードにオペランドがある場合
                        ' With an opcode given, a DATA of three or more digits makes a three-byte
                        ' pattern: the opcode, then the 16-bit value low byte first. For example,
                        ' OP "2A" with DATA "C000" looks for 2A 00 C0.
                        If TextBox_コードデータ_DATA.TextLength >= 3 Then
                            Dim Str As String = TextBox_コードデータ_OP.Text.PadLeft(2, "0")
                            Dim StrST As String = TextBox_コードデータ_DATA.Text.PadLeft(4, "0")
                            Dim Str1 As String = StrST.Substring(0, 2)
                            Dim Str1ST As String = StrST.Substring(2, 2)
                            Dim Str2 As Integer = Convert.ToInt32(Str, 16)
                            Dim Str3 As Integer = Convert.ToInt32(Str1ST, 16)
                            Dim Str4 As Integer = Convert.ToInt32(Str1, 16)
                            Str_Title = Str & ":" & StrST

                            'オペコード＋オペランド検索　スタート　ここから
                            For i = KAISI To OWARI - 3
                                ' The loop stops at OWARI-3 so i+2 stays inside the searched
                                ' range.
                                If ArDataPCE(i) = Str2 AndAlso ArDataPCE(i + 1) = Str3 AndAlso ArDataPCE(i + 2) = Str4 Then
                                    Str_Hit = True
                                    Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title}
                                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                                End If
                            Next
                            'オペコード＋オペランド検索　終了　ここまで
                            If Str_Hit = False Then
                                Dim itemm1 As String() = {"なし", Str_Title}
                                ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                            End If
                        Else  '2バイトコードの検索の場合
                            ' With short DATA the pattern is two bytes, the opcode and then one
                            ' data byte. The title shows them as "OP:DATA".
                            Dim Str As String = TextBox_コードデータ_OP.Text.PadLeft(2, "0")
                            Dim Str2 As String = TextBox_コードデータ_DATA.Text.PadLeft(2, "0")
                            Dim Str1 As Integer = Convert.ToInt32(Str, 16)
                            Dim Str3 As Integer = Convert.ToInt32(Str2, 16)
                            Str_Title = Str & ":" & Str2

                            'オペコード＋オペランド検索　スタート　ここから
                            For i = KAISI To OWARI - 2
                                If ArDataPCE(i) = Str1 AndAlso ArDataPCE(i + 1) = Str3 Then
                                    Str_Hit = True
                                    Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title}
                                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                                End If
                            Next
                            'オペコード＋オペランド検索　終了　ここまで
                            If Str_Hit = False Then
                                Dim itemm1 As String() = {"なし", Str_Title}
                                ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                            End If
                        End If
                    End If
                End If
            End If

            '3行検索
            If RadioButton_コード3行.Checked = True Then
                検索毎クリア()
                If TextBox_コード3行_1行.Text = "" OrElse TextBox_コード3行_2行.Text = "" Then
                    MsgBox("1行目または2行目のオペコードを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
                    Exit Sub
                Else
                    Str_Title = "OPcode3行"

                    If TextBox_コード3行_3行.Text = "" Then
                        Dim Str1 As Integer = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
                        Dim Str2 As Integer = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
                        ' The numeric box gives the byte distance from the first byte to the
                        ' second one, not from the end of an instruction.
                        Dim Str4 As Integer = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)

                        'OPコード検索　スタート　ここから
                        For i = 0 To ArDataPCE.Length - (Str4 + 1)
                            ' The loop bound Length-(Str4+1) keeps i+Str4 at or below the last
                            ' index. For example, with offset 3 the bytes at i and i+3 are
                            ' compared.
                            If ArDataPCE(i) = Str1 AndAlso ArDataPCE(Str4 + i) = Str2 Then
                                Str_Hit = True
                                Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title}
                                ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                            End If
                        Next
                        'OPコード検索　終了　ここまで
                        If Str_Hit = False Then
                            Dim itemm1 As String() = {"なし", Str_Title}
                            ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                        End If
                    Else
                        '3行のコードの検索の場合スタート
                        Dim Str1 As Integer = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
                        Dim Str2 As Integer = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
                        Dim Str3 As Integer = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
                        Dim Str5 As Integer = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
                        ' Offsets add up along the pattern. The second byte is Str5 after the
                        ' first, and the third is Str6 after the second.
                        Dim Str6 As Integer = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)

                        '3行コード検索　スタート　ここから
                        For i = 0 To ArDataPCE.Length - (Str5 + Str6 + 1)
                            ' For example, offsets 2 and 3 compare bytes at i, i+2 and i+5. The
                            ' loop bound keeps i+Str5+Str6 within the array.
                            If ArDataPCE(i) = Str1 AndAlso ArDataPCE(Str5 + i) = Str2 AndAlso ArDataPCE(Str5 + Str6 + i) = Str3 Then
                                Str_Hit = True
                                Dim itemm1 As String() = {Hex(i).PadLeft(6, "0"), Str_Title}
                                ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                            End If
                        Next
                        '3行コード検索　終了　ここまで
                        If Str_Hit = False Then
                            Dim itemm1 As String() = {"なし", Str_Title}
                            ListView_ROMアドレス検索.Items.Add(New ListViewItem(itemm1))
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' Every failure gives the same message and returns, so the exact exception is not
            ' shown to the user.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR40]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

End Class
