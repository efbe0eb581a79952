' Copies disk-image blocks from ArData, or the BIOS image from ArData_bios, into the shared memory
' map M_MAP and disassembles fixed address windows of it: RAM $0000-$07FF into list 0, $6000-$DFFF
' into list 1 and BIOS $E000-$FFFF into list 2. Each load path sets the shared list, 開始アドレス and
' ROMアドレス, clears that tab's arrays, then calls 逆アセ開始. 逆アセ開始 alternates 逆アセ内部処理, which decodes one
' instruction into ST1-ST4 and 次アドレス, with アセンブラ表示, which adds the row and advances both
' addresses. Every loaded block is also logged as an eight-field entry in the block log ListView
' and in BLOCK03_LOG at index HX2.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Optionally re-reads the image from disk, then copies the block chosen in CmbBox_ROM into
    ''' M_MAP, clipped so it never passes $DFFF. It logs the block and disassembles the RAM or PRG
    ''' window according to its type; any exception aborts with ERR20.
    ''' </summary>
    Private Sub Button_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示.Click
        Try
            If My.Settings.ファイル読込設定 = True Then
                If System.IO.File.Exists(FullFileName) = True Then
                    ' The in-memory image is kept so it can be restored if the re-read file no
                    ' longer matches, and its length is the reference for the size check.
                    Dim ArData_cp() As Byte = DirectCast(ArData.Clone, Byte())
                    Dim sizecomp As Integer = ArData_cp.Length : ReDim ArData(0)
                    ファイル読込()
                    ' A header-less .fds got a 16-byte header on load; the re-read file gets the same one.
                    If sizecomp = ArData.Length + 16 Then Array.Copy(ArData, 0, ArData_cp, 16, ArData.Length) : ArData = DirectCast(ArData_cp.Clone, Byte())
                    ' Any other length mismatch means the file changed on disk, so the saved copy
                    ' is restored. The program then switches to reading from memory, in both the
                    ' setting and the radio button on the ファイル form.
                    If sizecomp <> ArData.Length Then
                        MsgBox("ファイルサイズが変更されました。" & vbCrLf & "ファイルから読み込むことができません。" & vbCrLf & "メモリから読込みます。" & vbCrLf & "また「読込み設定」も変更します。", MsgBoxStyle.Exclamation, "サイズ変更")
                        ReDim ArData(0) : ArData = DirectCast(ArData_cp.Clone, Byte())
                        My.Settings.ファイル読込設定 = False : ファイル.RB_mem_R.Checked = True
                    End If
                Else
                    MsgBox(FullFileName & vbCrLf & vbCrLf & "ファイルがありません。" & vbCrLf & "メモリから読込みます。" & vbCrLf & "また「読込み設定」も変更します。", MsgBoxStyle.Exclamation, "ファイル")
                    My.Settings.ファイル読込設定 = False : ファイル.RB_mem_R.Checked = True
                End If
            End If

            ' Index 0 loads nothing, but the file check above has already run.
            If CmbBox_ROM.SelectedIndex = 0 Then Exit Sub
            Dim ONOFF As String
            Dim aroop As Integer
            Dim SZ2 As String
            Dim LEN_DATA_I_2, LOAD_ADD_I_2, LOAD_ADD_I_3 As Integer
            Dim データ追加 As Boolean = False

            ' 以降を書き換える（マップ読込には必要）
            aroop = CmbBox_ROM.SelectedIndex
            ' LOAD_ADD and LEN_DATA hold hexadecimal strings.
            LOAD_ADD_I_2 = Convert.ToInt32(LOAD_ADD(aroop), 16) : LEN_DATA_I_2 = Convert.ToInt32(LEN_DATA(aroop), 16)
            ' 57344 is $E000, where the BIOS window starts, so any block whose end passes it is
            ' shortened.
            If LOAD_ADD_I_2 + LEN_DATA_I_2 > 57344 Then
                ' Worked case: load $6000 with length $8010 (32784) overflows $E000 by 16 bytes;
                ' for SL2 this exact length is cut to 32768, so the copy ends at $DFFF.
                If GAME_ID = "SL2" AndAlso LEN_DATA_I_2 = 32784 Then
                    LEN_DATA_I_2 = LEN_DATA_I_2 - (LOAD_ADD_I_2 + LEN_DATA_I_2 - 57344) 'SL2用 ～Donit Wanna Cry～ 
                ElseIf GAME_ID = "SLR" = True OrElse GAME_ID = "SL2" = True OrElse GAME_ID = "MJK" = True Then
                    ' For these games the overflow is dropped from the front instead. With the
                    ' same $6000/$8010 block, LOAD_ADD_I_3 becomes 16, the copy reads from
                    ' START_ADD+16 but still lands at $6000, and the log notes the skipped bytes.
                    LOAD_ADD_I_3 = LOAD_ADD_I_2 + LEN_DATA_I_2 - 57344 '58  12 / 27  42 SLR用
                    LEN_DATA_I_2 = LEN_DATA_I_2 - LOAD_ADD_I_3
                    データ追加 = True
                Else
                    ' Other games drop the tail, so the block ends exactly at $DFFF.
                    LEN_DATA_I_2 = LEN_DATA_I_2 - (LOAD_ADD_I_2 + LEN_DATA_I_2 - 57344)
                End If
            Else

            End If

            ' LOAD_ADD_I_3 stays 0 unless the front-skip branch ran.
            Array.Copy(ArData, START_ADD(aroop) + LOAD_ADD_I_3, M_MAP, LOAD_ADD_I_2, LEN_DATA_I_2)

            ' Last address covered, as four hex digits; e.g. load $6000 with length $2000 gives
            ' 7FFF.
            SZ2 = Hex(LOAD_ADD_I_2 + LEN_DATA_I_2 - 1).PadLeft(4, "0")

            If データ追加 = False Then
                ONOFF = ""
            Else
                ' Shows how many leading bytes were skipped past START_ADD.
                ONOFF = "先頭 $" & Hex(LOAD_ADD_I_3).PadLeft(4, "0") & "空読み"
            End If

            ' Eight fields for the block log: side, number, L_NO, name, address range, length,
            ' type and the skip note.
            Dim add(7) As String
            add(0) = SIDE(aroop) : add(1) = NO(aroop) : add(2) = L_NO(aroop) : add(3) = F_NAME(aroop) : add(4) = LOAD_ADD(aroop) & " - " & SZ2
            add(5) = LEN_DATA(aroop) : add(6) = TYPE_DATA(aroop) : add(7) = ONOFF

            ブロック3_逆アセログ.ListView_ブロック3逆アセログ.Items.Add(New ListViewItem(add))

            ' The same entry goes into column HX2 of BLOCK03_LOG. Entries are columns because
            ' ReDim Preserve can only resize the last dimension, which is then grown to make room
            ' for the next entry.
            BLOCK03_LOG(0, HX2) = SIDE(aroop) : BLOCK03_LOG(1, HX2) = NO(aroop) : BLOCK03_LOG(2, HX2) = L_NO(aroop) : BLOCK03_LOG(3, HX2) = F_NAME(aroop)
            BLOCK03_LOG(4, HX2) = LOAD_ADD(aroop) : BLOCK03_LOG(5, HX2) = LEN_DATA(aroop) : BLOCK03_LOG(6, HX2) = TYPE_DATA(aroop) : BLOCK03_LOG(7, HX2) = ONOFF
            HX2 += 1
            ReDim Preserve BLOCK03_LOG(7, HX2)

            ' PRG blocks refresh list 1 over $6000-$DFFF (32768 bytes, progress maximum $7FFF),
            ' and RAM blocks refresh list 0 over $0000-$07FF. Other types are only copied and
            ' logged.
            If TYPE_DATA(CmbBox_ROM.SelectedIndex) = "PRG" Then
                TabControl1.SelectedIndex = 1
                ' list is the shared ListView that アセンブラ表示 appends to, so it must be set before
                ' 逆アセ開始 runs.
                list = リスト(1)
                開始アドレス = &H6000 : ROMアドレス = &H6000
                開始アドレス_リスト別(1) = &H6000 : ROMアドレス_リスト別(1) = ROMアドレス
                メモリ初期化_逆アセリストクリア(1)
                逆アセ開始(&H7FFF, &HDFFF)
                レングス_リスト別(1) = 32768
                大文字小文字(1) : タブ設定_逆アセ後(1)
                Call NMI表示()

                ' The jump box is set to the block's load address and then cleared, so TextChanged
                ' handling sees the address before the box ends up empty.
                TextBox_リスト2_アドレスジャンプ.Text = LOAD_ADD(CmbBox_ROM.SelectedIndex)
                TextBox_リスト2_アドレスジャンプ.Text = ""
            ElseIf TYPE_DATA(CmbBox_ROM.SelectedIndex) = "RAM" Then
                TabControl1.SelectedIndex = 0
                list = リスト(0)
                開始アドレス = &H0 : ROMアドレス = &H0
                開始アドレス_リスト別(0) = &H0 : ROMアドレス_リスト別(0) = 0
                メモリ初期化_逆アセリストクリア(0)
                逆アセ開始(&H7FF, &H7FF)
                レングス_リスト別(0) = 2048
                大文字小文字(0) : タブ設定_逆アセ後(0)

                TextBox_リスト1_アドレスジャンプ.Text = LOAD_ADD(CmbBox_ROM.SelectedIndex)
                TextBox_リスト1_アドレスジャンプ.Text = ""
            Else

            End If


        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.Critical, "エラー")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds memory as at a cold start. It zeroes M_MAP below $E000 and loads each side 1-A PRG
    ''' or RAM entry among indices 1 to FILE_1A whose hex L_NO is at most COLD_START, logging each
    ''' as COLD START. It then disassembles list 0 only if a RAM block was loaded, and list 1
    ''' always.
    ''' </summary>
    Private Sub Button_coldstart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_coldstart.Click
        Dim ram_in_b As Boolean = False
        ブロック3_逆アセログ.ListView_ブロック3逆アセログ.Items.Clear()
        TabControl1.SelectedIndex = 1
        ' nullram has 57345 zero bytes because of VB's upper-bound declaration, and 57344 of them
        ' clear $0000-$DFFF. HX2 restarts at 1, so the log is rewritten from column 1.
        Dim nullram(57344) As Byte : Array.Copy(nullram, 0, M_MAP, 0, 57344) : ReDim nullram(0) : HX2 = 1
        Dim SZ2, ONOFF As String
        Dim LEN_DATA_I_2, LOAD_ADD_I_2 As Integer

        For aroop As Integer = 1 To FILE_1A
            If SIDE(aroop) = "1-A" Then
                If TYPE_DATA(aroop) = "PRG" OrElse TYPE_DATA(aroop) = "RAM" Then
                    If Convert.ToInt32(L_NO(aroop), 16) <= COLD_START Then
                        If TYPE_DATA(aroop) = "RAM" Then ram_in_b = True
                        LOAD_ADD_I_2 = Convert.ToInt32(LOAD_ADD(aroop), 16) : LEN_DATA_I_2 = Convert.ToInt32(LEN_DATA(aroop), 16)
                        If LOAD_ADD_I_2 + LEN_DATA_I_2 > 57344 Then
                            ' Keeps only the part below $E000: load $DF00 with length $200 becomes
                            ' 256 bytes. A load address past $E000 would give a negative length,
                            ' which Math.Max turns into 0, so nothing is copied.
                            LEN_DATA_I_2 = Math.Max(0, LEN_DATA_I_2 - (LOAD_ADD_I_2 + LEN_DATA_I_2 - 57344)) 'SL2用 ～Donit Wanna Cry～ 
                        End If
                        ' Unlike the single-block button, no leading bytes are skipped here; any
                        ' clipping always removes the tail.
                        Array.Copy(ArData, Integer.Parse(CStr(START_ADD(aroop))), M_MAP, LOAD_ADD_I_2, LEN_DATA_I_2)
                        SZ2 = Hex(LOAD_ADD_I_2 + LEN_DATA_I_2 - 1).PadLeft(4, "0") : ONOFF = "COLD START"
                        Dim add2(7) As String
                        add2(0) = SIDE(aroop) : add2(1) = NO(aroop) : add2(2) = L_NO(aroop) : add2(3) = F_NAME(aroop) : add2(4) = LOAD_ADD(aroop) & " - " & SZ2
                        add2(5) = LEN_DATA(aroop) : add2(6) = TYPE_DATA(aroop) : add2(7) = ONOFF
                        ブロック3_逆アセログ.ListView_ブロック3逆アセログ.Items.Add(New ListViewItem(add2))
                        BLOCK03_LOG(0, HX2) = SIDE(aroop) : BLOCK03_LOG(1, HX2) = NO(aroop) : BLOCK03_LOG(2, HX2) = L_NO(aroop) : BLOCK03_LOG(3, HX2) = F_NAME(aroop)
                        BLOCK03_LOG(4, HX2) = LOAD_ADD(aroop) : BLOCK03_LOG(5, HX2) = LEN_DATA(aroop) : BLOCK03_LOG(6, HX2) = TYPE_DATA(aroop) : BLOCK03_LOG(7, HX2) = ONOFF
                        ' Grows the log array by one column after each entry, as in the
                        ' single-block path.
                        HX2 += 1 : ReDim Preserve BLOCK03_LOG(7, HX2)
                    End If
                End If
            End If
        Next

        ' The RAM window is disassembled only when at least one RAM block was loaded.
        If ram_in_b = True Then
            list = リスト(0)
            開始アドレス = &H0 : ROMアドレス = &H0
            開始アドレス_リスト別(0) = &H0 : ROMアドレス_リスト別(0) = 0
            メモリ初期化_逆アセリストクリア(0)
            逆アセ開始(&H7FF, &H7FF)
            レングス_リスト別(0) = 2048
            大文字小文字(0) : タブ設定_逆アセ後(0)
        End If

        ' The PRG window is always disassembled, showing zeros wherever nothing was loaded.
        list = リスト(1)
        開始アドレス = &H6000 : ROMアドレス = &H6000
        開始アドレス_リスト別(1) = &H6000 : ROMアドレス_リスト別(1) = ROMアドレス
        メモリ初期化_逆アセリストクリア(1)
        逆アセ開始(&H7FFF, &HDFFF)
        レングス_リスト別(1) = 32768
        大文字小文字(1) : タブ設定_逆アセ後(1)
        Call NMI表示()
    End Sub

    ''' <summary>
    ''' Places the 8192-byte BIOS image at $E000 and disassembles $E000-$FFFF into list 2, so M_MAP
    ''' must span the full 64 KB.
    ''' </summary>
    Public Sub ＢＩＯＳ_逆アセ()
        TabControl1.SelectedIndex = 2
        Array.Copy(ArData_bios, 0, M_MAP, &HE000, 8192)
        list = リスト(2)
        開始アドレス = &HE000 : ROMアドレス = &HE000
        開始アドレス_リスト別(2) = &HE000 : ROMアドレス_リスト別(2) = ROMアドレス
        メモリ初期化_逆アセリストクリア(2)
        逆アセ開始(&H1FFF, &HFFFF)
        レングス_リスト別(2) = 8192
        大文字小文字(2) : タブ設定_逆アセ後(2)
    End Sub

    ''' <summary>
    ''' Discards the given tab's two 100-by-2 arrays and clears its list; tab numbers other than 0-2
    ''' do nothing.
    ''' </summary>
    Public Sub メモリ初期化_逆アセリストクリア(ByVal タブNo As Integer)
        If タブNo = 0 Then
            ReDim M_ADD11(99, 1) : ReDim M_ADD12(99, 1)
            クリア_逆アセ_リスト1()
        ElseIf タブNo = 1 Then
            ReDim M_ADD21(99, 1) : ReDim M_ADD22(99, 1)
            クリア_逆アセ_リスト2()
        ElseIf タブNo = 2 Then
            ReDim M_ADD31(99, 1) : ReDim M_ADD32(99, 1)
            クリア_逆アセ_リスト3()
        End If
    End Sub

    ''' <summary>
    ''' Enables the given tab's marking, bookmark and address-jump controls once it holds a listing;
    ''' other tab numbers change nothing.
    ''' </summary>
    Public Sub タブ設定_逆アセ後(ByVal タブNo As Integer)
        If タブNo = 0 Then '逆アセリスト１タブ
            RadioButton_リスト1_マーキング1.Enabled = True : RadioButton_リスト1_マーキング2.Enabled = True
            TextBox_リスト1_マーキング1.Enabled = True : TextBox_リスト1_マーキング2.Enabled = True
            Button_リスト1_マーキング戻る1.Enabled = True : Button_リスト1_マーキング戻る2.Enabled = True
            Buttonリスト1_マーキングクリア1.Enabled = True : Buttonリスト1_マーキングクリア2.Enabled = True
            'タイトル名称
            TextBox_BM1.Enabled = True : Button_TCL_BM1.Enabled = True : Button_BM1.Enabled = True : ComboBox_BM1.Enabled = True
            Button_CL_BM1.Enabled = True : Button_JP_BM1.Enabled = True
            Label_リストからリスト1.Enabled = True : Label_リスト1_アドレスジャンプ.Enabled = True
            TextBox_リスト1_アドレスジャンプ.Enabled = True : Button_リスト1_アドレスクリア.Enabled = True : Button_リスト1_アドレスジャンプ.Enabled = True
        ElseIf タブNo = 1 Then ' 逆アセリスト２タブ
            RadioButton_リスト2_マーキング1.Enabled = True : RadioButton_リスト2_マーキング2.Enabled = True
            TextBox_リスト2_マーキング1.Enabled = True : TextBox_リスト2_マーキング2.Enabled = True
            Button_リスト2_マーキング戻る1.Enabled = True : Button_リスト2_マーキング戻る2.Enabled = True
            Buttonリスト2_マーキングクリア1.Enabled = True : Buttonリスト2_マーキングクリア2.Enabled = True
            TextBox_BM2.Enabled = True : Button_TCL_BM2.Enabled = True : Button_BM2.Enabled = True : ComboBox_BM2.Enabled = True
            Button_CL_BM2.Enabled = True : Button_JP_BM2.Enabled = True
            Label_リストからリスト2.Enabled = True : Label_リスト2_アドレスジャンプ.Enabled = True
            TextBox_リスト2_アドレスジャンプ.Enabled = True : Button_リスト2_アドレスクリア.Enabled = True : Button_リスト2_アドレスジャンプ.Enabled = True
        ElseIf タブNo = 2 Then '逆アセリスト３タブ
            RadioButton_リスト3_マーキング1.Enabled = True : RadioButton_リスト3_マーキング2.Enabled = True
            TextBox_リスト3_マーキング1.Enabled = True : TextBox_リスト3_マーキング2.Enabled = True
            Button_リスト3_マーキング戻る1.Enabled = True : Button_リスト3_マーキング戻る2.Enabled = True
            Buttonリスト3_マーキングクリア1.Enabled = True : Buttonリスト3_マーキングクリア2.Enabled = True
            TextBox_BM3.Enabled = True : Button_TCL_BM3.Enabled = True : Button_BM3.Enabled = True : ComboBox_BM3.Enabled = True
            Button_CL_BM3.Enabled = True : Button_JP_BM3.Enabled = True
            Label_リストからリスト3.Enabled = True
            Label_リスト3_アドレスジャンプ.Enabled = True
            TextBox_リスト3_アドレスジャンプ.Enabled = True : Button_リスト3_アドレスクリア.Enabled = True : Button_リスト3_アドレスジャンプ.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Stores the uppercase menu state for the given list, while 逆アセ内部処理 reads
    ''' ToolStripMenuItem_小文字 directly when choosing case.
    ''' </summary>
    Public Sub 大文字小文字(ByVal リストNo As Integer)
        If ToolStripMenuItem_大文字.Checked = True Then
            大小文字(リストNo) = True
        Else
            大小文字(リストNo) = False
        End If
    End Sub

    ''' <summary>
    ''' Disassembles from ROMアドレス through ROMアドレス終了, one instruction per pass. The body runs at
    ''' least once, and the end test comes after アセンブラ表示 has advanced ROMアドレス.
    ''' </summary>
    Public Sub 逆アセ開始(ByVal プログレス As Integer, ByVal ROMアドレス終了 As Integer)
        ' プログレス is the window length minus one, e.g. $7FFF for the 32768 bytes from $6000.
        ' PerformStep stops at Maximum, so the last steps cannot push the bar past it.
        ProgressBar1.Value = 0 : ProgressBar1.Minimum = 0 : ProgressBar1.Maximum = プログレス
        ' BeginUpdate holds back redrawing while thousands of rows are added.
        list.BeginUpdate()
        Do
            逆アセ内部処理(ROMアドレス, ROMアドレス終了)
            アセンブラ表示()
            ' The bar advances by the byte length of the instruction just decoded.
            ProgressBar1.Step = 次アドレス
            ProgressBar1.PerformStep()
        Loop Until ROMアドレス > ROMアドレス終了
        list.EndUpdate()
        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Decodes the instruction at ROM_ADD using the opcode table, whose columns are mnemonic, byte
    ''' count, operand format code and comment code. The results go into ST1 (hex bytes), ST2, ST3,
    ''' ST4 and 次アドレス (its length); advancing is left to アセンブラ表示.
    ''' </summary>
    Public Sub 逆アセ内部処理(ByVal ROM_ADD As Integer, ByVal ROM_ADD_END As Integer)
        ' An instruction that would run past ROM_ADD_END is shown as a single DB byte. E.g. with
        ' end $DFFF, a 3-byte opcode at $DFFE reaches $E001 > $E000 and becomes DB.
        If ROM_ADD + CDbl(opcode(M_MAP(ROM_ADD), 1)) > ROM_ADD_END + 1 Then
            ST1 = Hex(M_MAP(ROM_ADD)).PadLeft(2, "0")
            次アドレス = 1
            ST2 = "DB" : ST3 = "" : ST4 = ""
        Else
            If opcode(M_MAP(ROM_ADD), 1) = "1" Then
                ST1 = Hex(M_MAP(ROM_ADD)).PadLeft(2, "0") : 次アドレス = 1
            ElseIf opcode(M_MAP(ROM_ADD), 1) = "2" Then
                ST1 = Hex(M_MAP(ROM_ADD)).PadLeft(2, "0") & " " & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0") : 次アドレス = 2
            ElseIf opcode(M_MAP(ROM_ADD), 1) = "3" Then
                ST1 = Hex(M_MAP(ROM_ADD)).PadLeft(2, "0") & " " & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(M_MAP(ROM_ADD + 2)).PadLeft(2, "0") : 次アドレス = 3
            End If


            If ToolStripMenuItem_小文字.Checked Then
                ST2 = opcode(M_MAP(ROM_ADD), 0).ToLower
            Else
                ST2 = opcode(M_MAP(ROM_ADD), 0)
            End If

            ' Operand formats follow 6502 syntax, and codes 0 and 13 produce no operand text.
            If opcode(M_MAP(ROM_ADD), 2) = "0" Then
                ST3 = ""
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "13" Then
                ST3 = ""
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "1" Then
                ST3 = "A"
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "2" Then
                ST3 = "#$" & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0")
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "3" Then
                ST3 = "$" & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0")
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "4" Then
                ST3 = "$" & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0") & ",X"
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "5" Then
                ST3 = "$" & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0") & ",Y"
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "6" Then
                ST3 = "($" & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0") & ",X)"
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "7" Then
                ST3 = "($" & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0") & "),Y"
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "8" Then
                ' Absolute operands are stored low byte first, so the byte at +2 is printed before
                ' the byte at +1; bytes 00 60 give $6000.
                ST3 = "$" & Hex(M_MAP(ROM_ADD + 2)).PadLeft(2, "0") & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0")
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "9" Then
                ST3 = "$" & Hex(M_MAP(ROM_ADD + 2)).PadLeft(2, "0") & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0") & ",X"
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "10" Then
                ST3 = "$" & Hex(M_MAP(ROM_ADD + 2)).PadLeft(2, "0") & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0") & ",Y"
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "11" Then
                ST3 = "($" & Hex(M_MAP(ROM_ADD + 2)).PadLeft(2, "0") & Hex(M_MAP(ROM_ADD + 1)).PadLeft(2, "0") & ")"
            ElseIf opcode(M_MAP(ROM_ADD), 2) = "12" Then
                ' Relative branch: the target is the address after this 2-byte instruction plus
                ' the signed offset.
                If M_MAP(ROM_ADD + 1) < 128 Then
                    ' Forward, e.g. offset $05 at $6010 gives $6017.
                    ST3 = "$" & Hex(開始アドレス + M_MAP(ROM_ADD + 1) + 2).PadLeft(4, "0")
                Else
                    ' Backward: 開始アドレス - (255 - b) + 1 equals address + 2 + b - 256, so offset $FE
                    ' at $6010 gives $6010, a branch to itself.
                    ST3 = "$" & Hex(開始アドレス - (255 - M_MAP(ROM_ADD + 1)) + 1).PadLeft(4, "0")
                End If


            End If

            ' ST4 is blanked before each helper, so every helper starts from an empty comment.
            If opcode(M_MAP(ROM_ADD), 3) = "1" Then
                ST4 = "" : ST4_IO_3BYTE()
            ElseIf opcode(M_MAP(ROM_ADD), 3) = "3" Then
                ST4 = "" : ST4_IO_2BYTE()
            ElseIf opcode(M_MAP(ROM_ADD), 3) = "2" Then
                ST4 = "" : ST4_DS_BIOS()
            Else
                ST4 = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds the row for the instruction just decoded at display address 開始アドレス, then advances both
    ''' addresses by 次アドレス. Every caller here starts them equal, so they stay equal.
    ''' </summary>
    Public Sub アセンブラ表示()
        Dim add(4) As String
        add(0) = Hex(開始アドレス).PadLeft(4, "0") : add(1) = ST1 : add(2) = ST2 : add(3) = ST3 : add(4) = ST4
        list.Items.Add(New ListViewItem(add))
        ' Opcode bytes $40 and $60 (RTI and RTS in 6502 encoding) are coloured blue. The test runs
        ' before ROMアドレス advances, so it reads this row's opcode.
        If M_MAP(ROMアドレス) = &H40 Or M_MAP(ROMアドレス) = &H60 Then
            list.Items(list.Items.Count - 1).ForeColor = System.Drawing.Color.Blue
        End If
        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス
    End Sub

#Region "Windows フォーム デザイナによって生成されたコード "


#End Region 

End Class
