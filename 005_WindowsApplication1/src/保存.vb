''' <summary>
''' Lets the user save data held on Form1 in one of four formats: a tab-separated text listing built
''' from the three ListViews, a 32768-byte memory image from Form1.M_MAP, one block chosen from a
''' drop-down, or that same memory image behind a 128-byte header. Load reads which lists have items
''' and uses that to enable or disable the list checkboxes, the format radio buttons and the header
''' fields, then fills the block drop-down from Form1.BLOCK03. The radio, checkbox and combo
''' handlers then keep the output button enabled only when the current choice can produce a file.
''' The output button asks for a path with SaveFileDialog1, reads Form1's arrays or lists and writes
''' the file, updating ProgressBar1 and its label as it goes.
''' </summary>
Public Class 保存
    Dim btn As Boolean
    ''' <summary>
    ''' Checkboxes for lists 1 to 3, indexed in step with L_BIEW so that index a pairs a checkbox
    ''' with its list; filled in Load and read again by the output button.
    ''' </summary>
    Dim CBOX(2) As CheckBox
    ''' <summary>
    ''' References to the three ListViews on Form1, filled in Load; an empty list here means its
    ''' checkbox ends up unchecked and disabled.
    ''' </summary>
    Dim L_BIEW(2) As ListView

    ''' <summary>
    ''' Sets up the form in three passes whose order matters: the loop disables empty lists, the If
    ''' chain then sets every format control from the pattern of empty and non-empty lists, and the
    ''' BLOCK03 step runs last, so its setting of CmbBox_BIN wins over the chain's.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a As Integer

        'チェックボックス配列展開
        CBOX(0) = CBox_リスト1
        CBOX(1) = CBox_リスト2
        CBOX(2) = CBox_リスト3

        'リスト配列展開
        L_BIEW(0) = Form1.ListView_リスト1_アセンブラ表示
        L_BIEW(1) = Form1.ListView_リスト2_アセンブラ表示
        L_BIEW(2) = Form1.ListView_リスト3_アセンブラ表示

        'リスト要素数が0ならチェック及び選択不能
        For a = 0 To 2
            ' The checkbox is unchecked as well as disabled so an empty list is never counted or
            ' written by the output button.
            If L_BIEW(a).Items.Count = 0 Then
                CBOX(a).Checked = False
                CBOX(a).Enabled = False
            End If
        Next

        'すべてのCBOXが選択不能なら出力も不可能にする。
        If CBOX(0).Enabled = False AndAlso CBOX(1).Enabled = False AndAlso CBOX(2).Enabled = False Then
            Btn_出力.Enabled = False
        End If


        ' Each branch covers one of the seven non-empty patterns. Across them, BIN and NSF output
        ' and the four header fields are enabled exactly when list 2 has items, and block output
        ' is enabled in every pattern except list 3 alone. For example, lists 1 and 3 filled with
        ' list 2 empty takes the third branch and leaves only text and block output.
        If L_BIEW(0).Items.Count <> 0 AndAlso L_BIEW(1).Items.Count = 0 AndAlso L_BIEW(2).Items.Count = 0 Then
            RB_テキスト形式.Enabled = True
            ' Changing Checked here raises RB_表示内容_CheckedChanged when the value actually changes,
            ' and that handler recomputes the output button if text format is selected.
            CBox_リスト1.Enabled = True : CBox_リスト1.Checked = True
            CBox_リスト2.Enabled = False : CBox_リスト2.Checked = False
            CBox_リスト3.Enabled = False : CBox_リスト3.Checked = False

            RB_BIN形式.Enabled = False
            RB_BIN_BLOCK4形式.Enabled = True
            CmbBox_BIN.Enabled = True
            RB_NSF_BIN形式.Enabled = False

            TextBox_曲数.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_PLAY.Enabled = False
            TextBox_INIT.Enabled = False

            Label_曲数.Enabled = False
            Label_LOAD.Enabled = False
            Label_PLAY.Enabled = False
            Label_INIT.Enabled = False
        ElseIf L_BIEW(0).Items.Count <> 0 AndAlso L_BIEW(1).Items.Count <> 0 AndAlso L_BIEW(2).Items.Count = 0 Then
            RB_テキスト形式.Enabled = True
            CBox_リスト1.Enabled = True : CBox_リスト1.Checked = True
            CBox_リスト2.Enabled = True : CBox_リスト2.Checked = True
            CBox_リスト3.Enabled = False : CBox_リスト3.Checked = False

            RB_BIN形式.Enabled = True


            RB_BIN_BLOCK4形式.Enabled = True
            CmbBox_BIN.Enabled = True

            RB_NSF_BIN形式.Enabled = True
            TextBox_曲数.Enabled = True
            TextBox_LOAD.Enabled = True
            TextBox_PLAY.Enabled = True
            TextBox_INIT.Enabled = True

            Label_曲数.Enabled = True
            Label_LOAD.Enabled = True
            Label_PLAY.Enabled = True
            Label_INIT.Enabled = True
        ElseIf L_BIEW(0).Items.Count <> 0 AndAlso L_BIEW(1).Items.Count = 0 AndAlso L_BIEW(2).Items.Count <> 0 Then
            RB_テキスト形式.Enabled = True
            CBox_リスト1.Enabled = True : CBox_リスト1.Checked = True
            CBox_リスト2.Enabled = False : CBox_リスト2.Checked = False
            CBox_リスト3.Enabled = True : CBox_リスト3.Checked = True

            RB_BIN形式.Enabled = False
            RB_BIN_BLOCK4形式.Enabled = True
            CmbBox_BIN.Enabled = True
            RB_NSF_BIN形式.Enabled = False

            TextBox_曲数.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_PLAY.Enabled = False
            TextBox_INIT.Enabled = False

            Label_曲数.Enabled = False
            Label_LOAD.Enabled = False
            Label_PLAY.Enabled = False
            Label_INIT.Enabled = False

        ElseIf L_BIEW(0).Items.Count <> 0 AndAlso L_BIEW(1).Items.Count <> 0 AndAlso L_BIEW(2).Items.Count <> 0 Then
            RB_テキスト形式.Enabled = True
            CBox_リスト1.Enabled = True : CBox_リスト1.Checked = True
            CBox_リスト2.Enabled = True : CBox_リスト2.Checked = True
            CBox_リスト3.Enabled = True : CBox_リスト3.Checked = True

            RB_BIN形式.Enabled = True
            RB_BIN_BLOCK4形式.Enabled = True
            CmbBox_BIN.Enabled = True
            RB_NSF_BIN形式.Enabled = True

            TextBox_曲数.Enabled = True
            TextBox_LOAD.Enabled = True
            TextBox_PLAY.Enabled = True
            TextBox_INIT.Enabled = True

            Label_曲数.Enabled = True
            Label_LOAD.Enabled = True
            Label_PLAY.Enabled = True
            Label_INIT.Enabled = True
        ElseIf L_BIEW(0).Items.Count = 0 AndAlso L_BIEW(1).Items.Count <> 0 AndAlso L_BIEW(2).Items.Count = 0 Then
            RB_テキスト形式.Enabled = True
            CBox_リスト1.Enabled = False : CBox_リスト1.Checked = False
            CBox_リスト2.Enabled = True : CBox_リスト2.Checked = True
            CBox_リスト3.Enabled = False : CBox_リスト3.Checked = False

            RB_BIN形式.Enabled = True
            RB_BIN_BLOCK4形式.Enabled = True
            CmbBox_BIN.Enabled = True
            RB_NSF_BIN形式.Enabled = True

            TextBox_曲数.Enabled = True
            TextBox_LOAD.Enabled = True
            TextBox_PLAY.Enabled = True
            TextBox_INIT.Enabled = True

            Label_曲数.Enabled = True
            Label_LOAD.Enabled = True
            Label_PLAY.Enabled = True
            Label_INIT.Enabled = True

        ElseIf L_BIEW(0).Items.Count = 0 AndAlso L_BIEW(1).Items.Count <> 0 AndAlso L_BIEW(2).Items.Count <> 0 Then
            RB_テキスト形式.Enabled = True
            CBox_リスト1.Enabled = False : CBox_リスト1.Checked = False
            CBox_リスト2.Enabled = True : CBox_リスト2.Checked = True
            CBox_リスト3.Enabled = True : CBox_リスト3.Checked = True
            RB_BIN形式.Enabled = True
            RB_BIN_BLOCK4形式.Enabled = True
            CmbBox_BIN.Enabled = True
            RB_NSF_BIN形式.Enabled = True

            TextBox_曲数.Enabled = True
            TextBox_LOAD.Enabled = True
            TextBox_PLAY.Enabled = True
            TextBox_INIT.Enabled = True

            Label_曲数.Enabled = True
            Label_LOAD.Enabled = True
            Label_PLAY.Enabled = True
            Label_INIT.Enabled = True
        ElseIf L_BIEW(0).Items.Count = 0 AndAlso L_BIEW(1).Items.Count = 0 AndAlso L_BIEW(2).Items.Count <> 0 Then
            RB_テキスト形式.Enabled = True
            CBox_リスト1.Enabled = False : CBox_リスト1.Checked = False
            CBox_リスト2.Enabled = False : CBox_リスト2.Checked = False
            CBox_リスト3.Enabled = True : CBox_リスト3.Checked = True

            RB_BIN形式.Enabled = False
            RB_BIN_BLOCK4形式.Enabled = False
            CmbBox_BIN.Enabled = False
            RB_NSF_BIN形式.Enabled = False

            TextBox_曲数.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_PLAY.Enabled = False
            TextBox_INIT.Enabled = False

            Label_曲数.Enabled = False
            Label_LOAD.Enabled = False
            Label_PLAY.Enabled = False
            Label_INIT.Enabled = False
        End If

        'Length(*) を長くすれば何十個でもプルダウン表示可能
        a = Form1.BLOCK03.Length
        If a <= 2 Then
            CmbBox_BIN.Enabled = False
        Else
            CmbBox_BIN.Enabled = True
            For b = 0 To a - 2
                CmbBox_BIN.Items.Add(Form1.BLOCK03(b))
            Next
            ' Setting the index raises CmbBox_BIN_SelectedIndexChanged, and entry 0 is the one
            ' that keeps the output button disabled in block mode, so the user has to pick another
            ' entry before saving a block.
            CmbBox_BIN.SelectedIndex = 0
        End If
    End Sub

    '#########################################################################################################################
    'ボタンの動作
    '#########################################################################################################################
    Private Sub Btn_出力_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_出力.Click

        ' Any exception inside, such as a hex field that cannot be parsed or does not fit a byte,
        ' an index outside Form1's arrays, or a file that cannot be opened, is caught below and
        ' reported as ERR30, ending the save.
        Try
            ' NSF output needs all four header fields; Exit Try leaves before the save dialog
            ' opens, so nothing is written. The KeyPress filter only limits which characters can
            ' be typed, not whether a field is filled.
            If RB_NSF_BIN形式.Checked = True Then
                If TextBox_曲数.Text = "" Then
                    MsgBox("曲数を入力してください。", MsgBoxStyle.Exclamation, "曲数")
                    Exit Try
                End If

                If TextBox_LOAD.Text = "" Then
                    MsgBox("LOADを入力してください。", MsgBoxStyle.Exclamation, "LOAD")
                    Exit Try
                End If

                If TextBox_INIT.Text = "" Then
                    MsgBox("INITを入力してください。", MsgBoxStyle.Exclamation, "INIT")
                    Exit Try
                End If

                If TextBox_PLAY.Text = "" Then
                    MsgBox("PLAYを入力してください。", MsgBoxStyle.Exclamation, "PLAY")
                    Exit Try
                End If
            End If

            ' Local arrays pair Form1's ListViews with this form's checkboxes by index, the same
            ' pairing Load uses.
            Dim LSTVIEW(2) As ListView
            Dim CHK_BOX(2) As CheckBox
            ' LEN_SUM(1) to LEN_SUM(3) hold the item counts of lists 1 to 3, and LEN_SUM(0) their
            ' total.
            Dim LEN_SUM(3) As Integer
            Dim a As Integer

            Dim ADD As String = ""
            Dim CODE_1 As String = ""
            Dim CODE_2 As String = ""
            Dim CMND As String = ""
            Dim COMMENT As String = ""

            ' REC is the 1-based number of the record being written, used only for the percentage
            ' label.
            Dim REC As Integer = 1

            LSTVIEW(0) = Form1.ListView_リスト1_アセンブラ表示
            LSTVIEW(1) = Form1.ListView_リスト2_アセンブラ表示
            LSTVIEW(2) = Form1.ListView_リスト3_アセンブラ表示
            CHK_BOX(0) = CBOX(0)
            CHK_BOX(1) = CBOX(1)
            CHK_BOX(2) = CBOX(2)

            LEN_SUM(0) = 0
            LEN_SUM(1) = LSTVIEW(0).Items.Count
            LEN_SUM(2) = LSTVIEW(1).Items.Count
            LEN_SUM(3) = LSTVIEW(2).Items.Count

            ' In text mode only checked lists are added to the total, e.g. 120 and 40 items with
            ' both checked gives 160, which later becomes the progress bar maximum.
            If RB_テキスト形式.Checked = True Then
                '合計レコード数カウント
                For a = 0 To 2
                    If CHK_BOX(a).Checked = True Then LEN_SUM(0) = LEN_SUM(0) + LEN_SUM(a + 1)
                Next
            Else
                For a = 0 To 1
                    LEN_SUM(0) = LEN_SUM(0) + LEN_SUM(a + 1)
                Next
            End If

            With SaveFileDialog1
                .Title = "保存するファイル名を入力して下さい。"
                .AddExtension = True


                If RB_テキスト形式.Checked = True Then
                    ' The default name is the NES file name from Form1 without its directory or
                    ' extension, with a fixed prefix; AddExtension appends the filter's extension.
                    .FileName = "[FDS6502-DIS] " & System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text)
                    .Filter = "テキストファイル(*.txt)|*.txt"
                ElseIf RB_BIN形式.Checked = True Then
                    .FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text)
                    .Filter = "BINファイル(*.bin)|*.bin"

                ElseIf RB_BIN_BLOCK4形式.Checked = True Then
                    ' Form1.SIDE, NO and TYPE_DATA are read at the drop-down index, so they must
                    ' line up with the BLOCK03 entries added in Load; a TYPE_DATA of exactly "CHR"
                    ' picks the .chr filter, and any other value picks .bin.
                    Dim FL_SIDE As String = Form1.SIDE(CmbBox_BIN.SelectedIndex)
                    Dim FL_NO As String = Form1.NO(CmbBox_BIN.SelectedIndex)
                    Dim FL_TYPE As String = Form1.TYPE_DATA(CmbBox_BIN.SelectedIndex)

                    ' GetFileNameWithoutExtension strips any directory part and anything after the
                    ' last dot of the combined SIDE and NO text.
                    .FileName = System.IO.Path.GetFileNameWithoutExtension(FL_SIDE & " " & FL_NO)

                    If FL_TYPE = "CHR" Then
                        .Filter = "chrファイル(*.chr)|*.chr"
                    Else
                        .Filter = "binファイル(*.bin)|*.bin"
                    End If
                ElseIf RB_NSF_BIN形式.Checked = True Then
                    .FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text)
                    .Filter = "NSFファイル(*.nsf)|*.nsf"

                End If


                '保存ダイアログ
                If .ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' Reached only when the dialog returned OK; cancelling skips all writing and
                    ' leaves the progress bar untouched.
                    If RB_テキスト形式.Checked = True Then
                        'プログレスバー初期化
                        ProgressBar1.Value = 0
                        ProgressBar1.Minimum = 0
                        ' Maximum is the total record count, so the PerformStep call for each line
                        ' written moves the bar one record.
                        ProgressBar1.Maximum = LEN_SUM(0)
                        Lbl_プログレス.Text = "0%"
                        Application.DoEvents()

                        ' Code page 932 (Shift-JIS) is the encoding of the written listing; the
                        ' False argument overwrites an existing file instead of appending.
                        Dim SW As New IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))

                        ' Lists are written in the order 1, 2, 3, and unchecked ones are skipped,
                        ' so the file is the concatenation of the checked lists.
                        For a = 0 To 2
                            If CHK_BOX(a).Checked = True Then
                                For Each LV As ListViewItem In LSTVIEW(a).Items

                                    ' Sub-items 0 to 4 of each row are joined with tabs: the first
                                    ' is left-padded with zeros to 4 characters (e.g. "C00"
                                    ' becomes "0C00") and the last is prefixed with "; ".
                                    ADD = LV.SubItems.Item(0).Text.PadLeft(4, "0"c) & " :" & vbTab
                                    ' A second column shorter than 8 characters gets an extra tab
                                    ' so the following columns line up; e.g. a 5-character "A9 00"
                                    ' gets two tabs, an 8-character value gets one.
                                    If LV.SubItems.Item(1).Text.Length >= 8 Then
                                        CODE_1 = LV.SubItems.Item(1).Text & vbTab
                                    Else
                                        CODE_1 = LV.SubItems.Item(1).Text & vbTab & vbTab
                                    End If
                                    CODE_2 = LV.SubItems.Item(2).Text & vbTab
                                    CMND = LV.SubItems.Item(3).Text & vbTab
                                    COMMENT = "; " & LV.SubItems.Item(4).Text


                                    SW.WriteLine(ADD & CODE_1 & CODE_2 & CMND & COMMENT)

                                    'プログレスバーのステップを進める
                                    ProgressBar1.Step = 1
                                    ' The label that follows shows Int(100 * REC / total),
                                    ' truncated: with 3 records it reads 33%, 66% and then 100% as
                                    ' each line is written.
                                    ProgressBar1.PerformStep()

                                    '現在の処理状況をプログレスバー上に％で表示
                                    Lbl_プログレス.Text = Int(100 * (REC / LEN_SUM(0))) & "%"
                                    REC = REC + 1
                                Next
                            End If
                        Next
                        ' Closing flushes the buffered writer; until then the file on disk may be
                        ' incomplete.
                        SW.Close()


                    ElseIf RB_BIN_BLOCK4形式.Checked = True Then
                        Dim NO As Integer
                        Dim LEN As Integer
                        Dim START_ADD As Integer
                        Dim DATA As Byte()
                        'プログレスバー初期化
                        ProgressBar1.Value = 0
                        ProgressBar1.Minimum = 0
                        ProgressBar1.Maximum = 100
                        Lbl_プログレス.Text = "0%"


                        '結合ボックス位置取得
                        NO = CmbBox_BIN.SelectedIndex
                        ' START_ADD comes from Form1 as a number, while LEN_DATA is a hex string,
                        ' e.g. "0800" gives 2048 bytes. ArData(START_ADD) through ArData(START_ADD
                        ' + LEN - 1) are copied into DATA and written unchanged. A length of 0
                        ' makes DATA an empty array, so the file is empty.
                        START_ADD = Form1.START_ADD(NO)
                        LEN = Convert.ToInt32(Form1.LEN_DATA(NO), 16)
                        ReDim DATA(LEN - 1)


                        For a = START_ADD To START_ADD + LEN - 1
                            DATA(a - START_ADD) = Form1.ArData(a)
                        Next

                        ' FileMode.Create truncates an existing file of the same name before the
                        ' block is written.
                        Dim FS As New IO.FileStream(SaveFileDialog1.FileName, IO.FileMode.Create, IO.FileAccess.Write)
                        FS.Write(DATA, 0, DATA.Length)
                        FS.Close()

                        ' The block is written in one call, so the bar jumps straight from 0 to
                        ' 100.
                        ProgressBar1.Step = 100
                        ProgressBar1.PerformStep()
                        Lbl_プログレス.Text = "100%"

                    ElseIf RB_BIN形式.Checked = True OrElse RB_NSF_BIN形式.Checked = True Then
                        Dim FILE_PATH As String
                        'プログレスバー初期化
                        ProgressBar1.Value = 0
                        ProgressBar1.Minimum = 0
                        ProgressBar1.Maximum = 100
                        Lbl_プログレス.Text = "0%"

                        Dim NES As Byte()

                        ' Plain BIN output is the 32768 bytes of Form1.M_MAP starting at $6000,
                        ' with nothing added.
                        If RB_BIN形式.Checked = True Then
                            ReDim NES(32767)
                            Array.Copy(Form1.M_MAP, &H6000, NES, 0, 32768)
                        Else
                            ReDim NES(32895)  '$6000-$DFFFの合計は32768バイト NSFヘッダ128バイト
                            ' The NSF variant copies the same 32768 bytes, but after 128 header
                            ' bytes that stay zero except for those set below.
                            Array.Copy(Form1.M_MAP, &H6000, NES, 128, 32768)
                            'ヘッダー情報 文字コード等は0x00
                            Dim N_SONG As Integer = Convert.ToInt32(TextBox_曲数.Text, 16)
                            ' Each address field is left-padded to 4 hex digits and split. The
                            ' first two digits go to NES(9), NES(11) or NES(13), and the last two
                            ' go to NES(8), NES(10) or NES(12), so the low byte comes first. For
                            ' example, LOAD "8000" stores 00 at 8 and 80 at 9, and "3" becomes
                            ' "0003", giving 03 then 00. Text longer than 4 digits uses only its
                            ' first four.
                            Dim LOAD_L As Integer = Convert.ToInt32(TextBox_LOAD.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                            Dim LOAD_H As Integer = Convert.ToInt32(TextBox_LOAD.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                            Dim INIT_L As Integer = Convert.ToInt32(TextBox_INIT.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                            Dim INIT_H As Integer = Convert.ToInt32(TextBox_INIT.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                            Dim PLAY_L As Integer = Convert.ToInt32(TextBox_PLAY.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                            Dim PLAY_H As Integer = Convert.ToInt32(TextBox_PLAY.Text.PadLeft(4, "0"c).Substring(2, 2), 16)

                            NES(0) = &H4E : NES(1) = &H45 : NES(2) = &H53 : NES(3) = &H4D
                            ' The song count goes into byte 6; CType to Byte throws
                            ' OverflowException for a count above FF, which ends in the ERR30
                            ' message.
                            NES(4) = &H1A : NES(5) = &H1 : NES(6) = CType(N_SONG, Byte) : NES(7) = 1 : NES(8) = CType(LOAD_H, Byte)
                            NES(9) = CType(LOAD_L, Byte) : NES(10) = CType(INIT_H, Byte)
                            NES(11) = CType(INIT_L, Byte)
                            NES(12) = CType(PLAY_H, Byte)
                            NES(13) = CType(PLAY_L, Byte)
                            NES(110) = &H1A
                            NES(111) = &H41
                            NES(123) = CType(&H4, Byte)
                        End If

                        ' Both variants share this write, so the file is 32768 bytes for BIN and
                        ' 32896 bytes for NSF.
                        FILE_PATH = SaveFileDialog1.FileName
                        Dim FS As New IO.FileStream(FILE_PATH, IO.FileMode.Create, IO.FileAccess.Write)
                        FS.Write(NES, 0, NES.Length)
                        FS.Close()

                        ProgressBar1.Step = 100
                        ProgressBar1.PerformStep()
                        Lbl_プログレス.Text = "100%"

                    End If
                End If

                'ここまで
            End With

        Catch ex As Exception
            ' One message covers every failure in the handler, whether from header parsing, array
            ' indexing or file access.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR30]", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    '#########################################################################################################################
    'ラジオボタンの動作
    '#########################################################################################################################
    'テキスト形式
    Private Sub RB_表示内容_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_テキスト形式.CheckedChanged, CBox_リスト3.CheckedChanged, CBox_リスト2.CheckedChanged, CBox_リスト1.CheckedChanged
        ' In text mode the output button is enabled exactly when at least one enabled checkbox is
        ' checked. Each branch matches one pattern of enabled checkboxes as Load leaves them; e.g.
        ' lists 1 and 2 enabled with only list 2 checked enables the button. When text format is
        ' not selected this handler changes nothing, even though it also runs for checkbox clicks.
        If RB_テキスト形式.Checked = True Then
            If CBox_リスト1.Enabled = True AndAlso CBox_リスト2.Enabled = False AndAlso CBox_リスト3.Enabled = False Then
                If CBox_リスト1.Checked = True Then
                    Btn_出力.Enabled = True
                Else
                    Btn_出力.Enabled = False
                End If

            ElseIf CBox_リスト1.Enabled = True AndAlso CBox_リスト2.Enabled = True AndAlso CBox_リスト3.Enabled = False Then
                If CBox_リスト1.Checked = True OrElse CBox_リスト2.Checked = True Then
                    Btn_出力.Enabled = True
                Else
                    Btn_出力.Enabled = False
                End If

            ElseIf CBox_リスト1.Enabled = True AndAlso CBox_リスト2.Enabled = False AndAlso CBox_リスト3.Enabled = True Then
                If CBox_リスト1.Checked = True OrElse CBox_リスト3.Checked = True Then
                    Btn_出力.Enabled = True
                Else
                    Btn_出力.Enabled = False
                End If

            ElseIf CBox_リスト1.Enabled = False AndAlso CBox_リスト2.Enabled = True AndAlso CBox_リスト3.Enabled = False Then
                If CBox_リスト2.Checked = True Then
                    Btn_出力.Enabled = True
                Else
                    Btn_出力.Enabled = False
                End If

            ElseIf CBox_リスト1.Enabled = False AndAlso CBox_リスト2.Enabled = True AndAlso CBox_リスト3.Enabled = True Then
                If CBox_リスト2.Checked = True OrElse CBox_リスト3.Checked = True Then
                    Btn_出力.Enabled = True
                Else
                    Btn_出力.Enabled = False
                End If

            ElseIf CBox_リスト1.Enabled = False AndAlso CBox_リスト2.Enabled = False AndAlso CBox_リスト3.Enabled = True Then
                If CBox_リスト3.Checked = True Then
                    Btn_出力.Enabled = True
                Else
                    Btn_出力.Enabled = False
                End If

            ElseIf CBox_リスト1.Enabled = True AndAlso CBox_リスト2.Enabled = True AndAlso CBox_リスト3.Enabled = True Then
                If CBox_リスト1.Checked = True OrElse CBox_リスト2.Checked = True OrElse CBox_リスト3.Checked = True Then
                    Btn_出力.Enabled = True
                Else
                    Btn_出力.Enabled = False
                End If
            ElseIf CBox_リスト1.Enabled = False AndAlso CBox_リスト2.Enabled = False AndAlso CBox_リスト3.Enabled = False Then
                ' No list has items, so text output cannot be chosen.
                Btn_出力.Enabled = False
            End If
        End If


    End Sub

    'BIN形式
    Private Sub RB_BIN形式_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_BIN形式.CheckedChanged
        ' Selecting BIN always enables output, because its data comes from Form1.M_MAP and not
        ' from the lists.
        If RB_BIN形式.Checked = True Then
            Btn_出力.Enabled = True
        End If
    End Sub
    Private Sub CmbBox_BIN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBox_BIN.SelectedIndexChanged
        ' Returns when the drop-down holds no entries. Outside block mode the selection does not
        ' affect the button; in block mode entry 0 disables it and any other entry enables it.
        If Me.CmbBox_BIN.Items.Count = 0 Then
            Exit Sub
        End If

        If RB_BIN_BLOCK4形式.Checked = True Then
            If CmbBox_BIN.SelectedIndex = 0 Then
                Btn_出力.Enabled = False
            Else
                Btn_出力.Enabled = True
            End If
        End If
    End Sub
    Private Sub RB_BIN_CheckedChanged(sender As Object, e As EventArgs) Handles RB_BIN_BLOCK4形式.CheckedChanged
        ' Enables the drop-down even when Load disabled it for a short BLOCK03, then applies the
        ' same entry-0 rule as CmbBox_BIN_SelectedIndexChanged, so switching to block mode
        ' restores the matching button state.
        If RB_BIN_BLOCK4形式.Checked = True Then
            CmbBox_BIN.Enabled = True
            If CmbBox_BIN.SelectedIndex = 0 Then
                Btn_出力.Enabled = False
            Else
                Btn_出力.Enabled = True
            End If
        End If
    End Sub

    '簡易NSF
    Private Sub RB_NSF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_NSF_BIN形式.CheckedChanged
        ' NSF output is enabled without looking at the header fields; those are checked only when
        ' the output button is pressed.
        If RB_NSF_BIN形式.Checked = True Then
            Btn_出力.Enabled = True
        End If
    End Sub


    '#########################################################################################################################
    '数値のみ許可
    '#########################################################################################################################
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_曲数.KeyPress, TextBox_PLAY.KeyPress, TextBox_LOAD.KeyPress, TextBox_INIT.KeyPress

        ' Only 0-9, A-F, a-f and Backspace get through; setting Handled drops any other key, so
        ' typed input is limited to hex digits for the base-16 Convert.ToInt32 calls in the output
        ' handler.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And (e.KeyChar <> "A"c) And (e.KeyChar <> "a"c) And (e.KeyChar <> "B"c) And (e.KeyChar <> "b"c) And (e.KeyChar <> "C"c) And (e.KeyChar <> "c"c) And (e.KeyChar <> "D"c) And (e.KeyChar <> "d"c) And (e.KeyChar <> "E"c) And (e.KeyChar <> "e"c) And (e.KeyChar <> "F"c) And (e.KeyChar <> "f"c) And (e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

End Class
