''' <summary>
''' Saves the disassembly held by Form1 either as a tab-aligned text listing or as raw bytes, with
''' an optional 112-byte GBS header built from hex fields entered on this form. The load handler
''' locks the checkbox of any Form1 list that has no rows. The radio and header handlers then enable
''' or disable the list group and the header fields, so only the inputs the chosen format uses can
''' be edited. Btn_保存_Click validates those inputs and asks for a file name. It then either writes
''' one text line per row of each checked list, or copies each list's byte range from
''' Form1.ArDataPCE into one buffer. The KeyPress handler limits header fields to hex digits, which
''' Convert.ToInt32 with base 16 later parses.
''' </summary>
Public Class 保存

    ''' <summary>
    ''' Runs before any save can happen. A list with no rows cannot be exported, so its checkbox is
    ''' cleared and locked; with both locked, the save button stays disabled.
    ''' </summary>
    Private Sub Form4_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'デフォルトにてリストがない場合は「保存」ボタンを無効化する
        If Form1.ListView_リスト1_アセンブラ表示.Items.Count = 0 Then
            CkBox_出力_リスト1.Checked = False
            CkBox_出力_リスト1.Enabled = False
        Else
            CkBox_出力_リスト1.Checked = True
        End If

        If Form1.ListView_リスト2_アセンブラ表示.Items.Count = 0 Then
            CkBox_出力_リスト2.Checked = False
            CkBox_出力_リスト2.Enabled = False
        Else
            CkBox_出力_リスト2.Checked = True
        End If

        If CkBox_出力_リスト1.Enabled = False And CkBox_出力_リスト2.Enabled = False Then
            Btn_保存.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' Every validation failure returns before the dialog opens, so a blank header field never
    ''' reaches the base-16 parsing further down.
    ''' </summary>
    Private Sub Btn_保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_保存.Click

        '出力リストが選択されているか
        If Not CkBox_出力_リスト1.Checked AndAlso Not CkBox_出力_リスト2.Checked Then
            MsgBox("出力リストを選択してください。", MsgBoxStyle.Exclamation, "リスト選択")
            Exit Sub
        End If

        '簡易ヘッダの入力チェック
        If CB_ヘッダあり.Checked Then

            ' Only emptiness is tested here; the characters themselves were already limited to hex
            ' digits by the KeyPress handler.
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

            If TextBox_STACK.Text = "" Then
                MsgBox("STACKを入力してください。", MsgBoxStyle.Exclamation, "STACK")
                Exit Sub
            End If

            If TextBox_TAM.Text = "" Then
                MsgBox("TAMを入力してください。", MsgBoxStyle.Exclamation, "TAM")
                Exit Sub
            End If

            If TextBox_TMC.Text = "" Then
                MsgBox("TMCを入力してください。", MsgBoxStyle.Exclamation, "TMC")
                Exit Sub
            End If

        End If

        Dim i As Integer


        'チェックボックスを配列に入れる
        Dim CkBx() As CheckBox = {CkBox_出力_リスト1, CkBox_出力_リスト2}

        ' Index 0 accumulates the total rows to export, and indexes 1 and 2 hold the row counts of
        ' Form1.リスト(0) and (1), so CkBx(i) pairs with Gyousuu(i + 1). In text mode the total
        ' becomes the progress maximum and the percentage divisor.
        Dim Gyousuu() As Integer = {0, Form1.リスト(0).Items.Count, Form1.リスト(1).Items.Count}
        Dim Page_Count As Integer

        '全体の行数を求める

        'TXT形式の場合
        If RB_TXT形式.Checked = True Then

            For i = 0 To 1

                If CkBx(i).Checked Then Gyousuu(0) = Gyousuu(0) + Gyousuu(i + 1)

            Next

        Else

            ' Binary mode adds both counts regardless of the checkboxes, since the output-list
            ' group is disabled in that mode and the byte copy decides inclusion from each list's
            ' length.
            For i = 0 To 1

                Gyousuu(0) = Gyousuu(0) + Gyousuu(i + 1)

            Next

        End If


        Dim 文字列A As String = ""          'リスト番号
        Dim 文字列B As String = ""          'データ
        Dim 文字列C As String = ""          'ラベル
        Dim 文字列D As String = ""          '命令
        Dim コメント文 As String = ""          'コメント

        ' Counts rows written so far, starting at 1 so the percentage computed right after a write
        ' includes that row.
        Page_Count = 1

        'ダイアログボックスにタイトルを設定する
        SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"

        '拡張子を自動的に付ける設定にする
        SaveFileDialog1.AddExtension = True

        'TXT形式か？
        If RB_TXT形式.Checked = True Then

            'ダイアログボックスのファイル名を設定
            SaveFileDialog1.FileName = "[GBZ80C-DIS] " & System.IO.Path.GetFileNameWithoutExtension(System.IO.Path.GetFileName(Form1.TextBox_ファイル名.Text))

            '表示するフィルタを設定する
            SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"

        Else

            ' Binary names drop the text prefix; the .gbs filter is offered only when the header
            ' will be written, otherwise .bin.
            If CB_ヘッダあり.Checked Then

                'ダイアログボックスのファイル名を設定
                SaveFileDialog1.FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TextBox_ファイル名.Text)

                '表示するフィルタを設定する
                SaveFileDialog1.Filter = "ファイル(*.gbs)|*.gbs"

            Else

                'ダイアログボックスのファイル名を設定
                SaveFileDialog1.FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TextBox_ファイル名.Text)

                '表示するフィルタを設定する
                SaveFileDialog1.Filter = "ファイル(*.bin)|*.bin"

            End If

        End If

        ' Nothing is written if the dialog is cancelled; the format is read again from the radio
        ' buttons after the dialog closes.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            'TXT形式か？
            If RB_TXT形式.Checked = True Then

                ' The maximum is the row total from above, so one PerformStep per written line
                ' fills the bar on the last line.
                ProgressBar1.Value = 0
                ProgressBar1.Minimum = 0
                ProgressBar1.Maximum = Gyousuu(0)

                Lbl_プログレス.Text = "0%"

                'ログ出力できるようになったら外すべき
                System.Windows.Forms.Application.DoEvents()

                'ファイル出力する
                Dim sw As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))

                ' List 1 is written before list 2 into the same file, and any unchecked list is
                ' skipped.
                For i = 0 To 1

                    'チェックされているかどうか
                    If CkBx(i).Checked Then

                        ' Each row supplies five subitems: address, bytes, label, instruction and
                        ' comment. Example: address "1A" becomes "001A :" plus a tab; bytes "CD 01
                        ' 00" (8 characters) get one tab while "3E 05" gets two, so the label
                        ' column lines up.
                        For Each rLstItm As ListViewItem In Form1.リスト(i).Items
                            '値を出す

                            '印字する文字の整形 ************************************************************************
                            '0000 :    -- 3letter1letter2letterの文字列を7文字にする
                            文字列A = rLstItm.SubItems(0).Text.PadLeft(4, "0"c) & " :" & Convert.ToChar(9)

                            'CD 01 00 - 8文字以上なら後ろにタブをつけない
                            If rLstItm.SubItems(1).Text.Length >= 8 Then
                                文字列B = rLstItm.SubItems(1).Text & Convert.ToChar(9)
                            Else
                                文字列B = rLstItm.SubItems(1).Text & Convert.ToChar(9) & Convert.ToChar(9)
                            End If

                            'label:
                            文字列C = rLstItm.SubItems(2).Text & Convert.ToChar(9)

                            '命令    -- 8文字以上なら後ろにタブをつけない
                            If rLstItm.SubItems(3).Text.Length >= 8 Then
                                文字列D = rLstItm.SubItems(3).Text & Convert.ToChar(9)
                            Else
                                文字列D = rLstItm.SubItems(3).Text & Convert.ToChar(9) & Convert.ToChar(9)
                            End If

                            '; コメント
                            コメント文 = "; " & rLstItm.SubItems(4).Text
                            '印字する文字の整形 ************************************************************************
                            'テキストに直接そのまま．
                            sw.WriteLine(文字列A & 文字列B & 文字列C & 文字列D & コメント文)

                            ProgressBar1.Step = 1
                            ProgressBar1.PerformStep()
                            ' Page_Count / Gyousuu(0) is the fraction of rows written, truncated
                            ' by Int; e.g. row 50 of 200 gives "25%", and the last row gives
                            ' "100%".
                            Lbl_プログレス.Text = Int(100 * (Page_Count / Gyousuu(0))) & "%"

                            Page_Count = Page_Count + 1

                        Next

                    End If

                Next

                '後始末
                sw.Close()

            ElseIf RB_BIN形式.Checked = True Then

                ' ROMAd is each list's first index into Form1.ArDataPCE, Length is its byte count,
                ' and StartAd2 is the offset in the output where list data begins.
                Dim ROMAd1, Length1, StartAd2, ROMAd2, Length2 As Integer

                ' The binary output is one block write, so the bar uses a fixed 0 to 100 scale and
                ' jumps to the end after the write.
                ProgressBar1.Value = 0
                ProgressBar1.Minimum = 0
                ProgressBar1.Maximum = 100

                Lbl_プログレス.Text = "0%"

                'スタートアドレス
                ROMAd1 = Form1.ROMアドレス_リスト別(0)
                ROMAd2 = Form1.ROMアドレス_リスト別(1)
                Length1 = Form1.レングス_リスト別(0)
                Length2 = Form1.レングス_リスト別(1)

                ' A list with zero rows is forced to address 0 and length 0, so it takes no space
                ' in the buffer and its copy loop is skipped.
                If Gyousuu(1) = 0 Then '0行なら
                    ROMAd1 = 0
                    Length1 = 0
                Else
                    ROMAd1 = Form1.ROMアドレス_リスト別(0)
                    Length1 = Form1.レングス_リスト別(0)
                End If

                If Gyousuu(2) = 0 Then '0行なら
                    ROMAd2 = 0
                    Length2 = 0
                Else
                    ROMAd2 = Form1.ROMアドレス_リスト別(1)
                    Length2 = Form1.レングス_リスト別(1)
                End If

                ' Zero means no header: list data starts at the first byte of the file.
                StartAd2 = 0

                ' The buffer holds list 1 and list 2 back to back; e.g. lengths 256 and 128 give
                ' indexes 0 to 383. With both lengths 0 the upper bound is -1, the array is empty,
                ' and an empty file is written.
                Dim ArData(0 To (Length1 + Length2) - 1) As Byte


                'gbs のヘッダがついているか？
                If CB_ヘッダあり.Checked Then
                    'オフセットの設定
                    StartAd2 = 112

                    'レングスを再定義
                    ReDim ArData((StartAd2 + Length1 + Length2) - 1)

                    ' The ReDim above enlarges the buffer by 112 zeroed bytes that precede the
                    ' list data. Each 16-bit field is left-padded to four hex digits and split in
                    ' two; e.g. LOAD "400" becomes "0400", giving high 04 and low 00.
                    Dim 曲数, ロードH, ロードL, INITH, INITL, PLAYH, PLAYL, スタックH, スタックL, タマ, タイマ As Integer

                    曲数 = Convert.ToInt32(TextBox_曲数.Text, 16)
                    ロードH = Convert.ToInt32(TextBox_LOAD.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                    ロードL = Convert.ToInt32(TextBox_LOAD.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                    INITH = Convert.ToInt32(TextBox_INIT.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                    INITL = Convert.ToInt32(TextBox_INIT.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                    PLAYH = Convert.ToInt32(TextBox_PLAY.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                    PLAYL = Convert.ToInt32(TextBox_PLAY.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                    スタックH = Convert.ToInt32(TextBox_STACK.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                    スタックL = Convert.ToInt32(TextBox_STACK.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                    タマ = Convert.ToInt32(TextBox_TAM.Text, 16)
                    タイマ = Convert.ToInt32(TextBox_TMC.Text, 16)

                    'ヘッダを入れる
                    '00〜05
                    ArData(0) = &H47 '"GBS"
                    ArData(1) = &H42
                    ArData(2) = &H53
                    ArData(3) = 1 'バージョン
                    '06〜13
                    ArData(4) = 曲数
                    ' 16-bit header fields are stored low byte first. Header bytes not assigned
                    ' here, including 5, stay 0 from array creation.
                    ArData(6) = ロードL
                    ArData(7) = ロードH 'ロードアドレス
                    ArData(8) = INITL
                    ArData(9) = INITH 'init 初期化を行うサブルーチンのアドレス
                    ArData(10) = PLAYL
                    ArData(11) = PLAYH 'play 演奏を行うサブルーチンのアドレス
                    ArData(12) = スタックL
                    ArData(13) = スタックH 'stack スタックの初期アドレス
                    '14〜15
                    ArData(14) = タマ 'タイマーが発生する間隔を決定する 16.742706 [ms] ×(256 - 値)
                    ArData(15) = タイマ 'TMCが0以外のときは、その値を単位秒とし、TAMで指定した間隔でタイマーが発生する
                    'その他0を入れておく

                End If

                'リスト1があるか？
                If Length1 = 0 Then
                Else

                    ' Copies the inclusive range ROMAd1 to ROMAd1 + Length1 - 1. Subtracting
                    ' ROMAd1 and adding StartAd2 places the first source byte at the first data
                    ' byte; e.g. with the header, ROMAd1 = 0x150 puts byte 0x150 at index 112.
                    For i = ROMAd1 To ROMAd1 + Length1 - 1

                        '謎に -1チェック ＋StartAdで その開始位置に移動（STARTADD分ずらす）
                        ArData(i + StartAd2 - ROMAd1) = Form1.ArDataPCE(i)

                    Next

                End If

                'リスト2があるか？
                If Length2 = 0 Then
                Else

                    ' List 2 follows directly after list 1, so Length1 is added to the target
                    ' index; e.g. with the header and Length1 = 256, byte ROMAd2 lands at index
                    ' 368.
                    For i = ROMAd2 To ROMAd2 + Length2 - 1

                        '謎に -1チェック ＋StartAdで その開始位置に移動（STARTADD分ずらす）
                        ArData(i + StartAd2 + Length1 - ROMAd2) = Form1.ArDataPCE(i)

                    Next

                End If

                'ストリームに書き込む
                Dim FName As String
                FName = SaveFileDialog1.FileName
                ' FileMode.Create replaces any existing file, and the whole buffer, header
                ' included, goes out in a single Write.
                Dim Fs As New System.IO.FileStream(FName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                Fs.Write(ArData, 0, ArData.Length)

                Fs.Close()

                ' A step of 100 on the 0 to 100 bar moves it from empty to full in one call.
                ProgressBar1.Step = 100
                ProgressBar1.PerformStep()
                Lbl_プログレス.Text = "100%"

            End If

        End If

    End Sub


    ''' <summary>
    ''' Binary mode disables the output-list group, since the byte copy ignores the list checkboxes.
    ''' It re-enables the header fields only if the header box is already ticked. Text mode disables
    ''' the header box and every header field and label.
    ''' </summary>
    Private Sub RB_BIN形式_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_BIN形式.CheckedChanged

        'BIN形式
        If RB_BIN形式.Checked Then

            CB_ヘッダあり.Enabled = True
            GB_出力リスト.Enabled = False

            '簡易ヘッダあり
            If CB_ヘッダあり.Checked Then

                TextBox_曲数.Enabled = True
                TextBox_LOAD.Enabled = True
                TextBox_INIT.Enabled = True
                TextBox_PLAY.Enabled = True
                TextBox_STACK.Enabled = True
                TextBox_TAM.Enabled = True
                TextBox_TMC.Enabled = True

                Label_曲数.Enabled = True
                Label_LOAD.Enabled = True
                Label_INIT.Enabled = True
                Label_PLAY.Enabled = True
                Label_STACK.Enabled = True
                Label_TAM.Enabled = True
                Label_TMC.Enabled = True

            End If

        Else 'TXT形式

            CB_ヘッダあり.Enabled = False
            GB_出力リスト.Enabled = True

            'BIN形式でなければ，簡易ヘッダーマーカを無効
            TextBox_曲数.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_INIT.Enabled = False
            TextBox_PLAY.Enabled = False
            TextBox_STACK.Enabled = False
            TextBox_TAM.Enabled = False
            TextBox_TMC.Enabled = False

            Label_曲数.Enabled = False
            Label_LOAD.Enabled = False
            Label_INIT.Enabled = False
            Label_PLAY.Enabled = False
            Label_STACK.Enabled = False
            Label_TAM.Enabled = False
            Label_TMC.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Mirrors the header branch of the format handler, so the header fields stay editable only
    ''' while header output is selected.
    ''' </summary>
    Private Sub CB_ヘッダあり_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_ヘッダあり.CheckedChanged

        '簡易ヘッダあり
        If CB_ヘッダあり.Checked Then

            TextBox_曲数.Enabled = True
            TextBox_LOAD.Enabled = True
            TextBox_INIT.Enabled = True
            TextBox_PLAY.Enabled = True
            TextBox_STACK.Enabled = True
            TextBox_TAM.Enabled = True
            TextBox_TMC.Enabled = True

            Label_曲数.Enabled = True
            Label_LOAD.Enabled = True
            Label_INIT.Enabled = True
            Label_PLAY.Enabled = True
            Label_STACK.Enabled = True
            Label_TAM.Enabled = True
            Label_TMC.Enabled = True

        Else '簡易ヘッダなし

            TextBox_曲数.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_INIT.Enabled = False
            TextBox_PLAY.Enabled = False
            TextBox_STACK.Enabled = False
            TextBox_TAM.Enabled = False
            TextBox_TMC.Enabled = False

            Label_曲数.Enabled = False
            Label_LOAD.Enabled = False
            Label_INIT.Enabled = False
            Label_PLAY.Enabled = False
            Label_STACK.Enabled = False
            Label_TAM.Enabled = False
            Label_TMC.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Setting Handled discards the keystroke, so only 0 to 9, A to F in either case, and backspace
    ''' reach the box. The same handler serves all seven header fields.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_曲数.KeyPress, TextBox_LOAD.KeyPress, TextBox_PLAY.KeyPress, TextBox_INIT.KeyPress, TextBox_TMC.KeyPress, TextBox_TAM.KeyPress, TextBox_STACK.KeyPress

        '0から9と１６進数までを許可に
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And e.KeyChar <> "A"c And e.KeyChar <> "a"c And e.KeyChar <> "B"c And e.KeyChar <> "b"c And e.KeyChar <> "C"c And e.KeyChar <> "c"c And e.KeyChar <> "D"c And e.KeyChar <> "d"c And e.KeyChar <> "E"c And e.KeyChar <> "e"c And e.KeyChar <> "F"c And e.KeyChar <> "f"c And e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

End Class
