' Disassembles a window of ROM data into a per-list ListView and prepares that list's tab. The
' list entry points read a bank number and ROM offset from their combo box. They then point the
' shared fields list, 開始アドレス and ROMアドレス at that list, set up the tab, and run 逆アセ開始. 逆アセ開始
' repeats 逆アセ内部処理 and then アセンブラ表示 until the ROM offset passes the end offset. 逆アセ内部処理 only fills
' ST1 to ST4 and 次アドレス from the opcode table, while アセンブラ表示 turns them into a row and advances
' both addresses, so the two must run in that order. Because these fields are shared, one list is
' processed at a time, and the starting ROM offset has to be saved before the loop moves it.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '----------------------------------------
    '------------------------------------------
    '--------------------------------------


    Public Sub 逆アセ_リスト3_16K_C000(ByVal 固定 As Boolean)
        ' Runs only while the list 3 check box is ticked. When 固定 is True the box is cleared at
        ' the end, so later calls skip this list until it is ticked again.
        If CkBox_リスト3.Checked = True Then
            list = ListView_リスト3_アセンブラ表示
            開始アドレス = &HC000
            タブ_開始アドレス = "C000"
            タブ_終了アドレス = "FFFF"
            バンクNo = CmbBox_リスト3_ROM範囲.SelectedItem.Substring(0, 2)
            ' Characters 0-1 of the combo item are the bank number, and characters 3-7 are parsed
            ' as hex to give the ROM offset.
            ROMアドレス = Convert.ToInt32(CmbBox_リスト3_ROM範囲.SelectedItem.Substring(3, 5), 16)
            ' Saved before disassembly because アセンブラ表示 moves ROMアドレス past the region, and the
            ' M_MAP copy below still needs the starting offset.
            ROM_START_ADDR = ROMアドレス
            ' タブ設定_リスト3 must run before 逆アセ開始, since it records ROMアドレス for this list while the
            ' value is still the starting offset.
            TabControl1.SelectedIndex = 2
            タブ設定_リスト3()
            レングス_リスト別(2) = &H4000
            逆アセ開始(&H4000 - 1, ROMアドレス + &H4000 - 1)

            タブ設定2_リスト3()
            ' M_MAP is indexed by CPU address: C000 here, and E000 for list 4.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HC000, &H4000)
            If 固定 = True Then
                CkBox_リスト3.Checked = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same flow as list 3, but for an 8 KB window at E000, with the end offset at
    ''' ROMアドレス + 0x1FFF and progress maximum 0x1FFF.
    ''' </summary>
    Public Sub 逆アセ_リスト4_8K_E000(ByVal 固定 As Boolean)
        If CkBox_リスト4.Checked = True Then
            list = ListView_リスト4_アセンブラ表示
            開始アドレス = &HE000
            タブ_開始アドレス = "E000"
            タブ_終了アドレス = "FFFF"
            バンクNo = CmbBox_リスト4_ROM範囲.SelectedItem.Substring(0, 2)
            ROMアドレス = Convert.ToInt32(CmbBox_リスト4_ROM範囲.SelectedItem.Substring(3, 5), 16)
            ROM_START_ADDR = ROMアドレス
            TabControl1.SelectedIndex = 3
            タブ設定_リスト4()
            レングス_リスト別(3) = &H2000
            逆アセ開始(&H2000 - 1, ROMアドレス + &H2000 - 1)

            タブ設定2_リスト4()
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HE000, &H2000)
            If 固定 = True Then
                CkBox_リスト4.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Labels the tab and stores list 1's CPU start address and ROM offset in slot 0 of the
    ''' per-list arrays, taking them from the shared fields the caller set.
    ''' </summary>
    Public Sub タブ設定_リスト1()
        TabPage_リスト1.Text = " MAP:" & タブ_開始アドレス & "-" & タブ_終了アドレス & " "
        ' The ROM offset is padded to six hex digits, so bank "03" with ROMアドレス 0x4010 gives "B:03
        ' ROM:004010".
        Label_リスト1_B_ROM.Text = "B:" & バンクNo & " ROM:" & Hex(ROMアドレス).PadLeft(6, "0")
        開始アドレス_リスト別(0) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(0) = ROMアドレス
        大文字小文字(0)
        ' ReDim without Preserve drops whatever M_ADD11 and M_ADD12 held for the previous load and
        ' leaves fresh 100 by 2 arrays.
        ReDim M_ADD11(99, 1)
        ReDim M_ADD12(99, 1)
        クリア読込時_アセンブル1()
    End Sub
    Public Sub タブ設定_リスト2()
        TabPage_リスト2.Text = " MAP:" & タブ_開始アドレス & "-" & タブ_終了アドレス & " "
        Label_リスト2_B_ROM.Text = "B:" & バンクNo & " ROM:" & Hex(ROMアドレス).PadLeft(6, "0")
        開始アドレス_リスト別(1) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(1) = ROMアドレス
        大文字小文字(1)
        ReDim M_ADD21(99, 1)
        ReDim M_ADD22(99, 1)
        クリア読込時_アセンブル2()
    End Sub
    Public Sub タブ設定_リスト3()
        TabPage_リスト3.Text = " MAP:" & タブ_開始アドレス & "-" & タブ_終了アドレス & " "
        Label_リスト3_B_ROM.Text = "B:" & バンクNo & " ROM:" & Hex(ROMアドレス).PadLeft(6, "0")
        開始アドレス_リスト別(2) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(2) = ROMアドレス
        大文字小文字(2)
        ReDim M_ADD31(99, 1)
        ReDim M_ADD32(99, 1)
        クリア読込時_アセンブル3()
    End Sub
    Public Sub タブ設定_リスト4()
        TabPage_リスト4.Text = " MAP:" & タブ_開始アドレス & "-" & タブ_終了アドレス & " "
        Label_リスト4_B_ROM.Text = "B:" & バンクNo & " ROM:" & Hex(ROMアドレス).PadLeft(6, "0")
        開始アドレス_リスト別(3) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(3) = ROMアドレス
        大文字小文字(3)
        ReDim M_ADD41(99, 1)
        ReDim M_ADD42(99, 1)
        クリア読込時_アセンブル4()
    End Sub
    ''' <summary>
    ''' Enables the marking, bookmark and address-jump controls of list 1 once the list has been
    ''' filled. Nothing in this code disables them again.
    ''' </summary>
    Public Sub タブ設定2_リスト1()
        RadioButton_リスト1_マーキング1.Enabled = True
        RadioButton_リスト1_マーキング2.Enabled = True
        TextBox_リスト1_マーキング1.Enabled = True
        TextBox_リスト1_マーキング2.Enabled = True
        Button_リスト1_マーキング戻る1.Enabled = True
        Button_リスト1_マーキング戻る2.Enabled = True
        Buttonリスト1_マーキングクリア1.Enabled = True
        Buttonリスト1_マーキングクリア2.Enabled = True
        TextBox_BM1.Enabled = True
        Button_TCL_BM1.Enabled = True
        Button_BM1.Enabled = True
        ComboBox_BM1.Enabled = True
        Button_CL_BM1.Enabled = True
        Button_JP_BM1.Enabled = True
        Label_リストからリスト1.Enabled = True
        Label_リスト1_アドレスジャンプ.Enabled = True
        TextBox_リスト1_アドレスジャンプ.Enabled = True
        Button_リスト1_アドレスクリア.Enabled = True
        Button_リスト1_アドレスジャンプ.Enabled = True
    End Sub
    Public Sub タブ設定2_リスト2()
        RadioButton_リスト2_マーキング1.Enabled = True
        RadioButton_リスト2_マーキング2.Enabled = True
        TextBox_リスト2_マーキング1.Enabled = True
        TextBox_リスト2_マーキング2.Enabled = True
        Button_リスト2_マーキング戻る1.Enabled = True
        Button_リスト2_マーキング戻る2.Enabled = True
        Buttonリスト2_マーキングクリア1.Enabled = True
        Buttonリスト2_マーキングクリア2.Enabled = True
        TextBox_BM2.Enabled = True
        Button_TCL_BM2.Enabled = True
        Button_BM2.Enabled = True
        ComboBox_BM2.Enabled = True
        Button_CL_BM2.Enabled = True
        Button_JP_BM2.Enabled = True
        Label_リストからリスト2.Enabled = True
        Label_リスト2_アドレスジャンプ.Enabled = True
        TextBox_リスト2_アドレスジャンプ.Enabled = True
        Button_リスト2_アドレスクリア.Enabled = True
        Button_リスト2_アドレスジャンプ.Enabled = True
    End Sub
    Public Sub タブ設定2_リスト3()
        RadioButton_リスト3_マーキング1.Enabled = True
        RadioButton_リスト3_マーキング2.Enabled = True
        TextBox_リスト3_マーキング1.Enabled = True
        TextBox_リスト3_マーキング2.Enabled = True
        Button_リスト3_マーキング戻る1.Enabled = True
        Button_リスト3_マーキング戻る2.Enabled = True
        Buttonリスト3_マーキングクリア1.Enabled = True
        Buttonリスト3_マーキングクリア2.Enabled = True
        TextBox_BM3.Enabled = True
        Button_TCL_BM3.Enabled = True
        Button_BM3.Enabled = True
        ComboBox_BM3.Enabled = True
        Button_CL_BM3.Enabled = True
        Button_JP_BM3.Enabled = True
        Label_リストからリスト3.Enabled = True
        Label_リスト3_アドレスジャンプ.Enabled = True
        TextBox_リスト3_アドレスジャンプ.Enabled = True
        Button_リスト3_アドレスクリア.Enabled = True
        Button_リスト3_アドレスジャンプ.Enabled = True
    End Sub
    Public Sub タブ設定2_リスト4()
        RadioButton_リスト4_マーキング1.Enabled = True
        RadioButton_リスト4_マーキング2.Enabled = True
        TextBox_リスト4_マーキング1.Enabled = True
        TextBox_リスト4_マーキング2.Enabled = True
        Button_リスト4_マーキング戻る1.Enabled = True
        Button_リスト4_マーキング戻る2.Enabled = True
        Buttonリスト4_マーキングクリア1.Enabled = True
        Buttonリスト4_マーキングクリア2.Enabled = True
        TextBox_BM4.Enabled = True
        Button_TCL_BM4.Enabled = True
        Button_BM4.Enabled = True
        ComboBox_BM4.Enabled = True
        Button_CL_BM4.Enabled = True
        Button_JP_BM4.Enabled = True
        Label_リストからリスト4.Enabled = True
        Label_リスト4_アドレスジャンプ.Enabled = True
        TextBox_リスト4_アドレスジャンプ.Enabled = True
        Button_リスト4_アドレスクリア.Enabled = True
        Button_リスト4_アドレスジャンプ.Enabled = True
    End Sub


    ''' <summary>
    ''' Mapper values 92, 97 and 180 always bring the first tab forward. Otherwise the first ticked
    ''' list box, checked in order 1 to 4, chooses the tab, and with none ticked the selection is
    ''' left unchanged.
    ''' </summary>
    Public Sub タブ優先表示()
        If MAPPER_INT = 92 OrElse MAPPER_INT = 97 OrElse MAPPER_INT = 180 Then
            TabControl1.SelectedIndex = 0
        ElseIf CkBox_リスト1.Checked = True Then
            TabControl1.SelectedIndex = 0
        ElseIf CkBox_リスト2.Checked = True Then
            TabControl1.SelectedIndex = 1
        ElseIf CkBox_リスト3.Checked = True Then
            TabControl1.SelectedIndex = 2
        ElseIf CkBox_リスト4.Checked = True Then
            TabControl1.SelectedIndex = 3
        End If
    End Sub
    ''' <summary>
    ''' Copies the upper-case menu state into 大小文字 at the given list index, 0 to 3, so each list
    ''' keeps the case setting in effect when it was set up.
    ''' </summary>
    Public Sub 大文字小文字(ByVal リストNo As Integer)
        If ToolStripMenuItem_大文字.Checked = True Then
            大小文字(リストNo) = True
        Else
            大小文字(リストNo) = False
        End If
    End Sub


    ''' <summary>
    ''' May first reload ROM_DATA from the file, then disassembles from ROMアドレス through 終了ROMアドレス
    ''' into list while driving ProgressBar1 up to プログレスMAX.
    ''' </summary>
    Public Sub 逆アセ開始(ByVal プログレスMAX As Integer, ByVal 終了ROMアドレス As Integer)
        Dim getROM_SIZE As Integer
        Dim L As Integer
        '-------------------------------
        If My.Settings.ファイル読込設定 = True Then
            If System.IO.File.Exists(FullFileName) = True Then
                ' Length of the ROM held in memory, taken before ファイル読込 runs, so the file's length
                ' can be compared with it.
                getROM_SIZE = Me.ROM_DATA.Length
                ファイル読込()
                '初めにヘッダーと拡張パート16バイトを除いた後サイズが同じならRomBankサイズ読込
                If getROM_SIZE = ROM_DATA_HEAD.Length - 16 Then
                    ReDim ROM_DATA(0)
                    ReDim Me.ROM_DATA(ROM_DATA_HEAD.Length - 16 - 1)
                    '同じ場合のみ読込み
                    For L = 0 To ROM_DATA.Length - 1
                        ' Skips the 16-byte header, so ROM_DATA(0) receives the first byte after
                        ' it.
                        ROM_DATA(L) = ROM_DATA_HEAD(L + 16)
                    Next L
                    '一旦全部開放
                    ReDim ROM_DATA_HEAD(0)
                    割り込み()
                Else
                    MsgBox("ファイルサイズが変更されました。" & vbCrLf & "" _
                    & "ファイルから読み込むことができません。" & vbCrLf & "" _
                    & "メモリから読込みます。" & vbCrLf & "" _
                    & "また「読込み設定」も変更します。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "サイズ変更")
                    ' On a size mismatch, ROM_DATA keeps its in-memory contents. The setting and
                    ' the radio button on the ファイル form both switch to memory, so later runs do
                    ' not show this message again.
                    My.Settings.ファイル読込設定 = False
                    My.Forms.ファイル.RB_mem_R.Checked = True
                End If
            Else
                MsgBox(FullFileName & vbCrLf & vbCrLf & "ファイルがありません。" & vbCrLf & "" _
            & "メモリから読込みます。" & vbCrLf & "" _
            & "また「読込み設定」も変更します。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ファイル")
                ' A missing file takes the same fallback, and disassembly goes on from memory.
                My.Settings.ファイル読込設定 = False
                My.Forms.ファイル.RB_mem_R.Checked = True
            End If
        End If


        With ProgressBar1
            .Value = 0
            .Minimum = 0
            .Maximum = プログレスMAX
        End With
        ' BeginUpdate stops the ListView from redrawing until EndUpdate, since one row is added
        ' for each instruction.
        list.BeginUpdate()
        ' The body runs at least once. The exit depends on アセンブラ表示 advancing ROMアドレス.
        Do
            逆アセ内部処理(ROMアドレス, 終了ROMアドレス)
            アセンブラ表示()
            With ProgressBar1
                ' Steps by the byte length of the instruction just decoded, so the bar tracks
                ' bytes consumed; for example, a 3-byte instruction adds 3.
                .Step = 次アドレス
                .PerformStep()
            End With
        Loop While ROMアドレス <= 終了ROMアドレス
        list.EndUpdate()
        ProgressBar1.Value = 0

    End Sub
    ''' <summary>
    ''' Decodes the instruction at ROM offset ROM_ADD into ST1 to ST4 and 次アドレス using opcode(byte,
    ''' column). Column 1 holds the length, 0 the mnemonic, 2 the addressing mode and 3 a flag. No
    ''' address is advanced here.
    ''' </summary>
    Public Sub 逆アセ内部処理(ByVal ROM_ADD As Integer, ByVal END_ROM_ADD As Integer)


        ' An instruction that would run past END_ROM_ADD is shown as a single DB byte. With end
        ' 0x400F, a 3-byte opcode at 0x400E gives 0x4011 > 0x4010 and becomes DB, while one at
        ' 0x400D gives 0x4010, is decoded, and ends exactly on 0x400F.
        If ROM_ADD + opcode(ROM_DATA(ROM_ADD), 1) > END_ROM_ADD + 1 Then
            ST1 = Hex(ROM_DATA(ROM_ADD)).PadLeft(2, "0")
            次アドレス = 1
            ST2 = "DB"
            ST3 = ""
            ST4 = ""
        Else
            ' ST1 lists the instruction's bytes as two-digit hex separated by spaces, for example
            ' "A9 05".
            If opcode(ROM_DATA(ROM_ADD), 1) = "1" Then
                ST1 = Hex(ROM_DATA(ROM_ADD)).PadLeft(2, "0")
                次アドレス = 1
            ElseIf opcode(ROM_DATA(ROM_ADD), 1) = "2" Then
                ST1 = Hex(ROM_DATA(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0")
                次アドレス = 2
            ElseIf opcode(ROM_DATA(ROM_ADD), 1) = "3" Then
                ST1 = Hex(ROM_DATA(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ROM_DATA(ROM_ADD + 2)).PadLeft(2, "0")
                次アドレス = 3
            End If

            If ToolStripMenuItem_小文字.Checked = True Then
                ST2 = opcode(ROM_DATA(ROM_ADD), 0).ToLower
            Else
                ST2 = opcode(ROM_DATA(ROM_ADD), 0)
            End If


            ' Mode codes choose 6502-style operand text. Codes "0" and "13" have no operand, and
            ' "1" shows the accumulator.
            If opcode(ROM_DATA(ROM_ADD), 2) = "0" OrElse opcode(ROM_DATA(ROM_ADD), 2) = "13" Then
                ST3 = ""
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "1" Then
                ST3 = "A"
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "2" Then
                ST3 = "#$" & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0")
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "3" Then
                ST3 = "$" & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0")
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "4" Then
                ST3 = "$" & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0") & ",X"
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "5" Then
                ST3 = "$" & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0") & ",Y"
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "6" Then
                ST3 = "($" & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0") & ",X)"
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "7" Then
                ST3 = "($" & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0") & "),Y"
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "8" Then
                ' Two-byte addresses are little-endian: the byte at ROM_ADD+2 is printed first, so
                ' bytes 00 C0 appear as $C000.
                ST3 = "$" & Hex(ROM_DATA(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0")
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "9" Then
                ST3 = "$" & Hex(ROM_DATA(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0") & ",X"
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "10" Then
                ST3 = "$" & Hex(ROM_DATA(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0") & ",Y"
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "11" Then
                ST3 = "($" & Hex(ROM_DATA(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ROM_DATA(ROM_ADD + 1)).PadLeft(2, "0") & ")"
            ElseIf opcode(ROM_DATA(ROM_ADD), 2) = "12" Then
                ' Mode 12 is a signed one-byte displacement measured from the address after the
                ' 2-byte instruction. It is computed from the CPU address 開始アドレス, not from the ROM
                ' offset.
                If ROM_DATA(ROM_ADD + 1) < &H80 Then
                    ' Forward branch: at C010 with displacement 05, the target is $C017.
                    ST3 = "$" & Hex(開始アドレス + ROM_DATA(ROM_ADD + 1) + 2).PadLeft(4, "0")
                Else
                    ' Backward branch: 開始 - (0xFF - d) + 1 equals 開始 + 2 + d - 0x100. At C010, FE
                    ' gives $C010 and 80 gives $BF92.
                    ST3 = "$" & Hex(開始アドレス - (&HFF - ROM_DATA(ROM_ADD + 1)) + 1).PadLeft(4, "0")
                End If
            End If


            ' ST4 is cleared before ST4_IO runs, so text from an earlier instruction cannot carry
            ' over unless ST4_IO sets new text.
            If opcode(ROM_DATA(ROM_ADD), 3) = "1" Then
                ST4 = ""
                ST4_IO()
            Else
                ST4 = ""
            End If
        End If

    End Sub
    ''' <summary>
    ''' Adds the decoded row for the current instruction to list, then advances the shared
    ''' addresses. It must follow 逆アセ内部処理, whose ST fields and 次アドレス it consumes.
    ''' </summary>
    Public Sub アセンブラ表示()
        Dim item As String()
        item = New String() {
                Hex(開始アドレス).PadLeft(4, "0"),
                ST1,
                ST2,
                ST3,
                ST4}
        list.Items.Add(New ListViewItem(item))
        ' Tests the first byte of the row, before the advance below, so DB rows holding these
        ' values are coloured too.
        If ROM_DATA(ROMアドレス) = &H40 OrElse ROM_DATA(ROMアドレス) = &H60 Then
            list.Items(list.Items.Count - 1).ForeColor = Color.Blue
        End If


        ' Moving ROMアドレス and 開始アドレス together keeps the address column and branch targets aligned
        ' with the ROM offset. This is the only step that moves the loop in 逆アセ開始 toward its end.
        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス

    End Sub
End Class
