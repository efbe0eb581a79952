' Clears and re-enables the per-list disassembly controls and turns a 64 KB memory image in
' SPC_MAP_ROM into rows of a ListView. The button handler can first reload the image from the
' file; 逆アセ_リスト1_0000_FFFF then sets the shared cursor fields (list, 開始アドレス, ROMアドレス), prepares
' the tab and drives 逆アセ開始. That loop alternates between two steps. 逆アセ内部処理 decodes one
' instruction at ROMアドレス into ST1–ST4 and 次アドレス using the SPC table, and アセンブラ表示 writes those
' strings as a row and advances both addresses. The byte and word formatting helpers all read
' SPC_MAP_ROM, so it must be filled before any decode call.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns list 1's marking, bookmark and address-jump controls to a disabled, empty state and
    ''' empties its ListView. The first marking radio button is left checked, so a later re-enable
    ''' starts from marking 1. タブ設定2_リスト1 is the counterpart that turns the same controls back on.
    ''' </summary>
    Public Sub クリア読込時_アセンブル1()
        RadioButton_リスト1_マーキング1.Enabled = False
        RadioButton_リスト1_マーキング2.Enabled = False
        RadioButton_リスト1_マーキング1.Checked = True
        TextBox_リスト1_マーキング1.Enabled = False
        TextBox_リスト1_マーキング2.Enabled = False
        Button_リスト1_マーキング戻る1.Enabled = False
        Button_リスト1_マーキング戻る2.Enabled = False
        Buttonリスト1_マーキングクリア1.Enabled = False
        Buttonリスト1_マーキングクリア2.Enabled = False
        TextBox_BM1.Text = ""
        TextBox_BM1.Enabled = False
        Button_TCL_BM1.Enabled = False
        Button_BM1.Enabled = False
        ComboBox_BM1.Items.Clear()
        ComboBox_BM1.Enabled = False
        Button_CL_BM1.Enabled = False
        Button_JP_BM1.Enabled = False
        Label_リストからリスト1.Enabled = False
        Label_リスト1_アドレスジャンプ.Enabled = False
        TextBox_リスト1_アドレスジャンプ.Enabled = False
        Button_リスト1_アドレスクリア.Enabled = False
        Button_リスト1_アドレスジャンプ.Enabled = False
        ListView_リスト1_アセンブラ表示.Items.Clear()
        ' The label keeps this placeholder text until a list-to-list jump writes real values.
        Label_リストからリスト1.Text = "リスト-(----) → ----"
        TextBox_リスト1_アドレスジャンプ.Text = ""
    End Sub
    ''' <summary>
    ''' Same reset as クリア読込時_アセンブル1, applied to list 2's controls.
    ''' </summary>
    Public Sub クリア読込時_アセンブル2()
        RadioButton_リスト2_マーキング1.Enabled = False
        RadioButton_リスト2_マーキング2.Enabled = False
        RadioButton_リスト2_マーキング1.Checked = True
        TextBox_リスト2_マーキング1.Enabled = False
        TextBox_リスト2_マーキング2.Enabled = False
        Button_リスト2_マーキング戻る1.Enabled = False
        Button_リスト2_マーキング戻る2.Enabled = False
        Buttonリスト2_マーキングクリア1.Enabled = False
        Buttonリスト2_マーキングクリア2.Enabled = False
        TextBox_BM2.Text = ""
        TextBox_BM2.Enabled = False
        Button_TCL_BM2.Enabled = False
        Button_BM2.Enabled = False
        ComboBox_BM2.Items.Clear()
        ComboBox_BM2.Enabled = False
        Button_CL_BM2.Enabled = False
        Button_JP_BM2.Enabled = False
        Label_リストからリスト2.Enabled = False
        Label_リスト2_アドレスジャンプ.Enabled = False
        TextBox_リスト2_アドレスジャンプ.Enabled = False
        Button_リスト2_アドレスクリア.Enabled = False
        Button_リスト2_アドレスジャンプ.Enabled = False
        ListView_リスト2_アセンブラ表示.Items.Clear()
        Label_リストからリスト2.Text = "リスト-(----) → ----"
        TextBox_リスト2_アドレスジャンプ.Text = ""
    End Sub
    ''' <summary>
    ''' Same reset, applied to list 3's controls.
    ''' </summary>
    Public Sub クリア読込時_アセンブル3()
        RadioButton_リスト3_マーキング1.Enabled = False
        RadioButton_リスト3_マーキング2.Enabled = False
        RadioButton_リスト3_マーキング1.Checked = True
        TextBox_リスト3_マーキング1.Enabled = False
        TextBox_リスト3_マーキング2.Enabled = False
        Button_リスト3_マーキング戻る1.Enabled = False
        Button_リスト3_マーキング戻る2.Enabled = False
        Buttonリスト3_マーキングクリア1.Enabled = False
        Buttonリスト3_マーキングクリア2.Enabled = False
        TextBox_BM3.Text = ""
        TextBox_BM3.Enabled = False
        Button_TCL_BM3.Enabled = False
        Button_BM3.Enabled = False
        ComboBox_BM3.Items.Clear()
        ComboBox_BM3.Enabled = False
        Button_CL_BM3.Enabled = False
        Button_JP_BM3.Enabled = False
        Label_リストからリスト3.Enabled = False
        Label_リスト3_アドレスジャンプ.Enabled = False
        TextBox_リスト3_アドレスジャンプ.Enabled = False
        Button_リスト3_アドレスクリア.Enabled = False
        Button_リスト3_アドレスジャンプ.Enabled = False
        ListView_リスト3_アセンブラ表示.Items.Clear()
        Label_リストからリスト3.Text = "リスト-(----) → ----"
        TextBox_リスト3_アドレスジャンプ.Text = ""
    End Sub
    ''' <summary>
    ''' Same reset, applied to list 4's controls.
    ''' </summary>
    Public Sub クリア読込時_アセンブル4()
        RadioButton_リスト4_マーキング1.Enabled = False
        RadioButton_リスト4_マーキング2.Enabled = False
        RadioButton_リスト4_マーキング1.Checked = True
        TextBox_リスト4_マーキング1.Enabled = False
        TextBox_リスト4_マーキング2.Enabled = False
        Button_リスト4_マーキング戻る1.Enabled = False
        Button_リスト4_マーキング戻る2.Enabled = False
        Buttonリスト4_マーキングクリア1.Enabled = False
        Buttonリスト4_マーキングクリア2.Enabled = False
        TextBox_BM4.Text = ""
        TextBox_BM4.Enabled = False
        Button_TCL_BM4.Enabled = False
        Button_BM4.Enabled = False
        ComboBox_BM4.Items.Clear()
        ComboBox_BM4.Enabled = False
        Button_CL_BM4.Enabled = False
        Button_JP_BM4.Enabled = False
        Label_リストからリスト4.Enabled = False
        Label_リスト4_アドレスジャンプ.Enabled = False
        TextBox_リスト4_アドレスジャンプ.Enabled = False
        Button_リスト4_アドレスクリア.Enabled = False
        Button_リスト4_アドレスジャンプ.Enabled = False
        ListView_リスト4_アセンブラ表示.Items.Clear()
        Label_リストからリスト4.Text = "リスト-(----) → ----"
        TextBox_リスト4_アドレスジャンプ.Text = ""
    End Sub
    ''' <summary>
    ''' Blanks list 1's first marking text box and zeroes its paired M_C11 value; the seven methods
    ''' below do the same for each list and marking slot.
    ''' </summary>
    Public Sub クリア_メモリ11()
        TextBox_リスト1_マーキング1.Text = ""
        M_C11 = 0
    End Sub
    Public Sub クリア_メモリ12()
        TextBox_リスト1_マーキング2.Text = ""
        M_C12 = 0
    End Sub
    Public Sub クリア_メモリ21()
        TextBox_リスト2_マーキング1.Text = ""
        M_C21 = 0
    End Sub
    Public Sub クリア_メモリ22()
        TextBox_リスト2_マーキング2.Text = ""
        M_C22 = 0
    End Sub
    Public Sub クリア_メモリ31()
        TextBox_リスト3_マーキング1.Text = ""
        M_C31 = 0
    End Sub
    Public Sub クリア_メモリ32()
        TextBox_リスト3_マーキング2.Text = ""
        M_C32 = 0
    End Sub
    Public Sub クリア_メモリ41()
        TextBox_リスト4_マーキング1.Text = ""
        M_C41 = 0
    End Sub
    Public Sub クリア_メモリ42()
        TextBox_リスト4_マーキング2.Text = ""
        M_C42 = 0
    End Sub
    Public Sub クリア_ROM検索()
        ListView_ROMアドレス検索.Items.Clear()
    End Sub
    ''' <summary>
    ''' Unlike クリア_ROM検索, this clears the search results only when the clear-on-each-search box is
    ''' ticked, so results otherwise accumulate between searches.
    ''' </summary>
    Public Sub 検索毎クリア()
        If (CheckBox_検索毎にクリア.Checked) Then
            ListView_ROMアドレス検索.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Disables the assembler and ROM-search groups and the DSP register menu and blanks the file
    ''' name before running the two broader clear routines, leaving the form as if nothing were
    ''' loaded.
    ''' </summary>
    Public Sub エラー用クリア()
        GroupBox_アセンブラ.Enabled = False
        GroupBox_ROM検索.Enabled = False
        DSPレジスタToolStripMenuItem.Enabled = False
        TxtBox_NESファイル.Text = ""
        オールクリア()
        読込2用クリア()
    End Sub
    Private Sub Button_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示.Click
        Try
            ' When the setting asks for file reading, the image is reloaded from disk before
            ' disassembly; otherwise the SPC_MAP_ROM already in memory is disassembled as it
            ' stands.
            If (My.Settings.ファイル読込設定 = True) Then
                If (IO.File.Exists(FullFileName)) Then
                    ファイル読込()
                    ' The file must hold at least &H10100 bytes: a leading &H100 bytes that are
                    ' skipped, followed by the 64 KB copied below.
                    If (SPC_ROM.Length < &H10100) Then
                        MsgBox("ファイルサイズが変更されました。" & vbCrLf & _
                               "ファイルから読み込むことができません。" & vbCrLf & _
                               "メモリから読込みます。" & vbCrLf & _
                               "また「読込み設定」も変更します。", MsgBoxStyle.Exclamation, "サイズ変更")
                        ' Turning the setting off and checking the memory radio button on the ファイル
                        ' form makes later clicks read from memory without asking again.
                        My.Settings.ファイル読込設定 = False
                        ファイル.RB_mem_R.Checked = True
                    Else
                        ReDim SPC_MAP_ROM(0)
                        ReDim SPC_MAP_ROM(&HFFFF)
                        ' Copies file bytes &H100..&H100FF into map indices 0..&HFFFF, so for
                        ' example SPC_ROM(&H100) becomes SPC_MAP_ROM(0).
                        For ROM_NO As Integer = 0 To &HFFFF
                            SPC_MAP_ROM(ROM_NO) = SPC_ROM(ROM_NO + &H100)
                        Next
                        ' Shrinks the raw buffer to one element once its contents have been copied
                        ' into the map.
                        ReDim SPC_ROM(0)
                    End If
                Else
                    ' A missing file falls back to memory and changes the setting in the same way
                    ' as a file that is too short.
                    MsgBox(FullFileName & vbCrLf & vbCrLf & _
                           "ファイルがありません。" & vbCrLf & _
                           "メモリから読込みます。" & vbCrLf & _
                           "また「読込み設定」も変更します。", MsgBoxStyle.Exclamation, "ファイル")
                    My.Settings.ファイル読込設定 = False
                    ファイル.RB_mem_R.Checked = True
                End If
            End If
            逆アセ_リスト1_0000_FFFF()
            タブ優先表示()
            ' Saving becomes available only after the disassembly completes; an exception anywhere
            ' above skips this and shows the ERR20 message instead.
            MenuItem_保存.Enabled = True
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    Public Sub タブ優先表示()
        TabControl1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Order matters here. The shared fields list, 開始アドレス, タブ_* and ROMアドレス must be set before
    ''' タブ設定_リスト1 reads them, and that call empties the ListView before 逆アセ開始 fills it. Both
    ''' addresses start at 0, so the displayed address and the ROM index stay equal for the whole
    ''' pass.
    ''' </summary>
    Public Sub 逆アセ_リスト1_0000_FFFF()
        list = ListView_リスト1_アセンブラ表示
        開始アドレス = &H0
        タブ_開始アドレス = "0000" ' フォーム
        タブ_終了アドレス = "FFFF" ' フォーム
        ROMアドレス = &H0          ' SPC_ROM
        TabControl1.SelectedIndex = 0
        タブ設定_リスト1()
        ' 配列用==================
        レングス_リスト別(0) = &H10000
        逆アセ開始(&HFFFF, ROMアドレス + &H10000 - 1)
        タブ設定2_リスト1()
    End Sub
    ''' <summary>
    ''' Records list 1's start address and ROM offset for the marking features and captures the
    ''' current case setting. It also allocates fresh marking arrays, which discards any earlier
    ''' marks.
    ''' </summary>
    Public Sub タブ設定_リスト1()
        TabPage_リスト1.Text = " MAP:" & タブ_開始アドレス & "-" & タブ_終了アドレス & " "
        開始アドレス_リスト別(0) = Convert.ToInt32(タブ_開始アドレス, 16) ' マーキング
        ROMアドレス_リスト別(0) = ROMアドレス                        ' マーキング
        大文字小文字(0)                                       ' アセンブラ
        ' マーキング用1====================================
        ReDim M_ADD11(99, 1) ' 0は使用せず　1番目から使用する
        ReDim M_ADD12(99, 1)
        クリア読込時_アセンブル1()
    End Sub
    ''' <summary>
    ''' Re-enables every control that クリア読込時_アセンブル1 disabled; it does not touch the radio selection
    ''' or the texts that routine set.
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
    ''' <summary>
    ''' Returns the byte at ADD1+LEN as two upper-case hex digits, e.g. &amp;HA gives "0A". LEN
    ''' picks an operand byte relative to the opcode.
    ''' </summary>
    Public Function BYTE1_H(ByVal ADD1 As Integer, ByVal LEN As Integer)
        Dim ST As String
        ST = Hex(SPC_MAP_ROM(ADD1 + LEN)).PadLeft(2, "0")
        Return ST
    End Function
    ''' <summary>
    ''' BYTE2_H and BYTE3_H give the raw byte dump for 2- and 3-byte instructions in memory order,
    ''' separated by spaces, e.g. "12 34 56".
    ''' </summary>
    Public Function BYTE2_H(ByVal ADD1 As Integer)
        Dim ST As String
        ST = Hex(SPC_MAP_ROM(ADD1)).PadLeft(2, "0") & " " & _
             Hex(SPC_MAP_ROM(ADD1 + 1)).PadLeft(2, "0")
        Return ST
    End Function
    Public Function BYTE3_H(ByVal ADD1 As Integer)
        Dim ST As String
        ST = Hex(SPC_MAP_ROM(ADD1)).PadLeft(2, "0") & " " & _
             Hex(SPC_MAP_ROM(ADD1 + 1)).PadLeft(2, "0") & " " & _
             Hex(SPC_MAP_ROM(ADD1 + 2)).PadLeft(2, "0")
        Return ST
    End Function
    ''' <summary>
    ''' Reads a little-endian 16-bit value from ADD1+LEN and ADD1+LEN+1 and prints it high byte
    ''' first, so bytes 34 12 give "1234".
    ''' </summary>
    Public Function WORD_H(ByVal ADD1 As Integer, ByVal LEN As Integer)
        Dim ST As String
        ST = Hex(SPC_MAP_ROM(ADD1 + 1 + LEN)).PadLeft(2, "0") & _
             Hex(SPC_MAP_ROM(ADD1 + LEN)).PadLeft(2, "0")
        Return ST
    End Function
    ''' <summary>
    ''' Splits the little-endian operand word into a 3-bit field from the top bits and a 13-bit
    ''' field from the rest. Example: bytes 34 A2 form &amp;HA234, binary 101 0001000110100, so this
    ''' returns "5" and ZPEAG_ADD returns "0234".
    ''' </summary>
    Public Function ZPEAG_BIT(ByVal ADD1 As Integer, ByVal LEN As Integer)
        Dim ADD As Integer
        Dim ST As String
        ADD = Convert.ToInt32(WORD_H(ADD1, LEN), 16)
        ST = Convert.ToString(ADD, 2).PadLeft(16, "0")
        ADD = Convert.ToInt32(ST.Substring(0, 3), 2)
        Return Hex(ADD).PadLeft(1, "0")
    End Function
    ''' <summary>
    ''' Same split as ZPEAG_BIT, but keeps the low 13 bits padded to four hex digits.
    ''' </summary>
    Public Function ZPEAG_ADD(ByVal ADD1 As Integer, ByVal LEN As Integer)
        Dim ADD As Integer
        Dim ST As String
        ADD = Convert.ToInt32(WORD_H(ADD1, LEN), 16)
        ST = Convert.ToString(ADD, 2).PadLeft(16, "0")
        ADD = Convert.ToInt32(ST.Substring(3, 13), 2)
        Return Hex(ADD).PadLeft(4, "0")
    End Function
    ''' <summary>
    ''' Same value as ZPEAG_ADD, returned as an integer for arithmetic rather than as a hex string.
    ''' </summary>
    Public Function ZPEAG_ADD_10(ByVal ADD1 As Integer, ByVal LEN As Integer)
        Dim ADD As Integer
        Dim ST As String
        ADD = Convert.ToInt32(WORD_H(ADD1, LEN), 16)
        ST = Convert.ToString(ADD, 2).PadLeft(16, "0")
        ADD = Convert.ToInt32(ST.Substring(3, 13), 2)
        Return ADD
    End Function
    ''' <summary>
    ''' Stores the case choice per list in 大小文字. 逆アセ内部処理 itself reads the lower-case menu item
    ''' directly at decode time.
    ''' </summary>
    Public Sub 大文字小文字(ByVal リストNo As Integer)
        If (ToolStripMenuItem_大文字.Checked) Then
            大小文字(リストNo) = True
        Else
            大小文字(リストNo) = False
        End If
    End Sub
    ''' <summary>
    ''' Do...Loop Until runs the body at least once. Each pass decodes and lists one instruction,
    ''' advances the progress bar by its length, and the loop ends once ROMアドレス passes 逆アセ終了.
    ''' BeginUpdate and EndUpdate suspend ListView repainting, so tens of thousands of rows are
    ''' added without redrawing after each one.
    ''' </summary>
    Public Sub 逆アセ開始(ByVal プログレス As Integer, ByVal 逆アセ終了 As Integer)
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = プログレス ' リスト別ROM開始アドレスよりプログレスの数値を決定する
        list.BeginUpdate()
        Do
            逆アセ内部処理(ROMアドレス, 逆アセ終了)
            アセンブラ表示()
            ' Step is the length just decoded, so the bar's value tracks bytes consumed; e.g.
            ' three 3-byte instructions move it to 9.
            ProgressBar1.Step = 次アドレス
            ProgressBar1.PerformStep()
        Loop Until (ROMアドレス > 逆アセ終了)
        list.EndUpdate()
        ProgressBar1.Value = 0
    End Sub
    ''' <summary>
    ''' SPC is indexed by opcode. The code reads column 0 as the mnemonic, columns 1 and 2 as text
    ''' placed before and between operand values, 3 as the operand format, 4 as the instruction
    ''' length and 5 as the I/O note kind. Results go to the shared ST1–ST4 and 次アドレス for アセンブラ表示.
    ''' </summary>
    Public Sub 逆アセ内部処理(ByVal ROM_ADD As Integer, ByVal END_ROM_ADD As Integer)
        ' An instruction whose length would run past the end address is shown as a single DB byte
        ' instead. For example, a 3-byte opcode at &HFFFE would end at &H10001, beyond &HFFFF+1,
        ' so only one byte is consumed and the next pass handles &HFFFF.
        If (ROM_ADD + SPC(SPC_MAP_ROM(ROM_ADD), 4) > END_ROM_ADD + 1) Then
            ST1 = Hex(SPC_MAP_ROM(ROM_ADD)).PadLeft(2, "0")
            次アドレス = &H1
            ST2 = "DB"
            ST3 = ""
            ST4 = ""
        Else
            If (SPC(SPC_MAP_ROM(ROM_ADD), 4) = "1") Then                              ' キャラ01
                ST1 = BYTE1_H(ROM_ADD, 0)
                次アドレス = &H1
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 4) = "2") Then                              ' キャラ02
                ST1 = BYTE2_H(ROM_ADD)
                次アドレス = &H2
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 4) = "3") Then                              ' キャラ03
                ST1 = BYTE3_H(ROM_ADD)
                次アドレス = &H3
            End If
            ' Only the mnemonic is lower-cased; operand text keeps the table's case and the
            ' upper-case digits from Hex.
            If (ToolStripMenuItem_小文字.Checked) Then                                               ' ミニアセンブラ
                ST2 = SPC(SPC_MAP_ROM(ROM_ADD), 0).ToLower
            Else
                ST2 = SPC(SPC_MAP_ROM(ROM_ADD), 0)
            End If
            If (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "0") Then                             ' オペレンド00 
                ST3 = ""
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "1") Then                             ' オペレンド01
                ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1)
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "2") Then                             ' オペレンド02
                ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & BYTE1_H(ROM_ADD, 1)
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "3") Then                             ' オペレンド03
                ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & BYTE1_H(ROM_ADD, 1) & SPC(SPC_MAP_ROM(ROM_ADD), 2)
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "4") Then                             ' オペレンド04
                ' Format 4 prints the second operand byte before the first, so bytes 10 20 after
                ' the opcode appear as 20 and then 10 around the table's separator text.
                ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & BYTE1_H(ROM_ADD, 2) & SPC(SPC_MAP_ROM(ROM_ADD), 2) & BYTE1_H(ROM_ADD, 1)
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "5") Then                             ' オペレンド05
                ' Formats 5 and 6 print the 16-bit operand high byte first through WORD_H, and
                ' format 6 appends the table's trailing text.
                ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & WORD_H(ROM_ADD, 1)
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "6") Then                             ' オペレンド06
                ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & WORD_H(ROM_ADD, 1) & SPC(SPC_MAP_ROM(ROM_ADD), 2)
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "7") Then                             ' オペレンド07
                Dim BNB_ADD As Integer
                ' Format 7 computes a target from the signed byte after the opcode, counted from
                ' the address after this 2-byte instruction. At &H1000, byte &H10 gives &H1012,
                ' and byte &HFE gives &H1000 - 1 + 1 = &H1000. Targets outside 0..&HFFFF show as
                ' "????".
                If (SPC_MAP_ROM(ROM_ADD + 1) < &H80) Then                            ' ADDが0000から007Fの時
                    BNB_ADD = 開始アドレス + SPC_MAP_ROM(ROM_ADD + 1) + &H2
                    If (BNB_ADD >= &H10000) Then                                     ' アドレス範囲外の時
                        ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & "????"
                    Else                                                         ' アドレス範囲内のとき
                        ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & Hex(BNB_ADD).PadLeft(4, "0")
                    End If
                Else                                                                 ' ADDが0080からFFFFの時
                    BNB_ADD = 開始アドレス - (&HFF - SPC_MAP_ROM(ROM_ADD + 1)) + &H1
                    If (BNB_ADD < &H0) Then
                        ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & "????"
                    Else
                        ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & Hex(BNB_ADD).PadLeft(4, "0")
                    End If
                End If
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "8") Then                             ' オペレンド08
                Dim BB_ADD As Integer
                ' Format 8 uses the same rule with the signed byte in third place, counted from
                ' the end of a 3-byte instruction, and prints the first operand byte first. At
                ' &H2000, &H05 gives &H2008, and &HFD gives &H2000 - 2 + 2 = &H2000.
                If (SPC_MAP_ROM(ROM_ADD + 2) < &H80) Then                            ' ADDが0000から007Fの時
                    BB_ADD = 開始アドレス + SPC_MAP_ROM(ROM_ADD + 2) + &H3
                    If (BB_ADD >= &H10000) Then                                      ' アドレス範囲外の時
                        ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & BYTE1_H(ROM_ADD, 1) & SPC(SPC_MAP_ROM(ROM_ADD), 2) & "????"
                    Else                                                         ' アドレス範囲内のとき
                        ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & BYTE1_H(ROM_ADD, 1) & SPC(SPC_MAP_ROM(ROM_ADD), 2) & Hex(BB_ADD).PadLeft(4, "0")
                    End If
                Else                                                                 ' ADDが0080からFFFFの時
                    BB_ADD = 開始アドレス - (&HFF - SPC_MAP_ROM(ROM_ADD + 2)) + &H2
                    If (BB_ADD < &H0) Then
                        ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & BYTE1_H(ROM_ADD, 1) & SPC(SPC_MAP_ROM(ROM_ADD), 2) & "????"
                    Else
                        ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & BYTE1_H(ROM_ADD, 1) & SPC(SPC_MAP_ROM(ROM_ADD), 2) & Hex(BB_ADD).PadLeft(4, "0")
                    End If
                End If
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "9") Then                             ' オペレンド09
                ' Formats 9 and 10 print the 13-bit and 3-bit fields from ZPEAG_ADD and ZPEAG_BIT;
                ' format 10 adds ",C".
                ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & ZPEAG_ADD(ROM_ADD, 1) & SPC(SPC_MAP_ROM(ROM_ADD), 2) & ZPEAG_BIT(ROM_ADD, 1)
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "10") Then                            ' オペレンド10
                ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & ZPEAG_ADD(ROM_ADD, 1) & SPC(SPC_MAP_ROM(ROM_ADD), 2) & ZPEAG_BIT(ROM_ADD, 1) & ",C"
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 3) = "11") Then                            ' オペレンド11
                Dim ADD As Integer
                ' The result is always between &HFF00 and &HFFFF, so Hex yields four digits
                ' without padding; e.g. byte &H20 gives "FF20".
                ADD = &HFF00 + SPC_MAP_ROM(ROM_ADD + 1)      ' FF00+ADD
                ST3 = SPC(SPC_MAP_ROM(ROM_ADD), 1) & Hex(ADD)
            End If       ' アドレッシングモード
            ' ST4 is reset before the I/O routines run, so an unmatched register leaves the note
            ' column empty.
            ST4 = ""
            If (SPC(SPC_MAP_ROM(ROM_ADD), 5) = "1") Then                  ' IO1
                ST4_IO1()
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 5) = "2") Then                  ' IO2
                ST4_IO2()
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 5) = "3") Then                  ' IO3
                ST4_IO3()
            ElseIf (SPC(SPC_MAP_ROM(ROM_ADD), 5) = "4") Then                  ' IO4
                ST4_IO4()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Must run after 逆アセ内部処理, because it reads ST1–ST4 and 次アドレス. It tests the opcode at ROMアドレス
    ''' before advancing, so the colour applies to the row just added.
    ''' </summary>
    Public Sub アセンブラ表示()
        Dim LV As String()
        LV = New String() {Hex(開始アドレス).PadLeft(4, "0"), ST1, ST2, ST3, ST4}
        list.Items.Add(New ListViewItem(LV))
        ' Rows whose opcode byte is &H6F or &H7F are drawn in blue.
        If (SPC_MAP_ROM(ROMアドレス) = &H6F) OrElse (SPC_MAP_ROM(ROMアドレス) = &H7F) Then
            list.Items(list.Items.Count - 1).ForeColor = Color.Blue
        End If
        ROMアドレス = ROMアドレス + 次アドレス ' ファイル読込内では使用していない
        開始アドレス = 開始アドレス + 次アドレス
    End Sub
    ''' <summary>
    ''' Maps the selected operand byte to a fixed label for &amp;HF0–&amp;HF7 and &amp;HFA–&amp;HFF.
    ''' </summary>
    Public Sub ST4_IO1()
        ' This reads the global ROMアドレス, which still points at the current opcode because it is
        ' called before アセンブラ表示. Bytes F8 and F9 match no entry, so ST4 stays at the "" set before
        ' the call. Format 4 rows (dp,#imm) hold the destination in the second operand byte.
        Dim IO As Integer = ROMアドレス + 1
        If (SPC(SPC_MAP_ROM(ROMアドレス), 3) = "4") Then IO = ROMアドレス + 2
        If (SPC_MAP_ROM(IO) = &HF0) Then
            ST4 = "(test)"
        ElseIf (SPC_MAP_ROM(IO) = &HF1) Then
            ST4 = "Control"
        ElseIf (SPC_MAP_ROM(IO) = &HF2) Then
            ST4 = "DSP Reg Add"
        ElseIf (SPC_MAP_ROM(IO) = &HF3) Then
            ST4 = "DSP Reg Data"
        ElseIf (SPC_MAP_ROM(IO) = &HF4) Then
            ST4 = "Port-0"
        ElseIf (SPC_MAP_ROM(IO) = &HF5) Then
            ST4 = "Port-1"
        ElseIf (SPC_MAP_ROM(IO) = &HF6) Then
            ST4 = "Port-2"
        ElseIf (SPC_MAP_ROM(IO) = &HF7) Then
            ST4 = "Port-3"
        ElseIf (SPC_MAP_ROM(IO) = &HFA) Then
            ST4 = "Timer-0"
        ElseIf (SPC_MAP_ROM(IO) = &HFB) Then
            ST4 = "Timer-1"
        ElseIf (SPC_MAP_ROM(IO) = &HFC) Then
            ST4 = "Timer-2"
        ElseIf (SPC_MAP_ROM(IO) = &HFD) Then
            ST4 = "Counter-0"
        ElseIf (SPC_MAP_ROM(IO) = &HFE) Then
            ST4 = "Counter-1"
        ElseIf (SPC_MAP_ROM(IO) = &HFF) Then
            ST4 = "Counter-2"
        End If
    End Sub
End Class
