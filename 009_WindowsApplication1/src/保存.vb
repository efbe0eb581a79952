''' <summary>
''' Exports the disassembly held in Form1's four ListViews, plus Form1's ROM bytes, in one of four
''' formats. The formats are a tab-separated text listing, assembler-input text with generated
''' labels, a raw or NSF-headed binary of each list's ROM range, and a ROM image whose absolute
''' operand high bytes are lowered by 0x20, with two text reports. The radio and checkbox handlers
''' enable only the inputs the chosen format reads. Load disables lists that have no rows. The
''' export button validates the inputs, asks for a file name, then runs the branch for the selected
''' format.
''' </summary>
Public Class 保存
    ''' <summary>
    ''' When the form opens, each list checkbox whose Form1 ListView has no rows is unticked and
    ''' disabled. An empty list therefore cannot be chosen for text output, and the export's "choose
    ''' a list" check treats it as unselected.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Form1.ListView_リスト1_アセンブラ表示.Items.Count = 0 Then
            Me.CkBox_出力_リスト1.Checked = False
            Me.CkBox_出力_リスト1.Enabled = False
        End If
        If Form1.ListView_リスト2_アセンブラ表示.Items.Count = 0 Then
            Me.CkBox_出力_リスト2.Checked = False
            Me.CkBox_出力_リスト2.Enabled = False
        End If
        If Form1.ListView_リスト3_アセンブラ表示.Items.Count = 0 Then
            Me.CkBox_出力_リスト3.Checked = False
            Me.CkBox_出力_リスト3.Enabled = False
        End If
        If Form1.ListView_リスト4_アセンブラ表示.Items.Count = 0 Then
            Me.CkBox_出力_リスト4.Checked = False
            Me.CkBox_出力_リスト4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the export. It validates the inputs for the selected format, totals the row count that
    ''' scales the progress bar, shows the save dialog, and then runs one branch per format. Every
    ''' branch reads lists 1 to 4 in order and uses sub-items 0 to 4 as address, byte text,
    ''' mnemonic, operand and comment. Any exception stops the whole export with one message box.
    ''' This includes a hex parse failure on user text and a Substring on a too-short sub-item.
    ''' </summary>
    Private Sub Btn_出力_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_出力.Click

        Dim 出力SP As Integer
        Dim 出力確認(3) As CheckBox
        Dim 出力LV(3) As ListView

        Try

            ' In text mode at least one list must be ticked, or the file would be empty.
            If RB_txt形式.Checked = True Then
                If Me.CkBox_出力_リスト1.Checked = False And Me.CkBox_出力_リスト2.Checked = False And Me.CkBox_出力_リスト3.Checked = False And Me.CkBox_出力_リスト4.Checked = False Then
                    MsgBox("出力リストを選択してください。", MsgBoxStyle.Exclamation, "リスト選択")
                    Exit Sub
                End If
            End If

            ' Assembler mode builds label prefixes from all four boxes, so each must be non-empty.
            ' Checking stops at the first empty box.
            If RB_アセンブル形式.Checked = True Then
                If TxtBox_ラベル名.Text = "" Then
                    MsgBox("ラベル名を入力してください。", MsgBoxStyle.Exclamation, "ラベル")
                    Exit Sub
                End If
                If TxtBox_NMI_LABEL.Text = "" Then
                    MsgBox("NMIラベル名を入力してください。", MsgBoxStyle.Exclamation, "NMIラベル")
                    Exit Sub
                End If
                If TxtBox_RST_LABEL.Text = "" Then
                    MsgBox("RESETラベル名を入力してください。", MsgBoxStyle.Exclamation, "RSTラベル")
                    Exit Sub
                End If
                If TxtBox_IRQ_LABEL.Text = "" Then
                    MsgBox("IRQ/BRKラベル名を入力してください。", MsgBoxStyle.Exclamation, "IRQラベル")
                    Exit Sub
                End If
            End If

            ' These checks depend only on whether the header box is ticked, not on the format.
            ' They reject only empty text; out-of-range hex is caught later by the Catch block.
            If CB_ヘッダあり.Checked = True Then
                If TextBox_曲数.Text = "" Then
                    MsgBox("曲数を入力してください。", MsgBoxStyle.Exclamation, "曲数")
                    Exit Sub
                End If
                If TextBox_LOAD.Text = "" Then
                    MsgBox("LOADを入力してください。", MsgBoxStyle.Exclamation, "LOAD")
                    Exit Sub
                End If
                If TextBox_INIT.Text = "" Then
                    MsgBox("INITを入力してください。", MsgBoxStyle.Exclamation, "INIT")
                    Exit Sub
                End If
                If TextBox_PLAY.Text = "" Then
                    MsgBox("PLAYを入力してください。", MsgBoxStyle.Exclamation, "PLAY")
                    Exit Sub
                End If
            End If



            '出力対象リスト(LV)・出力対象設定(CB)の値格納
            出力LV(0) = Form1.ListView_リスト1_アセンブラ表示
            出力LV(1) = Form1.ListView_リスト2_アセンブラ表示
            出力LV(2) = Form1.ListView_リスト3_アセンブラ表示
            出力LV(3) = Form1.ListView_リスト4_アセンブラ表示

            出力確認(0) = CkBox_出力_リスト1
            出力確認(1) = CkBox_出力_リスト2
            出力確認(2) = CkBox_出力_リスト3
            出力確認(3) = CkBox_出力_リスト4


            'TXT形式で出力する行数の総数を計算
            Dim TXT_出力SP(4) As Integer

            Dim LOOP_ As Integer

            ' Slot 0 accumulates the total row count, and slots 1 to 4 hold the row counts of
            ' lists 1 to 4. Index i of 出力LV and of 出力確認 both refer to list i+1.
            TXT_出力SP(0) = 0
            TXT_出力SP(1) = 出力LV(0).Items.Count
            TXT_出力SP(2) = 出力LV(1).Items.Count
            TXT_出力SP(3) = 出力LV(2).Items.Count
            TXT_出力SP(4) = 出力LV(3).Items.Count


            ' In text mode only ticked lists count. For example, counts 10, 0, 5 and 3 with lists
            ' 1 and 3 ticked give 15. Every other mode walks all four lists, so all counts are
            ' summed (18).
            If RB_txt形式.Checked = True Then
                For LOOP_ = 0 To 3

                    If 出力確認(LOOP_).Checked = True Then
                        '出力チェックをした場合、各リストのItems数を加算する。
                        TXT_出力SP(0) = TXT_出力SP(0) + TXT_出力SP(LOOP_ + 1)
                    End If

                Next LOOP_

            Else

                For LOOP_ = 0 To 3
                    TXT_出力SP(0) = TXT_出力SP(0) + TXT_出力SP(LOOP_ + 1)
                Next LOOP_
            End If

            '－－－－－－－－－－－－－－－－－－－－－－－－－－－－

            Dim 出力文字1, 出力文字2, 出力文字3, 出力文字4, 出力文字5 As String

            出力文字1 = ""
            出力文字2 = ""
            出力文字3 = ""
            出力文字4 = ""
            出力文字5 = ""

            Dim 出力行 As Integer

            出力行 = 1


            SaveFileDialog1.Title = "保存するファイル名を入力して下さい。" 'タイトル設定
            SaveFileDialog1.AddExtension = True
            '拡張子の自動設定をONに
            If RB_メモリマプA000.Checked = True Then
                ' The default name is the loaded NES file name without its extension, plus a
                ' prefix or suffix for the mode. For example, "game.nes" in text mode becomes
                ' "[dis6502] game".
                SaveFileDialog1.FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text) + "(メモリマップ変更)"
            ElseIf RB_txt形式.Checked = True Then
                SaveFileDialog1.FileName = "[dis6502] " + System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text)
            ElseIf RB_BIN形式.Checked = True Then
                SaveFileDialog1.FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text)
            Else
                SaveFileDialog1.FileName = "[アセンブル] " + System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text)
            End If 'デフォルトファイル名設定

            ' The filter sets the extension that AddExtension appends when the user types none. In
            ' binary mode the extension switches between .bin and .nsf on the header box.
            If RB_メモリマプA000.Checked = True Then
                SaveFileDialog1.Filter = "ファイル(*.bin)|*.bin" '拡張子(ファイル名で使用できるもの)設定
            ElseIf RB_txt形式.Checked = True Then
                SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt" '拡張子(ファイル名で使用できるもの)設定
            ElseIf RB_BIN形式.Checked = True Then
                If CB_ヘッダあり.Checked = False Then
                    SaveFileDialog1.Filter = "ファイル(*.bin)|*.bin" '拡張子(ファイル名で使用できるもの)設定
                Else
                    SaveFileDialog1.Filter = "ファイル(*.nsf)|*.nsf" '拡張子(ファイル名で使用できるもの)設定
                End If
            Else
                SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt" '拡張子(ファイル名で使用できるもの)設定
            End If


            ' If the dialog is cancelled, nothing is written and the progress bar is left
            ' unchanged.
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

                ' Text listing branch: one output line per row of each ticked list.
                If RB_txt形式.Checked = True Then
                    'テキスト形式
                    '進捗状況バー初期化
                    ProgressBar1.Value = 0
                    ProgressBar1.Minimum = 0
                    ' Each written row advances the bar by one step, so Maximum equals the
                    ' ticked-row total from above.
                    ProgressBar1.Maximum = TXT_出力SP(0)
                    Lbl_プログレス.Text = "0%"
                    ' The export runs on the UI thread. DoEvents lets the reset bar and label
                    ' repaint before the loop starts.
                    Application.DoEvents()


                    ' Overwrites any existing file (append is False). Code page 932 (Shift_JIS)
                    ' keeps Japanese comment text intact.
                    Dim WriteFile As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))
                    For LOOP_ = 0 To 3 'ロード1 ~ ロード4まで Loop

                        If 出力確認(LOOP_).Checked = True Then 'リスト選択の内、「選択した」場合のみ実行

                            For Each 出力LOOP As ListViewItem In 出力LV(LOOP_).Items
                                '1行分の出力データを書き込み
                                '出力行の 1:アドレス 2:バイト数 3:ニモニック 4:オペランド 5:Otherの文字V
                                'セミコロンを考慮して出力
                                出力文字1 = 出力LOOP.SubItems(0).Text.PadLeft(4, "0") + " :" + ControlChars.Tab
                                ' The address is left-padded to four digits, so "800" becomes
                                ' "0800 :". Byte text of eight characters or more ("AD 34 C5")
                                ' gets one tab and shorter text ("A9 00") gets two, which keeps
                                ' the mnemonic column aligned.
                                If 出力LOOP.SubItems(1).Text.Length >= 8 Then
                                    出力文字2 = 出力LOOP.SubItems(1).Text + ControlChars.Tab
                                Else
                                    出力文字2 = 出力LOOP.SubItems(1).Text + ControlChars.Tab + ControlChars.Tab
                                End If
                                出力文字3 = 出力LOOP.SubItems(2).Text + ControlChars.Tab
                                出力文字4 = 出力LOOP.SubItems(3).Text + ControlChars.Tab
                                出力文字5 = "; " + 出力LOOP.SubItems(4).Text

                                ' Example: address "C000", bytes "A9 00", mnemonic "LDA", operand
                                ' "#$00" and comment "x" give "C000 :", tab, "A9 00", two tabs,
                                ' "LDA", tab, "#$00", tab, "; x".
                                WriteFile.WriteLine(出力文字1 + 出力文字2 + 出力文字3 + 出力文字4 + 出力文字5)

                                ProgressBar1.Step = 1
                                ProgressBar1.PerformStep()
                                ' The percentage truncates. With 8 rows in total, after the third
                                ' row Int(37.5) shows 37%.
                                Lbl_プログレス.Text = Int((100 * (出力行 / TXT_出力SP(0)))) & "%"

                                出力行 = 出力行 + 1
                            Next

                        End If

                    Next
                    ' StreamWriter buffers its output, so Close must run to flush the last lines
                    ' to disk.
                    WriteFile.Close()
                ElseIf RB_アセンブル形式.Checked = True Then
                    'アセンブル入力形式

                    '進捗状況バー初期化
                    ProgressBar1.Value = 0
                    ProgressBar1.Minimum = 0
                    ' Assembler mode walks every row twice, first to collect jump targets and then
                    ' to write. The bar therefore gets two steps per row, and 出力行 keeps counting
                    ' across both passes.
                    ProgressBar1.Maximum = TXT_出力SP(0) * 2
                    Lbl_プログレス.Text = "0%"
                    Application.DoEvents()

                    '2周目のLOOPでは、JMP、JSR、BRANCH(4つ)の場合、ジャンプ先に$が来る場合、2つの条件に合うラベルを抽出し
                    'TEXTファイルに書き込む。（例: ＊＊＊_$1234:）なお、重複はいけない。

                    Dim 書込対象 As Integer
                    ' After the collection pass, 書込数 is the target array length, which is one more
                    ' than the number of targets.
                    Dim 書込数 As Integer

                    ' Set per row when its target is already in the array, so duplicates are
                    ' stored once.
                    Dim 書込済確認 As Boolean

                    ' Number of distinct targets stored so far. It is also the index of the empty
                    ' slot at the end of 書込番地.
                    Dim 最大書込行 As Integer

                    Dim tmp_出力文字3 As String
                    Dim tmp_出力文字4 As String

                    ' Distinct four-digit jump targets. Each append grows the array by one, so one
                    ' empty slot always follows the last target until it is trimmed below.
                    Dim 書込番地(0) As String

                    最大書込行 = 0
                    ' The collection pass walks all four lists whatever their checkboxes say. This
                    ' mode clears them all anyway.
                    For LOOP_ = 0 To 3 'ロード1 ~ ロード4まで Loop

                        For Each 出力LOOP As ListViewItem In 出力LV(LOOP_).Items
                            tmp_出力文字3 = 出力LOOP.SubItems(2).Text
                            tmp_出力文字4 = 出力LOOP.SubItems(3).Text


                            書込済確認 = False

                            ' Only all-uppercase or all-lowercase spellings of the ten jump and
                            ' branch mnemonics match; mixed case is not collected.
                            If tmp_出力文字3 = "BPL" Or tmp_出力文字3 = "bpl" Or _
                                tmp_出力文字3 = "BMI" Or tmp_出力文字3 = "bmi" Or _
                                tmp_出力文字3 = "JMP" Or tmp_出力文字3 = "jmp" Or _
                                tmp_出力文字3 = "JSR" Or tmp_出力文字3 = "jsr" Or _
                                tmp_出力文字3 = "BVC" Or tmp_出力文字3 = "bvc" Or _
                                tmp_出力文字3 = "BVS" Or tmp_出力文字3 = "bvs" Or _
                                tmp_出力文字3 = "BCC" Or tmp_出力文字3 = "bcc" Or _
                                tmp_出力文字3 = "BCS" Or tmp_出力文字3 = "bcs" Or _
                                tmp_出力文字3 = "BNE" Or tmp_出力文字3 = "bne" Or _
                                tmp_出力文字3 = "BEQ" Or tmp_出力文字3 = "beq" Then

                                ' Only operands beginning with "$" are collected, so indirect
                                ' "(...)" JMP operands are skipped. An empty operand makes
                                ' Substring throw, which ends the export through the Catch block.
                                If tmp_出力文字4.Substring(0, 1) = "$" Then
                                    ' A linear duplicate scan that also passes over the empty
                                    ' trailing slot. The key is the four characters after "$", so
                                    ' "$C0A2" gives "C0A2".
                                    For 書込対象 = 0 To 最大書込行
                                        '既に書き込んだ$を確認、書き込み済みなら一致変数TRUEで抜ける
                                        If 書込番地(書込対象) = tmp_出力文字4.Substring(1, 4) Then
                                            書込済確認 = True
                                            Exit For
                                        End If
                                    Next
                                    ' A new target goes into the empty slot, and the array then
                                    ' grows by one to provide the next empty slot.
                                    If 書込済確認 = False Then '一致確認の変数がFALSE(なし)の時
                                        書込番地(最大書込行) = tmp_出力文字4.Substring(1, 4)
                                        最大書込行 = 最大書込行 + 1
                                        ReDim Preserve 書込番地(最大書込行)
                                    End If
                                End If
                            End If

                            ProgressBar1.Step = 1
                            ProgressBar1.PerformStep()
                            ' The percentage is halved because Maximum is twice the total. With
                            ' 200 rows, row 100 shows 25%; the first pass ends near 50% and the
                            ' second near 100%.
                            Lbl_プログレス.Text = Int((100 * (出力行 / TXT_出力SP(0))) / 2) & "%"
                            出力行 = 出力行 + 1
                        Next

                    Next

                    書込数 = 書込番地.Length
                    ' The length is the target count plus one for the empty slot. Resizing to
                    ' 書込数-2 drops that slot: 3 targets give length 4, and ReDim(2) keeps indexes 0
                    ' to 2. With no targets the length is 1, ReDim(-1) leaves an empty array, and
                    ' the loops below run zero times.
                    ReDim Preserve 書込番地(書込数 - 2)
                    ' Sorting does not change which targets match, because every lookup below is a
                    ' linear scan.
                    Array.Sort(書込番地)

                    '3周目でTXTへLABEL書込ついでに出力。TXTへの書き込みは2周目でも可能だが、配列サイズ取得のために2周必要。
                    '↑ちなみに、ラベルにつけるかかないか等の条件追加に最も手間取りました。

                    Dim ラベル名 As String 'ラベル名（ユーザー入力）
                    Dim NMIラベル名 As String '先と同じ
                    Dim RESETラベル名 As String '先と同じ
                    Dim BRKラベル名 As String '先と同じ


                    ラベル名 = TxtBox_ラベル名.Text + "_"
                    ' Every prefix ends in an underscore. A main name "SUB" with NMI name "NMI"
                    ' produces vector labels such as "SUB_NMI_C000:".
                    NMIラベル名 = TxtBox_NMI_LABEL.Text + "_"
                    RESETラベル名 = TxtBox_RST_LABEL.Text + "_"
                    BRKラベル名 = TxtBox_IRQ_LABEL.Text + "_"


                    '3周目
                    Dim WriteFile As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))

                    Dim 出力文字A As String
                    Dim 出力文字B As String
                    Dim 出力文字C As String
                    Dim 出力文字D As String
                    Dim 出力文字E As String
                    Dim Check As Boolean


                    For LOOP_ = 0 To 3 'ロード1 ~ ロード4まで Loop

                        For Each 出力LOOP As ListViewItem In 出力LV(LOOP_).Items

                            'DBとDWの特殊変換
                            'DBは$をつけて2桁に、DWは$をつけないで元のまま出力。

                            出力文字A = 出力LOOP.SubItems(0).Text 'アドレス
                            出力文字B = 出力LOOP.SubItems(1).Text 'バイト数
                            出力文字C = 出力LOOP.SubItems(2).Text
                            出力文字D = 出力LOOP.SubItems(3).Text
                            出力文字E = 出力LOOP.SubItems(4).Text 'コメント
                            ' Check records that this row's operand was replaced by a label. After
                            ' Exit For, 書込対象 still holds the matching index, which the $7FFF test
                            ' below reads.
                            Check = False


                            '読込中のアドレスが、$を順番に読込んだ配列と照合し、一致ならTXTに書き込む
                            For 書込対象 = 0 To 書込数 - 2
                                If 書込番地(書込対象) = 出力文字A Then
                                    WriteFile.WriteLine(ラベル名 + 出力文字A + ":")
                                    Exit For
                                End If
                            Next


                            ' The vector addresses from Form1 are compared as text. One address
                            ' can receive several label lines when it matches more than one vector
                            ' or is also a jump target.
                            If Form1.NMI_HEX = 出力文字A Then WriteFile.WriteLine(ラベル名 + NMIラベル名 + 出力文字A + ":")
                            If Form1.RST_HEX = 出力文字A Then WriteFile.WriteLine(ラベル名 + RESETラベル名 + 出力文字A + ":")
                            If Form1.IRQ_HEX = 出力文字A Then WriteFile.WriteLine(ラベル名 + BRKラベル名 + 出力文字A + ":")


                            出力文字3 = ControlChars.Tab + ControlChars.Tab + 出力文字C.PadRight(4) + ControlChars.Tab

                            ' Instruction lines start with two tabs and the mnemonic padded to
                            ' four characters. AndAlso evaluates the operand Substring only for
                            ' jump and branch mnemonics.
                            If (出力文字C = "BPL" Or 出力文字C = "bpl" Or _
                                出力文字C = "BMI" Or 出力文字C = "bmi" Or _
                                出力文字C = "JMP" Or 出力文字C = "jmp" Or _
                                出力文字C = "JSR" Or 出力文字C = "jsr" Or _
                                出力文字C = "BVC" Or 出力文字C = "bvc" Or _
                                出力文字C = "BVS" Or 出力文字C = "bvs" Or _
                                出力文字C = "BCC" Or 出力文字C = "bcc" Or _
                                出力文字C = "BCS" Or 出力文字C = "bcs" Or _
                                出力文字C = "BNE" Or 出力文字C = "bne" Or _
                                出力文字C = "BEQ" Or 出力文字C = "beq") AndAlso _
                                出力文字D.Substring(0, 1) = "$" Then
                                '読込中のアドレスが、$を順番に読込んだ配列と照合し、一致ならラベル用文字を付加
                                '一致比較にて書込が行われているであればラベルを付加するからこそできる書き方

                                For 書込対象 = 0 To 書込数 - 2
                                    ' The collection pass applied the same mnemonic and "$" tests
                                    ' to the same rows, so a match is always found. The operand
                                    ' becomes prefix plus digits, so "BNE $C0A2" becomes "BNE
                                    ' SUB_C0A2".
                                    If 書込番地(書込対象) = 出力文字D.Substring(1, 4) Then
                                        出力文字4 = ラベル名 + 出力文字D.Substring(1, 4)
                                        Check = True
                                        Exit For
                                    End If
                                Next
                            Else

                                ' DB rows take their operand from the byte column with "$" added,
                                ' so byte text "FF" becomes "$FF". All other rows keep the operand
                                ' as displayed.
                                If 出力文字C = "DB" Or 出力文字C = "db" Then
                                    出力文字4 = "$" + 出力文字B
                                Else
                                    出力文字4 = 出力文字D
                                End If

                            End If

                            ' The comment column is written only when the other box is ticked and
                            ' the row has a comment; otherwise nothing follows the operand.
                            If CkBox_other.Checked = True Then
                                If 出力文字E = "" Then
                                    出力文字5 = ""
                                Else
                                    出力文字5 = ControlChars.Tab + ControlChars.Tab + "; " + 出力文字E
                                End If
                            Else
                                出力文字5 = ""
                            End If

                            ' An indirect JMP replaces any comment with a notice that the
                            ' destination is unknown.
                            If 出力文字C = "JMP" Or 出力文字C = "jmp" Then
                                If 出力文字D.Substring(0, 1) = "(" Then
                                    出力文字5 = " ; ジャンプ先不明 ***************************"
                                End If
                            End If

                            ' For a labelled target at or below $7FFF, the comment is replaced
                            ' with a notice naming the expected label. The operand still uses the
                            ' label, so "JSR $6000" is written as "JSR SUB_6000" with that notice.
                            If Check = True Then
                                If System.Convert.ToInt32(書込番地(書込対象), 16) <= &H7FFF Then
                                    出力文字5 = " ; 「" + 出力文字D + "」ジャンプのため 「" + ラベル名 + 出力文字D.Substring(1, 4) + ":」ラベルなし ******************"
                                End If
                            End If

                            ' Label lines for this address were already written above, so only the
                            ' instruction line remains.
                            WriteFile.WriteLine(出力文字3 + 出力文字4 + 出力文字5)
                            '1行分の出力データを書き込み

                            ProgressBar1.Step = 1
                            ProgressBar1.PerformStep()
                            Lbl_プログレス.Text = Int((100 * (出力行 / TXT_出力SP(0))) / 2) & "%"

                            出力行 = 出力行 + 1
                        Next

                    Next
                    ' Closing flushes the buffered text. The module-level reset on the next line
                    ' then leaves the target array at one empty slot.
                    WriteFile.Close()
                    ReDim 書込番地(0) 'エラー回避用に必要(だと思う)
                ElseIf RB_BIN形式.Checked = True Then
                    'BIN形式
                    '－－－－－－－－－－－－－－－－－－


                    '進捗状況バー初期化
                    ProgressBar1.Value = 0
                    ' The binary branch does its work in one step, so the bar goes straight from 0
                    ' to 100.
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = 100
                    Lbl_プログレス.Text = "0%"

                    Dim ROM斬1 As Integer
                    Dim ROM斬2 As Integer
                    Dim ROM斬3 As Integer
                    Dim ROM斬4 As Integer

                    Dim データ長1 As Integer
                    Dim データ長2 As Integer
                    Dim データ長3 As Integer
                    Dim データ長4 As Integer

                    Dim NSFヘッダ As Integer

                    ' For each list, Form1 supplies a start offset into ROM_DATA and a byte count.
                    ROM斬1 = Form1.ROMアドレス_リスト別(0)
                    ROM斬2 = Form1.ROMアドレス_リスト別(1)
                    ROM斬3 = Form1.ROMアドレス_リスト別(2)
                    ROM斬4 = Form1.ROMアドレス_リスト別(3)
                    データ長1 = Form1.レングス_リスト別(0)
                    データ長2 = Form1.レングス_リスト別(1)
                    データ長3 = Form1.レングス_リスト別(2)
                    データ長4 = Form1.レングス_リスト別(3)

                    ' A list with no rows contributes nothing. Its offset and length are zeroed,
                    ' so its copy loop is skipped and it takes no space in the output.
                    If TXT_出力SP(1) = 0 Then
                        ROM斬1 = 0
                        データ長1 = 0
                    Else
                        ROM斬1 = Form1.ROMアドレス_リスト別(0)
                        データ長1 = Form1.レングス_リスト別(0)
                    End If

                    If TXT_出力SP(2) = 0 Then
                        ROM斬2 = 0
                        データ長2 = 0
                    Else
                        ROM斬2 = Form1.ROMアドレス_リスト別(1)
                        データ長2 = Form1.レングス_リスト別(1)
                    End If

                    If TXT_出力SP(3) = 0 Then
                        ROM斬3 = 0
                        データ長3 = 0
                    Else
                        ROM斬3 = Form1.ROMアドレス_リスト別(2)
                        データ長3 = Form1.レングス_リスト別(2)
                    End If

                    If TXT_出力SP(4) = 0 Then
                        ROM斬4 = 0
                        データ長4 = 0
                    Else
                        ROM斬4 = Form1.ROMアドレス_リスト別(3)
                        データ長4 = Form1.レングス_リスト別(3)
                    End If

                    NSFヘッダ = 0

                    Dim NSF_DATA() As Byte

                    ' The output holds each list's bytes back to back. If every length is zero and
                    ' there is no header, ReDim(-1) gives an empty array and an empty file is
                    ' written.
                    ReDim NSF_DATA(データ長1 + データ長2 + データ長3 + データ長4 - 1)

                    If CB_ヘッダあり.Checked = True Then

                        ' The header occupies bytes 0 to 127, so list data starts at index 128.
                        NSFヘッダ = 128

                        '128バイト追加
                        ReDim NSF_DATA(NSFヘッダ + データ長1 + データ長2 + データ長3 + データ長4 - 1)


                        Dim DBGB As Integer
                        Dim KIPPUH As Integer
                        Dim KIPPUL As Integer
                        Dim INITL As Integer
                        Dim INITH As Integer
                        Dim PLAYL As Integer
                        Dim PLAYH As Integer

                        ' The fields are parsed as hex, and each address is left-padded to four
                        ' digits and split into high and low bytes. "8000" gives 0x80 and 0x00;
                        ' "C0" becomes "00C0" and gives 0x00 and 0xC0. A song count above FF fails
                        ' when stored into a Byte, which goes to the Catch block.
                        DBGB = System.Convert.ToInt32(TextBox_曲数.Text, 16)
                        KIPPUH = System.Convert.ToInt32(Me.TextBox_LOAD.Text.PadLeft(4, "0").Substring(0, 2), 16)
                        KIPPUL = System.Convert.ToInt32(Me.TextBox_LOAD.Text.PadLeft(4, "0").Substring(2, 2), 16)
                        INITH = System.Convert.ToInt32(Me.TextBox_INIT.Text.PadLeft(4, "0").Substring(0, 2), 16)
                        INITL = System.Convert.ToInt32(Me.TextBox_INIT.Text.PadLeft(4, "0").Substring(2, 2), 16)
                        PLAYH = System.Convert.ToInt32(Me.TextBox_PLAY.Text.PadLeft(4, "0").Substring(0, 2), 16)
                        PLAYL = System.Convert.ToInt32(Me.TextBox_PLAY.Text.PadLeft(4, "0").Substring(2, 2), 16)

                        ' These are the NSF header's "NESM" magic and 0x1A marker. Offset 5 holds
                        ' version 1, offset 6 the song count, offset 7 the starting song 1, then
                        ' the load, init and play addresses, each low byte first. Every header
                        ' byte not assigned stays zero from the ReDim.
                        NSF_DATA(0) = &H4E '"N"
                        NSF_DATA(1) = &H45 '"E"
                        NSF_DATA(2) = &H53 '"S"
                        NSF_DATA(3) = &H4D '"M"
                        NSF_DATA(4) = &H1A 'EOF
                        NSF_DATA(5) = 1
                        NSF_DATA(6) = DBGB
                        NSF_DATA(7) = 1
                        NSF_DATA(8) = KIPPUL
                        NSF_DATA(9) = KIPPUH
                        NSF_DATA(10) = INITL
                        NSF_DATA(11) = INITH
                        NSF_DATA(12) = PLAYL
                        NSF_DATA(13) = PLAYH

                        NSF_DATA(110) = &H1A
                        NSF_DATA(111) = &H41 '"A"

                    End If



                    ' List 1's slice goes right after the header, and each later slice goes after
                    ' the lengths before it. For example, with a header, list 1 at offset 0x10
                    ' with length 0x100 fills indexes 128 to 383, and list 2 starts at 384.
                    If データ長1 <> 0 Then
                        For LOOP_ = ROM斬1 To ROM斬1 + データ長1 - 1
                            NSF_DATA(LOOP_ + NSFヘッダ - ROM斬1) = Form1.ROM_DATA(LOOP_)
                        Next
                    End If
                    If データ長2 <> 0 Then
                        For LOOP_ = ROM斬2 To ROM斬2 + データ長2 - 1
                            NSF_DATA(LOOP_ + NSFヘッダ + データ長1 - ROM斬2) = Form1.ROM_DATA(LOOP_)
                        Next
                    End If
                    If データ長3 <> 0 Then
                        For LOOP_ = ROM斬3 To ROM斬3 + データ長3 - 1
                            NSF_DATA(LOOP_ + NSFヘッダ + データ長1 + データ長2 - ROM斬3) = Form1.ROM_DATA(LOOP_)
                        Next
                    End If
                    If データ長4 <> 0 Then
                        For LOOP_ = ROM斬4 To ROM斬4 + データ長4 - 1
                            NSF_DATA(LOOP_ + NSFヘッダ + データ長1 + データ長2 + データ長3 - ROM斬4) = Form1.ROM_DATA(LOOP_)
                        Next
                    End If




                    Dim fileName As String '保存するファイル名
                    fileName = SaveFileDialog1.FileName

                    ' FileMode.Create truncates an existing file, so the output holds exactly
                    ' NSF_DATA.
                    Dim fs As New System.IO.FileStream(fileName, _
                        System.IO.FileMode.Create, System.IO.FileAccess.Write)

                    fs.Write(NSF_DATA, 0, NSF_DATA.Length)
                    fs.Close()

                    '進捗状況バー設定
                    ProgressBar1.Step = 100
                    ' A single step of 100 fills the bar, because Maximum is 100.
                    ProgressBar1.PerformStep()
                    Lbl_プログレス.Text = "100%"

                Else


                    'BIN形式(2)

                    Dim set先アドレス As Integer
                    Dim set値 As Integer

                    ' The remaining option is the memory-map branch. Three index-aligned arrays
                    ' record, for each patched instruction, its address text, its original byte
                    ' text and its new high byte. Each append grows all three by one, so their
                    ' length is the entry count plus one.
                    Dim 書込番地() As String
                    Dim 書込番地LST() As String
                    Dim 書込番地LST2() As String
                    Dim SPLIT_ As String
                    Dim 最大書込行 As Integer
                    Dim 基準アドレス As Integer

                    Dim 入力文字1, 入力文字2, 入力文字3, 入力文字4, 入力文字5 As String

                    ReDim 書込番地(0)
                    ReDim 書込番地LST(0)
                    ReDim 書込番地LST2(0)


                    最大書込行 = 0

                    ' Two passes with one step per row, scaled as in assembler mode. 出力行 is reset
                    ' because the earlier branches did not run.
                    ProgressBar1.Value = 0
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = TXT_出力SP(0) * 2
                    出力行 = 1
                    Lbl_プログレス.Text = "0%"
                    Application.DoEvents()
                    For LOOP_ = 0 To 3 'ロード1 ~ ロード4まで Loop

                        For Each 出力LOOP As ListViewItem In 出力LV(LOOP_).Items

                            '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
                            '１行ずつ読込、ニモニックが
                            'ADC, AND, ASL, BIT, CMP, CPX, CPY, DEC,
                            'EOR, INC, JSR, JMP,
                            'LDA, LDX, LDY,
                            'LSR, ORA, ROL, ROR
                            'SBC(計20種）の場合のみ値を読みスタックする。
                            '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－

                            入力文字1 = 出力LOOP.SubItems(0).Text
                            入力文字2 = 出力LOOP.SubItems(1).Text
                            入力文字3 = 出力LOOP.SubItems(2).Text
                            入力文字4 = 出力LOOP.SubItems(3).Text
                            入力文字5 = 出力LOOP.SubItems(4).Text

                            ' Only these twenty mnemonics are candidates in this first pass. The
                            ' report pass below uses the same list minus JSR and JMP.
                            If 入力文字3 = "ASL" Or 入力文字3 = "ADC" Or _
                                         入力文字3 = "AND" Or 入力文字3 = "BIT" Or _
                                         入力文字3 = "CMP" Or 入力文字3 = "CPX" Or _
                                         入力文字3 = "CPY" Or 入力文字3 = "DEC" Or _
                                         入力文字3 = "EOR" Or 入力文字3 = "INC" Or _
                                         入力文字3 = "JSR" Or 入力文字3 = "JMP" Or _
                                         入力文字3 = "LDY" Or 入力文字3 = "LDA" Or _
                                         入力文字3 = "LDX" Or 入力文字3 = "LSR" Or _
                                         入力文字3 = "ORA" Or 入力文字3 = "ROL" Or _
                                         入力文字3 = "ROR" Or 入力文字3 = "SBC" Then

                                ' Only eight-character byte text, meaning three bytes "XX XX XX"
                                ' with an absolute 16-bit operand, is considered. Characters 6 and
                                ' 7 are the third byte, which is the operand's high byte.
                                If 入力文字2.Length = 8 Then

                                    set先アドレス = System.Convert.ToInt32(入力文字2.Substring(6, 2), 16)

                                    ' With the CA box ticked, only high bytes C0 to FF are
                                    ' remapped. Each range keeps the low nibble and swaps the high
                                    ' nibble, lowering the byte by 0x20. For example, 0xC5 is
                                    ' "11000101"; its low nibble is "0101", and "1010" plus "0101"
                                    ' gives 0xA5.
                                    If CkBox_CA.Checked = True Then
                                        If (&HC0 <= set先アドレス) And (&HCF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1010" + SPLIT_, 2)
                                            'C0~CFをA0~AFにする。
                                            'アドレスが変更された書き込み場所に記する。
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&HD0 <= set先アドレス) And (&HDF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1011" + SPLIT_, 2)
                                            '上記に同じ
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&HE0 <= set先アドレス) And (&HEF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1100" + SPLIT_, 2)
                                            '上記に同じ
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&HF0 <= set先アドレス) And (&HFF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1101" + SPLIT_, 2)
                                            '上記に同じ
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        End If
                                    Else
                                        ' Without the CA box, high bytes 80 to FF are remapped,
                                        ' each lowered by 0x20 in the same way: 0x8F becomes 0x6F
                                        ' and 0x93 becomes 0x73. High bytes below 0x80 are left
                                        ' alone.
                                        If (&H80 <= set先アドレス) And (&H8F >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("0110" + SPLIT_, 2)
                                            '上記に同じ
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&H90 <= set先アドレス) And (&H9F >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("0111" + SPLIT_, 2)
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&HA0 <= set先アドレス) And (&HAF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1000" + SPLIT_, 2)
                                            '上記に同じ
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&HB0 <= set先アドレス) And (&HBF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1001" + SPLIT_, 2)
                                            '上記に同じ
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&HC0 <= set先アドレス) And (&HCF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1010" + SPLIT_, 2)
                                            '上記に同じ
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&HD0 <= set先アドレス) And (&HDF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1011" + SPLIT_, 2)
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&HE0 <= set先アドレス) And (&HEF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1100" + SPLIT_, 2)
                                            '上記に同じ
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        ElseIf (&HF0 <= set先アドレス) And (&HFF >= set先アドレス) Then
                                            SPLIT_ = System.Convert.ToString(set先アドレス, 2).PadLeft(8, "0").Substring(4, 4)
                                            set値 = System.Convert.ToInt32("1101" + SPLIT_, 2)
                                            '上記に同じ
                                            書込番地(最大書込行) = 入力文字1
                                            書込番地LST(最大書込行) = 入力文字2
                                            書込番地LST2(最大書込行) = set値
                                            最大書込行 = 最大書込行 + 1
                                            ReDim Preserve 書込番地(最大書込行)
                                            ReDim Preserve 書込番地LST(最大書込行)
                                            ReDim Preserve 書込番地LST2(最大書込行)
                                        End If
                                    End If
                                End If

                            End If

                            ' Progress for the first pass, halved as in assembler mode.
                            ProgressBar1.Step = 1
                            ProgressBar1.PerformStep()
                            Lbl_プログレス.Text = Int((100 * (出力行 / TXT_出力SP(0))) / 2) & "%"

                            出力行 = 出力行 + 1
                        Next
                    Next

                    '書込時の未書込0000～FFFFWORK作成、PRG_SIZEを元に

                    Dim WORK(Form1.PRG_SIZE_INT * 1024 - 1) As Byte

                    ' WORK is a copy of the first PRG_SIZE_INT × 1024 bytes of Form1.ROM_DATA; a
                    ' value of 16 gives 16384 bytes. ROM_DATA must hold at least that many bytes,
                    ' or the copy throws.
                    For LOOP_ = 0 To WORK.Length - 1
                        WORK(LOOP_) = Form1.ROM_DATA(LOOP_)
                    Next

                    Dim fileName As String '保存するファイル名
                    fileName = SaveFileDialog1.FileName

                    Dim 最大選択行 As Integer
                    最大選択行 = 書込番地.Length 'ここだけ取ればOK

                    ' The base is subtracted from each instruction address to turn it into a WORK
                    ' index: C000 with the CA box, 8000 otherwise.
                    If CkBox_CA.Checked = True Then
                        基準アドレス = &HC000
                    Else
                        基準アドレス = &H8000
                    End If

                    ' Each new high byte goes at the address minus the base plus 2, which is the
                    ' instruction's third byte. With the CA box, "C010" writes index 0x12. The
                    ' loop stops at length-2 to skip the empty trailing slot. An address below the
                    ' base gives a negative index, which throws.
                    For LOOP_ = 0 To 最大選択行 - 2
                        WORK(System.Convert.ToInt32(書込番地(LOOP_), 16) - 基準アドレス + 2) = 書込番地LST2(LOOP_)
                    Next


                    ' Writes the patched image. FileMode.Create truncates any existing file.
                    Dim fs As New System.IO.FileStream(fileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                    fs.Write(WORK, 0, WORK.Length)
                    fs.Close()

                    ' The report name is the chosen name without its extension plus "1.txt", so
                    ' "out.bin" gives "out1.txt".
                    Dim WriteFile As New System.IO.StreamWriter(System.IO.Path.ChangeExtension(SaveFileDialog1.FileName, Nothing) + "1.txt", False, System.Text.Encoding.GetEncoding(932))

                    For LOOP_ = 0 To 最大選択行 - 2
                        ' Each line shows the address, its offset from the base, the original
                        ' bytes and the patched bytes. The first six characters keep the opcode
                        ' and low byte, and the new high byte is appended in hex. Example:
                        ' "C010(0010) : AD 34 C5 -> AD 34 A5".
                        WriteFile.WriteLine(書込番地(LOOP_) + "(" + Hex(System.Convert.ToInt32(書込番地(LOOP_), 16) - 基準アドレス).PadLeft(4, "0") + ") : " + 書込番地LST(LOOP_) + " -> " + 書込番地LST(LOOP_).Substring(0, 6) + Hex(書込番地LST2(LOOP_)))
                    Next

                    WriteFile.Close()


                    Dim LOOP_2 As Integer

                    ' The two report arrays are reset for a second list. LOOP_2 counts its
                    ' entries, so the last index is again an empty slot.
                    ReDim 書込番地LST(0)
                    ReDim 書込番地LST2(0)


                    LOOP_2 = 0
                    For LOOP_ = 0 To 3

                        'ロード1 ~ ロード4まで Loop


                        For Each 入力LOOP As ListViewItem In 出力LV(LOOP_).Items

                            入力文字1 = 入力LOOP.SubItems(0).Text
                            入力文字2 = 入力LOOP.SubItems(1).Text
                            入力文字3 = 入力LOOP.SubItems(2).Text
                            入力文字4 = 入力LOOP.SubItems(3).Text
                            入力文字5 = 入力LOOP.SubItems(4).Text

                            ' The second pass uses the same ranges and three-byte test as the
                            ' first, without JSR and JMP. It records the original operand
                            ' addresses, not the patched ones.
                            If 入力文字3 = "ASL" Or 入力文字3 = "ADC" Or _
                                         入力文字3 = "AND" Or 入力文字3 = "BIT" Or _
                                         入力文字3 = "CMP" Or 入力文字3 = "CPX" Or _
                                         入力文字3 = "CPY" Or 入力文字3 = "DEC" Or _
                                         入力文字3 = "EOR" Or 入力文字3 = "INC" Or _
                                         入力文字3 = "LDY" Or 入力文字3 = "LDA" Or _
                                         入力文字3 = "LDX" Or 入力文字3 = "LSR" Or _
                                         入力文字3 = "ORA" Or 入力文字3 = "ROL" Or _
                                         入力文字3 = "ROR" Or 入力文字3 = "SBC" Then

                                If 入力文字2.Length = 8 Then

                                    set先アドレス = System.Convert.ToInt32(入力文字2.Substring(6, 2), 16)

                                    If CkBox_CA.Checked = True Then
                                        ' The stored value is the high byte followed by the low
                                        ' byte, which gives the operand address in normal order:
                                        ' "AD 34 C5" gives "C534".
                                        If (&HC0 <= set先アドレス) And (&HCF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        ElseIf (&HD0 <= set先アドレス) And (&HDF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        ElseIf (&HE0 <= set先アドレス) And (&HEF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        ElseIf (&HF0 <= set先アドレス) And (&HFF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        End If
                                    Else
                                        If (&H80 <= set先アドレス) And (&H8F >= set先アドレス) Then

                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        ElseIf (&H90 <= set先アドレス) And (&H9F >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)

                                        ElseIf (&HA0 <= set先アドレス) And (&HAF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        ElseIf (&HB0 <= set先アドレス) And (&HBF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        ElseIf (&HC0 <= set先アドレス) And (&HCF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        ElseIf (&HD0 <= set先アドレス) And (&HDF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        ElseIf (&HE0 <= set先アドレス) And (&HEF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        ElseIf (&HF0 <= set先アドレス) And (&HFF >= set先アドレス) Then
                                            出力文字1 = 入力文字2.Substring(3, 2)
                                            出力文字2 = 入力文字2.Substring(6, 2)
                                            書込番地LST(LOOP_2) = 入力文字1
                                            書込番地LST2(LOOP_2) = 出力文字2 + 出力文字1
                                            LOOP_2 = LOOP_2 + 1
                                            ReDim Preserve 書込番地LST(LOOP_2)
                                            ReDim Preserve 書込番地LST2(LOOP_2)
                                        End If

                                    End If
                                End If
                            End If

                            ProgressBar1.Step = 1
                            ProgressBar1.PerformStep()
                            Lbl_プログレス.Text = Int((100 * (出力行 / TXT_出力SP(0))) / 2) & "%"

                            出力行 = 出力行 + 1

                        Next
                    Next

                    Dim 書込完了行 As Integer
                    書込完了行 = 書込番地LST.Length

                    ' The second report goes to the chosen name without its extension plus
                    ' "2.txt". Each line is "address : operand", for example "C010 : C534". The
                    ' loop stops at length-2 to skip the empty slot.
                    WriteFile = New System.IO.StreamWriter(System.IO.Path.ChangeExtension(SaveFileDialog1.FileName, Nothing) + "2.txt", False, System.Text.Encoding.GetEncoding(932))
                    For LOOP_ = 0 To 書込完了行 - 2
                        WriteFile.WriteLine(書込番地LST(LOOP_) + " : " + 書込番地LST2(LOOP_))
                    Next

                    WriteFile.Close()

                    ReDim 書込番地(0) 'エラー回避用に必要(だと思う)
                    ReDim 書込番地LST2(0) 'エラー回避用に必要(だと思う)
                End If

            End If

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR30]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Text mode enables list selection and ticks all four lists, including any that Load unticked
    ''' because they are empty; an empty list adds no rows. The label, comment and header inputs are
    ''' disabled because this mode does not read them.
    ''' </summary>
    Private Sub RB_txt形式_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_txt形式.CheckedChanged
        If RB_txt形式.Checked = True Then
            GpBox_リスト.Enabled = True
            Me.CkBox_出力_リスト1.Checked = True
            Me.CkBox_出力_リスト2.Checked = True
            Me.CkBox_出力_リスト3.Checked = True
            Me.CkBox_出力_リスト4.Checked = True

            TxtBox_ラベル名.Enabled = False
            TxtBox_NMI_LABEL.Enabled = False
            TxtBox_RST_LABEL.Enabled = False
            TxtBox_IRQ_LABEL.Enabled = False
            CkBox_other.Enabled = False
            CB_ヘッダあり.Enabled = False
            TextBox_曲数.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_INIT.Enabled = False
            TextBox_PLAY.Enabled = False
            Label_曲数.Enabled = False
            Label_LOAD.Enabled = False
            Label_INIT.Enabled = False
            Label_PLAY.Enabled = False


        End If

    End Sub

    Private Sub RB_表示内容CSV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Assembler mode clears the list ticks, since it walks every list regardless. It enables the
    ''' four label boxes and the comment option and disables the header inputs.
    ''' </summary>
    Private Sub RB_アセンブル形式_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_アセンブル形式.CheckedChanged

        If RB_アセンブル形式.Checked = True Then

            GpBox_リスト.Enabled = False
            Me.CkBox_出力_リスト1.Checked = False
            Me.CkBox_出力_リスト2.Checked = False
            Me.CkBox_出力_リスト3.Checked = False
            Me.CkBox_出力_リスト4.Checked = False
            TxtBox_ラベル名.Enabled = True
            TxtBox_NMI_LABEL.Enabled = True
            TxtBox_RST_LABEL.Enabled = True
            TxtBox_IRQ_LABEL.Enabled = True
            CkBox_other.Enabled = True

            CB_ヘッダあり.Enabled = False
            TextBox_曲数.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_INIT.Enabled = False
            TextBox_PLAY.Enabled = False
            Label_曲数.Enabled = False
            Label_LOAD.Enabled = False
            Label_INIT.Enabled = False
            Label_PLAY.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Binary mode enables only the header box. Whether the header fields are enabled follows the
    ''' box's current state, so a header ticked earlier becomes usable straight away.
    ''' </summary>
    Private Sub RB_BIN形式_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_BIN形式.CheckedChanged
        If RB_BIN形式.Checked = True Then

            GpBox_リスト.Enabled = False
            Me.CkBox_出力_リスト1.Checked = False
            Me.CkBox_出力_リスト2.Checked = False
            Me.CkBox_出力_リスト3.Checked = False
            Me.CkBox_出力_リスト4.Checked = False
            TxtBox_ラベル名.Enabled = False
            TxtBox_NMI_LABEL.Enabled = False
            TxtBox_RST_LABEL.Enabled = False
            TxtBox_IRQ_LABEL.Enabled = False
            CkBox_other.Enabled = False
            CB_ヘッダあり.Enabled = True

            If CB_ヘッダあり.Checked = True Then
                TextBox_曲数.Enabled = True
                TextBox_LOAD.Enabled = True
                TextBox_INIT.Enabled = True
                TextBox_PLAY.Enabled = True
                Label_曲数.Enabled = True
                Label_LOAD.Enabled = True
                Label_INIT.Enabled = True
                Label_PLAY.Enabled = True
            End If

        End If


    End Sub

    ''' <summary>
    ''' The song count, LOAD, INIT and PLAY boxes and their labels are enabled together only while a
    ''' header is requested.
    ''' </summary>
    Private Sub CB_ヘッダあり_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_ヘッダあり.CheckedChanged
        If CB_ヘッダあり.Checked = True Then
            TextBox_曲数.Enabled = True
            TextBox_LOAD.Enabled = True
            TextBox_INIT.Enabled = True
            TextBox_PLAY.Enabled = True
            Label_曲数.Enabled = True
            Label_LOAD.Enabled = True
            Label_INIT.Enabled = True
            Label_PLAY.Enabled = True
        Else
            TextBox_曲数.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_INIT.Enabled = False
            TextBox_PLAY.Enabled = False
            Label_曲数.Enabled = False
            Label_LOAD.Enabled = False
            Label_INIT.Enabled = False
            Label_PLAY.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Selecting memory-map mode enables the CA and 86 choice and clears the list ticks. Leaving it
    ''' disables that choice and re-ticks all four lists.
    ''' </summary>
    Private Sub RB_メモリマプA000_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_メモリマプA000.CheckedChanged
        If RB_メモリマプA000.Checked = True Then
            CkBox_CA.Enabled = True
            CkBox_86.Enabled = True
            GpBox_リスト.Enabled = False
            Me.CkBox_出力_リスト1.Checked = False
            Me.CkBox_出力_リスト2.Checked = False
            Me.CkBox_出力_リスト3.Checked = False
            Me.CkBox_出力_リスト4.Checked = False
        Else
            CkBox_CA.Enabled = False
            CkBox_86.Enabled = False
            GpBox_リスト.Enabled = True
            Me.CkBox_出力_リスト1.Checked = True
            Me.CkBox_出力_リスト2.Checked = True
            Me.CkBox_出力_リスト3.Checked = True
            Me.CkBox_出力_リスト4.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' CA and 86 mirror each other, so one of them stays checked. CheckedChanged fires only when
    ''' the value actually changes, so the two handlers stop after one exchange.
    ''' </summary>
    Private Sub CkBox_CA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkBox_CA.CheckedChanged
        If CkBox_CA.Checked = True Then
            CkBox_86.Checked = False
        Else
            CkBox_86.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The mirror of the CA handler: ticking 86 unticks CA, and unticking 86 ticks CA.
    ''' </summary>
    Private Sub CkBox_86_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkBox_86.CheckedChanged
        If CkBox_86.Checked = True Then
            CkBox_CA.Checked = False
        Else
            CkBox_CA.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Typed keys other than 0 to 9, A to F, a to f and Backspace are suppressed, so these four
    ''' fields receive only hex digits from the keyboard.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_INIT.KeyPress, TextBox_LOAD.KeyPress, TextBox_PLAY.KeyPress, TextBox_曲数.KeyPress
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
           e.KeyChar <> "A"c And e.KeyChar <> "a"c And _
           e.KeyChar <> "B"c And e.KeyChar <> "b"c And _
           e.KeyChar <> "C"c And e.KeyChar <> "c"c And _
           e.KeyChar <> "D"c And e.KeyChar <> "d"c And _
           e.KeyChar <> "E"c And e.KeyChar <> "e"c And _
           e.KeyChar <> "F"c And e.KeyChar <> "f"c And _
           e.KeyChar <> vbBack Then

            'イベントをキャンセルする
            e.Handled = True
        End If
    End Sub
End Class
