''' <summary>
''' Dialog that writes Form1's three disassembly lists either as a tab-aligned text listing or as
''' one binary image of the source bytes behind those lists, optionally prefixed with a 16-byte
''' header built from seven hexadecimal fields. On load, the list checkboxes are enabled according
''' to which lists are non-empty. The radio and header checkbox handlers switch between the text
''' options (list selection) and the binary options (header fields). The save button handler
''' validates the input, asks for a file name and then takes one of two output paths. The hex fields
''' accept only hex digits and backspace as typed keys.
''' </summary>
Public Class 保存

    ''' <summary>
    ''' Each list that has no rows gets its checkbox unticked and disabled, so an empty list can
    ''' never be picked for text output; lists with rows start ticked.
    ''' </summary>
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Form1.ListView_リスト1_アセンブラ表示.Items.Count = 0 Then
            With CkBox_出力_リスト1
                .Checked = False              '디스어셈블 결과가 전무하다면
                .Enabled = False
            End With
        Else
            With CkBox_出力_リスト1
                .Checked = True               '디스어셈블 결과가 있으면
            End With
        End If

        If Form1.ListView_リスト2_アセンブラ表示.Items.Count = 0 Then
            With CkBox_出力_リスト2
                .Checked = False
                .Enabled = False
            End With
        Else
            With CkBox_出力_リスト2
                .Checked = True
            End With
        End If

        If Form1.ListView_リスト3_アセンブラ表示.Items.Count = 0 Then
            With CkBox_出力_リスト3
                .Checked = False
                .Enabled = False
            End With
        Else
            With CkBox_出力_リスト3
                .Checked = True
            End With
        End If

        ' With no list available the save button is disabled, so the click handler never runs
        ' against three empty lists.
        If (CkBox_出力_リスト1.Enabled = False) And (CkBox_出力_リスト2.Enabled = False) And (CkBox_出力_リスト3.Enabled = False) Then
            'リスト選択で選択可能なリストが全くない場合(0個ならば)
            Btn_保存.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Validates the selection and the header fields, counts the rows to write, and then writes
    ''' text or binary. Any exception in these steps, including a failed file write or a header
    ''' value that does not fit a byte, is caught at the end and reported in one generic error box.
    ''' </summary>
    Private Sub Btn_保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_保存.Click

        Try

            'リスト選択確定
            If (CkBox_出力_リスト1.Checked = False) And (CkBox_出力_リスト2.Checked = False) And (CkBox_出力_リスト3.Checked = False) Then
                MsgBox("出力リストを選択してください。", MsgBoxStyle.Exclamation, "リスト選択")
                Exit Sub
            End If

            ' The header fields are only required while the header box is ticked; the first empty
            ' field found stops the save with its own message.
            If CB_ヘッダあり.Checked = True Then
                If TextBox_LOAD.Text = "" Then
                    MsgBox("LOADを入力してください。", MsgBoxStyle.Exclamation, "LOAD")
                    Exit Sub
                ElseIf TextBox_INIT.Text = "" Then
                    MsgBox("INITを入力してください。", MsgBoxStyle.Exclamation, "INIT")
                    Exit Sub
                ElseIf TextBox_PLAY.Text = "" Then
                    MsgBox("PLAYを入力してください。", MsgBoxStyle.Exclamation, "PLAY")
                    Exit Sub
                ElseIf TextBox_SIZE.Text = "" Then
                    MsgBox("SIZEを入力してください。", MsgBoxStyle.Exclamation, "SIZE")
                    Exit Sub
                ElseIf TextBox_開始BANK.Text = "" Then
                    MsgBox("S-BANKを入力してください。", MsgBoxStyle.Exclamation, "S-BANK")
                    Exit Sub
                ElseIf TextBox_BANK数.Text = "" Then
                    MsgBox("BANK数を入力してください。", MsgBoxStyle.Exclamation, "BANK数")
                    Exit Sub
                ElseIf TextBox_SOUND.Text = "" Then
                    MsgBox("SOUNDを入力してください。", MsgBoxStyle.Exclamation, "SOUND")
                    Exit Sub
                End If
            End If

            ' The checkbox array and the count array line up so that checkbox i belongs to list i
            ' and its row count sits at アイテム数(i + 1).
            Dim 出力リストCKBox As CheckBox() = New CheckBox(2) {CkBox_出力_リスト1, CkBox_出力_リスト2, CkBox_出力_リスト3}
            ' Slot 0 holds the total rows to output and becomes the progress bar maximum; slots 1
            ' to 3 hold each list's row count and are reused by the binary path to detect empty
            ' lists.
            Dim アイテム数(3) As Integer
            アイテム数(0) = 0
            アイテム数(1) = Form1.リスト(0).Items.Count
            アイテム数(2) = Form1.リスト(1).Items.Count
            アイテム数(3) = Form1.リスト(2).Items.Count

            '保存するTXTファイルに書き込む行数を計算する。
            If RB_TXT形式.Checked = True Then
                ' Text mode adds only the ticked lists. For example, ticked lists of 120 and 30
                ' rows give a total of 150.
                For Counter2 As Integer = 0 To 2
                    If 出力リストCKBox(Counter2).Checked = True Then
                        アイテム数(0) = アイテム数(0) + アイテム数(Counter2 + 1)   '保存するリスト数を計算。
                    End If
                Next
            Else
                ' Binary mode adds every list whatever the checkboxes show, because the list group
                ' box is disabled while binary is selected.
                For Counter2 As Integer = 0 To 2
                    アイテム数(0) = アイテム数(0) + アイテム数(Counter2 + 1)   'BINの場合はチェックBOXは無視で、全てのリストデータを出力。
                Next
            End If

            Dim 出力1 As String
            Dim 出力2 As String
            Dim 出力3 As String
            Dim 出力4 As String
            Dim 出力5 As String

            Dim No As Integer

            出力1 = ""
            出力2 = ""
            出力3 = ""
            出力4 = ""
            出力5 = ""

            ' The row counter starts at 1 so that after the last row is written it equals the
            ' total and the label reads 100%.
            No = 1

            SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
            SaveFileDialog1.AddExtension = True
            ' Text output gets a fixed prefix before the loaded file's base name. Binary output
            ' gets the bare base name, with a .kss filter when a header is written and .bin
            ' otherwise.
            If RB_TXT形式.Checked = True Then
                SaveFileDialog1.FileName = "[SMSZ80-DIS] " & System.IO.Path.GetFileNameWithoutExtension(System.IO.Path.GetFileName(Form1.TextBox_ファイル名.Text))
                SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"
            Else
                If CB_ヘッダあり.Checked = True Then
                    SaveFileDialog1.FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TextBox_ファイル名.Text)
                    SaveFileDialog1.Filter = "ファイル(*.kss)|*.kss"
                Else
                    SaveFileDialog1.FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TextBox_ファイル名.Text)
                    SaveFileDialog1.Filter = "ファイル(*.bin)|*.bin"
                End If
            End If
            ' Cancelling the dialog ends the handler and writes nothing.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                If RB_TXT形式.Checked = True Then
                    ' Application.DoEvents lets the reset bar and label repaint before the
                    ' synchronous write loop starts.
                    ProgressBar1.Value = 0
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = アイテム数(0)
                    Lbl_プログレス.Text = "0%"
                    Application.DoEvents()

                    ' The listing is written in code page 932 and overwrites any existing file.
                    Dim SW As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))

                    For Counter1 As Integer = 0 To 2
                        If 出力リストCKBox(Counter1).Checked = True Then
                            For Each IL As ListViewItem In Form1.リスト(Counter1).Items
                                出力1 = IL.SubItems(0).Text.PadLeft(4, "0"c) & " :" & vbTab
                                ' Columns shorter than 8 characters get a second tab so the next
                                ' column lines up. For example, "3E 10" becomes "3E 10\t\t", while
                                ' "C3 00 40 00" gets one tab. The address column is zero-padded to
                                ' four characters, so "12A" becomes "012A :" followed by a tab.
                                If IL.SubItems(1).Text.Length >= 8 Then
                                    出力2 = IL.SubItems(1).Text & vbTab
                                Else
                                    出力2 = IL.SubItems(1).Text & vbTab & vbTab
                                End If
                                出力3 = IL.SubItems(2).Text & vbTab
                                ' The same one-or-two-tab rule is applied to the fourth column.
                                ' The fifth column is written as a trailing "; " comment.
                                If IL.SubItems(3).Text.Length >= 8 Then
                                    出力4 = IL.SubItems(3).Text & vbTab
                                Else
                                    出力4 = IL.SubItems(3).Text & vbTab & vbTab
                                End If
                                出力5 = "; " & IL.SubItems(4).Text
                                ' Each row is written as a single line: address, the two
                                ' tab-padded columns, the third column, then the comment.
                                SW.WriteLine(出力1 & 出力2 & 出力3 & 出力4 & 出力5)

                                ProgressBar1.Step = 1
                                ProgressBar1.PerformStep()
                                ' The percentage is truncated. For example, with a total of 150,
                                ' row 1 shows Int(0.67) = 0%, row 75 shows 50%, and row 150 shows
                                ' 100%.
                                Lbl_プログレス.Text = CStr(Int(100 * (No / アイテム数(0)))) & "%"
                                No = No + 1

                            Next IL
                        End If
                    Next Counter1

                    ' Close flushes the buffered text to disk. An exception in the loop skips this
                    ' call and jumps to the Catch.
                    SW.Close()

                ElseIf RB_BIN形式.Checked = True Then

                    ' The binary image is built in memory and written in one call, so the bar only
                    ' moves from 0 to 100 at the end.
                    ProgressBar1.Value = 0
                    ProgressBar1.Minimum = 0
                    ProgressBar1.Maximum = 100
                    Lbl_プログレス.Text = "0%"

                    '****************ここからバイナリ形式保存コード
                    '各リストの先頭ROMアドレスを読み込む
                    Dim S1 As Integer = Form1.ROMアドレス_リスト別(0)
                    Dim S2 As Integer = Form1.ROMアドレス_リスト別(1)
                    Dim S3 As Integer = Form1.ROMアドレス_リスト別(2)
                    '各リストのレングスを読み込む
                    Dim L1 As Integer = Form1.レングス_リスト別(0)
                    Dim L2 As Integer = Form1.レングス_リスト別(1)
                    Dim L3 As Integer = Form1.レングス_リスト別(2)

                    ' A list with no rows contributes start 0 and length 0, so its copy loop is
                    ' skipped and it takes no space in the image.
                    If アイテム数(1) = 0 Then
                        S1 = 0 : L1 = 0
                    Else
                        S1 = Form1.ROMアドレス_リスト別(0)
                        L1 = Form1.レングス_リスト別(0)
                    End If
                    If アイテム数(2) = 0 Then
                        S2 = 0 : L2 = 0
                    Else
                        S2 = Form1.ROMアドレス_リスト別(1)
                        L2 = Form1.レングス_リスト別(1)
                    End If
                    If アイテム数(3) = 0 Then
                        S3 = 0 : L3 = 0
                    Else
                        S3 = Form1.ROMアドレス_リスト別(2)
                        L3 = Form1.レングス_リスト別(2)
                    End If
                    '3つのリストのデータを抽出して連結する変数
                    Dim ヘッダサイズ As Integer = 0
                    ' The buffer holds exactly the three lengths one after another. If all are 0
                    ' and no header is written, the array is empty and an empty file results.
                    Dim DisCode(L1 + L2 + L3 - 1) As Byte
                    If CB_ヘッダあり.Checked = True Then
                        ヘッダサイズ = 16
                        '追加LOAD、INIT、PLAY、SIZE、S-BANK、NO-BANK、
                        ReDim DisCode((ヘッダサイズ + L1 + L2 + L3) - 1)
                        ' Each 16-bit field is left-padded to four hex digits and split into high
                        ' and low bytes. For example, "C000" gives C0 and 00, and "80" becomes
                        ' "0080", giving 00 and 80. Only the first four characters are read.
                        Dim LOADhh As Integer = Convert.ToInt32(TextBox_LOAD.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                        Dim LOADll As Integer = Convert.ToInt32(TextBox_LOAD.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                        Dim SIZEhh As Integer = Convert.ToInt32(TextBox_SIZE.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                        Dim SIZEll As Integer = Convert.ToInt32(TextBox_SIZE.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                        Dim INIThh As Integer = Convert.ToInt32(TextBox_INIT.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                        Dim INITll As Integer = Convert.ToInt32(TextBox_INIT.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                        Dim PLAYhh As Integer = Convert.ToInt32(TextBox_PLAY.Text.PadLeft(4, "0"c).Substring(0, 2), 16)
                        Dim PLAYll As Integer = Convert.ToInt32(TextBox_PLAY.Text.PadLeft(4, "0"c).Substring(2, 2), 16)
                        ' These three fields are converted whole; a value above FF overflows when
                        ' stored into the byte array, and the Catch then reports the generic
                        ' error.
                        Dim S_BANK As Integer = Convert.ToInt32(TextBox_開始BANK.Text, 16)
                        Dim BANK数 As Integer = Convert.ToInt32(TextBox_BANK数.Text, 16)
                        Dim SOUND As Integer = Convert.ToInt32(TextBox_SOUND.Text, 16)

                        'K
                        'S
                        'C
                        'C
                        'LOADll
                        'LOADhh
                        'SIZEll
                        'SIZEhh
                        'INITll
                        'INIThh
                        'PLAYll
                        'PLAYhh
                        'S-BANK
                        'BANK数
                        'SOUND

                        DisCode(0) = &H4B
                        DisCode(1) = &H53
                        DisCode(2) = &H43
                        DisCode(3) = &H43
                        ' The 16-bit fields are stored low byte first, followed by the three
                        ' single-byte fields. Index 14 is not assigned, so it keeps the array's
                        ' initial zero.
                        DisCode(4) = LOADll
                        DisCode(5) = LOADhh
                        DisCode(6) = SIZEll
                        DisCode(7) = SIZEhh
                        DisCode(8) = INITll
                        DisCode(9) = INIThh
                        DisCode(10) = PLAYll
                        DisCode(11) = PLAYhh
                        DisCode(12) = S_BANK
                        DisCode(13) = BANK数
                        DisCode(15) = SOUND
                    End If

                    'リスト1の中から選択されたリスト内容を連結する
                    If L1 <> 0 Then
                        ' The source indexes S1 to S1+L1-1 in Form1.ArDataPCE map to buffer
                        ' positions that start right after the header.
                        For Counter1 As Integer = S1 To (S1 + L1 - 1)
                            DisCode(Counter1 + ヘッダサイズ - S1) = Form1.ArDataPCE(Counter1)
                        Next
                    End If
                    'リスト2の中から選択されたリスト内容を連結する
                    If L2 <> 0 Then
                        ' List 2's bytes follow the header and list 1's bytes. For example, with a
                        ' 16-byte header, L1 = &H100 and S2 = &H4000, source byte &H4000 lands at
                        ' &H4000 + 16 + &H100 - &H4000 = &H110.
                        For Counter1 As Integer = S2 To (S2 + L2 - 1)
                            DisCode(Counter1 + ヘッダサイズ + L1 - S2) = Form1.ArDataPCE(Counter1)
                        Next
                    End If
                    'リスト3の中から選択されたリスト内容を連結する
                    If L3 <> 0 Then
                        ' List 3 is placed after the header and the lengths of lists 1 and 2.
                        For Counter1 As Integer = S3 To (S3 + L3 - 1)
                            DisCode(Counter1 + ヘッダサイズ + L1 + L2 - S3) = Form1.ArDataPCE(Counter1)
                        Next
                    End If

                    'バイナリファイルを書き込む
                    Dim 保存ファイル As String = SaveFileDialog1.FileName
                    ' FileMode.Create truncates an existing file, so the file holds only the new
                    ' image.
                    Dim binaryFile As New System.IO.FileStream(保存ファイル, System.IO.FileMode.Create, System.IO.FileAccess.Write)
                    binaryFile.Write(DisCode, 0, DisCode.Length)
                    binaryFile.Close()

                    ProgressBar1.Step = 100
                    ProgressBar1.PerformStep()

                    Lbl_プログレス.Text = "100%"

                End If


            End If

        Catch ex As Exception
            ' Every failure in validation, conversion or writing ends here, so the partial output
            ' state, such as a half-written text file, is not cleaned up.
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "保存エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Entering binary mode disables list selection and enables the header checkbox; the header
    ''' fields are enabled only if that box is already ticked. Leaving binary mode disables the
    ''' header checkbox and all header fields and labels, and re-enables list selection.
    ''' </summary>
    Private Sub RB_BIN形式_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB_BIN形式.CheckedChanged

        If RB_BIN形式.Checked = True Then
            CB_ヘッダあり.Enabled = True
            GB_出力リスト.Enabled = False
            If CB_ヘッダあり.Checked = True Then
                TextBox_開始BANK.Enabled = True
                TextBox_LOAD.Enabled = True
                TextBox_INIT.Enabled = True
                TextBox_PLAY.Enabled = True
                TextBox_SIZE.Enabled = True
                TextBox_BANK数.Enabled = True
                TextBox_SOUND.Enabled = True
                Label_開始バンク.Enabled = True
                Label_LOAD.Enabled = True
                Label_INIT.Enabled = True
                Label_PLAY.Enabled = True
                Label_SIZE.Enabled = True
                Label_BANK数.Enabled = True
                Label_サウンド.Enabled = True
            End If
        Else
            CB_ヘッダあり.Enabled = False
            GB_出力リスト.Enabled = True
            TextBox_開始BANK.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_INIT.Enabled = False
            TextBox_PLAY.Enabled = False
            TextBox_SIZE.Enabled = False
            TextBox_BANK数.Enabled = False
            TextBox_SOUND.Enabled = False
            Label_開始バンク.Enabled = False
            Label_LOAD.Enabled = False
            Label_INIT.Enabled = False
            Label_PLAY.Enabled = False
            Label_SIZE.Enabled = False
            Label_BANK数.Enabled = False
            Label_サウンド.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the header state onto the seven header fields and their labels, so the fields can
    ''' only be edited while a header will be written.
    ''' </summary>
    Private Sub CB_ヘッダあり_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_ヘッダあり.CheckedChanged
        If CB_ヘッダあり.Checked = True Then
            TextBox_開始BANK.Enabled = True
            TextBox_LOAD.Enabled = True
            TextBox_INIT.Enabled = True
            TextBox_PLAY.Enabled = True
            TextBox_SIZE.Enabled = True
            TextBox_BANK数.Enabled = True
            TextBox_SOUND.Enabled = True
            Label_開始バンク.Enabled = True
            Label_LOAD.Enabled = True
            Label_INIT.Enabled = True
            Label_PLAY.Enabled = True
            Label_SIZE.Enabled = True
            Label_BANK数.Enabled = True
            Label_サウンド.Enabled = True
        Else
            TextBox_開始BANK.Enabled = False
            TextBox_LOAD.Enabled = False
            TextBox_INIT.Enabled = False
            TextBox_PLAY.Enabled = False
            TextBox_SIZE.Enabled = False
            TextBox_BANK数.Enabled = False
            TextBox_SOUND.Enabled = False
            Label_開始バンク.Enabled = False
            Label_LOAD.Enabled = False
            Label_INIT.Enabled = False
            Label_PLAY.Enabled = False
            Label_SIZE.Enabled = False
            Label_BANK数.Enabled = False
            Label_サウンド.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Filters typed characters for every header field at once; any key that is not a hex digit or
    ''' backspace is marked handled and never reaches the text box.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_開始BANK.KeyPress, TextBox_LOAD.KeyPress, _
        TextBox_INIT.KeyPress, TextBox_SIZE.KeyPress, TextBox_BANK数.KeyPress, TextBox_SOUND.KeyPress, TextBox_PLAY.KeyPress
        ' Digits pass by range and A to F by explicit case-insensitive comparisons, which matches
        ' what Convert.ToInt32 with base 16 accepts in the save handler.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And (e.KeyChar <> "A"c) And (e.KeyChar <> "a"c) And (e.KeyChar <> "B"c) And (e.KeyChar <> "b"c) And (e.KeyChar <> "C"c) And _
            (e.KeyChar <> "c"c) And (e.KeyChar <> "D"c) And (e.KeyChar <> "d"c) And (e.KeyChar <> "E"c) And (e.KeyChar <> "e"c) And (e.KeyChar <> "F"c) And (e.KeyChar <> "f"c) And _
            e.KeyChar <> (ChrW(System.Windows.Forms.Keys.Back)) Then
            e.Handled = True
        End If
    End Sub


End Class
