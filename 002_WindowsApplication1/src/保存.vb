''' <summary>
''' Lets the user pick which of nine lists held by Form1 to export, then writes each picked list to
''' its own Shift_JIS text file. On load it puts the nine checkboxes into an array, fills a label
''' table through リスト表示, disables boxes whose Form1 list is empty and labels each box from the table
''' row given by Form1.ROM_MODE. The output button checks that a list is picked and totals the
''' picked lists' item counts for the progress bar. After the save dialog it writes list index 8
''' first, then indices 0 to 7, and names each file after its checkbox label.
''' </summary>
Public Class 保存
    ''' <summary>
    ''' Ten slots, but only indices 0 to 8 are filled and used; index i pairs with Form1.リストビュー(i).
    ''' </summary>
    Dim チェックリスト(9) As CheckBox
    ''' <summary>
    ''' Label table indexed by (ROM_MODE, list index). Only rows 32, 33, 35, 48, 49, 50, 51, 53 and
    ''' 58 get values, so for any other mode the box text is Nothing. A mode above 58 would be out
    ''' of range.
    ''' </summary>
    Dim チェックリスト表示(58, 8) As String

    ''' <summary>
    ''' The table must be filled before the loop below reads it, so リスト表示 runs right after the array
    ''' is set up.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        '初期化
        チェックリスト(0) = CB_LIST1
        チェックリスト(1) = CB_LIST2
        チェックリスト(2) = CB_LIST3
        チェックリスト(3) = CB_LIST4
        チェックリスト(4) = CB_LIST5
        チェックリスト(5) = CB_LIST6
        チェックリスト(6) = CB_LIST7
        チェックリスト(7) = CB_LIST8
        チェックリスト(8) = CB_LIST9

        'リスト表示初期化
        リスト表示()

        For i = 0 To 8
            ' An empty list cannot be picked, which keeps it out of the progress total.
            If Form1.リストビュー(i).Items.Count = 0 Then
                チェックリスト(i).Checked = False
                チェックリスト(i).Enabled = False
            End If
            チェックリスト(i).Text = チェックリスト表示(Form1.ROM_MODE, i)
        Next

    End Sub

    Private Sub Btn_出力_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_出力.Click
        Try
            'リストチェック
            Dim chk As Integer = 0
            ' CInt(True) is -1 in VB, so chk ends as minus the number of checked boxes: two
            ' checked gives -2. Only the none-checked case leaves 0.
            For x As Integer = 0 To 8
                chk += CInt(チェックリスト(x).Checked)
            Next

            If chk = 0 Then 'リスト選択チェック
                MsgBox("保存するリストを選択してください。", MsgBoxStyle.Exclamation, "リスト選択")
                ' Finally still runs on this early exit and re-enables the form.
                Exit Sub
            End If

            '作業用変数の初期化
            Dim aryゲージ(9) As Integer
            ' Slot 0 becomes the grand total; slot i+1 holds the item count of list i.
            aryゲージ(0) = 0
            aryゲージ(1) = Form1.リストビュー(0).Items.Count
            aryゲージ(2) = Form1.リストビュー(1).Items.Count
            aryゲージ(3) = Form1.リストビュー(2).Items.Count
            aryゲージ(4) = Form1.リストビュー(3).Items.Count
            aryゲージ(5) = Form1.リストビュー(4).Items.Count
            aryゲージ(6) = Form1.リストビュー(5).Items.Count
            aryゲージ(7) = Form1.リストビュー(6).Items.Count
            aryゲージ(8) = Form1.リストビュー(7).Items.Count
            aryゲージ(9) = Form1.リストビュー(8).Items.Count

            '選択しているリストのカウント
            Dim i As Integer
            ' For example, lists 0 and 8 checked with 10 and 5 items give aryゲージ(0) = 15, the
            ' progress bar maximum.
            For i = 0 To 8
                If チェックリスト(i).Checked Then
                    aryゲージ(0) += aryゲージ(i + 1)
                End If
            Next

            Dim ln1, ln2, ln3, ln4, m As String
            ln1 = ""
            ln2 = ""
            ln3 = ""
            ln4 = ""
            m = ""
            ' Running item counter shared by all files, so the percentage rises across the whole
            ' export rather than restarting per file.
            Dim j As Integer = 1
            '保存ファイルネームボックスを開く
            SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
            ' The default name is the NES file box's name without its extension.
            SaveFileDialog1.FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text)
            SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"
            ' On cancel nothing is written and the form is left as it was.
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                '保存ファイルネーム
                Dim hd As String = System.IO.Path.GetFileName(SaveFileDialog1.FileName)
                '保存ファイルディレクトリ
                Dim hd2 As String = System.IO.Path.GetDirectoryName(SaveFileDialog1.FileName)
                'プログレスバーの初期化
                ProgressBar1.Value = 0
                ProgressBar1.Minimum = 0
                ProgressBar1.Maximum = aryゲージ(0)

                Lbl_プログレス.Text = "0%"
                ' The form is disabled during the write so checkboxes and the button cannot change
                ' mid-export; DoEvents below still lets it repaint.
                Me.Enabled = False
                ' List index 8 is written before the others, and its file name goes through
                ' Replace because its label in the filled modes contains a colon, which Windows
                ' file names reject.
                If チェックリスト(8).Checked Then
                    ' The file is written as dir\[label] name using code page 932 (Shift_JIS);
                    ' False overwrites any existing file.
                    Dim k As New System.IO.StreamWriter(hd2 & "\[" & チェックリスト(8).Text.Replace(":", "_") & "] " & hd, False, System.Text.Encoding.GetEncoding(932))
                    Dim it As ListViewItem
                    For Each it In Form1.リストビュー(8).Items
                        ' Column 0 is zero-padded to four characters, e.g. "5" becomes "0005",
                        ' followed by two spaces.
                        ln1 = it.SubItems(0).Text.PadLeft(4, "0"c) & "  "
                        ' Text of 8 or more characters gets one tab and shorter text gets two, to
                        ' keep the next column aligned at 8-character tab stops.
                        If it.SubItems(1).Text.Length >= 8 Then
                            ln2 = it.SubItems(1).Text & vbTab
                        Else
                            ln2 = it.SubItems(1).Text & vbTab & vbTab
                        End If
                        ln3 = it.SubItems(2).Text & vbTab
                        If it.SubItems(3).Text.Length >= 8 Then
                            ln4 = it.SubItems(3).Text & vbTab
                        Else
                            ln4 = it.SubItems(3).Text & vbTab & vbTab
                        End If
                        ' Column 4 is written as a trailing "; " comment.
                        m = "; " & it.SubItems(4).Text
                        k.WriteLine(ln1 & ln2 & ln3 & ln4 & m)
                        ProgressBar1.Step = 1
                        ProgressBar1.PerformStep()
                        ' Int truncates: on item 3 of 15, 100 * 3 / 15 gives 20%; the last item
                        ' reaches exactly 100%.
                        Lbl_プログレス.Text = Int(100 * (j / aryゲージ(0))) & "%"
                        j += 1
                        ' Lets the progress bar and label repaint while the loop runs on the UI
                        ' thread.
                        Application.DoEvents()
                    Next
                    k.Close()
                End If
                ' Remaining lists 0 to 7 go in index order, each to its own file; their labels are
                ' used in the file name unchanged.
                For i = 0 To 7
                    If チェックリスト(i).Checked Then
                        ' Same naming, encoding and line layout as the list 8 file above.
                        Dim k As New System.IO.StreamWriter(hd2 & "\[" & チェックリスト(i).Text & "] " & hd, False, System.Text.Encoding.GetEncoding(932))
                        Dim it As ListViewItem
                        For Each it In Form1.リストビュー(i).Items
                            ln1 = it.SubItems(0).Text.PadLeft(4, "0"c) & "  "
                            If it.SubItems(1).Text.Length >= 8 Then
                                ln2 = it.SubItems(1).Text & vbTab
                            Else
                                ln2 = it.SubItems(1).Text & vbTab & vbTab
                            End If
                            ln3 = it.SubItems(2).Text & vbTab
                            If it.SubItems(3).Text.Length >= 8 Then
                                ln4 = it.SubItems(3).Text & vbTab
                            Else
                                ln4 = it.SubItems(3).Text & vbTab & vbTab
                            End If
                            m = "; " & it.SubItems(4).Text
                            k.WriteLine(ln1 & ln2 & ln3 & ln4 & m)
                            ProgressBar1.Step = 1
                            ProgressBar1.PerformStep()
                            Lbl_プログレス.Text = Int(100 * (j / aryゲージ(0))) & "%"
                            j += 1
                            Application.DoEvents()
                        Next
                        k.Close()
                    End If
                Next
            End If
        Catch ex As Exception  '例外エラー
            ' Any failure in dialog, file or list access ends the whole export with this one
            ' message.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR30]", MsgBoxStyle.Critical, "エラー")
            Exit Sub
        Finally
            ' Runs on success, error or early exit, so the form is never left disabled.
            Me.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Fills only the mode rows that have labels, nine per row, one for each checkbox. Labels
    ''' marked "-----" still fill a slot so every box in those rows gets text.
    ''' </summary>
    Public Sub リスト表示()
        チェックリスト表示(32, 0) = "L1 00-0F"
        チェックリスト表示(32, 1) = "L2 10-1F"
        チェックリスト表示(32, 2) = "L3 20-2F"
        チェックリスト表示(32, 3) = "L4 30-3F"
        チェックリスト表示(32, 4) = "L5 40-4F"
        チェックリスト表示(32, 5) = "L6 50-5F"
        チェックリスト表示(32, 6) = "L7 60-6F"
        チェックリスト表示(32, 7) = "L8 70-7F"
        チェックリスト表示(32, 8) = "L9 -----"
        チェックリスト表示(48, 0) = "L1 80-8F"
        チェックリスト表示(48, 1) = "L2 90-9F"
        チェックリスト表示(48, 2) = "L3 A0-AF"
        チェックリスト表示(48, 3) = "L4 B0-BF"
        チェックリスト表示(48, 4) = "L5 C0-CF"
        チェックリスト表示(48, 5) = "L6 D0-DF"
        チェックリスト表示(48, 6) = "L7 E0-EF"
        チェックリスト表示(48, 7) = "L8 F0-FF"
        チェックリスト表示(48, 8) = "L9 00:8000"

        チェックリスト表示(33, 0) = "L1 00-0F"
        チェックリスト表示(33, 1) = "L2 10-1F"
        チェックリスト表示(33, 2) = "L3 20-2F"
        チェックリスト表示(33, 3) = "L4 30-3F"
        チェックリスト表示(33, 4) = "L5 40-4F"
        チェックリスト表示(33, 5) = "L6 50-5F"
        チェックリスト表示(33, 6) = "L7 60-6F"
        チェックリスト表示(33, 7) = "L8 70-7F"
        チェックリスト表示(33, 8) = "L9 -----"
        チェックリスト表示(49, 0) = "L1 80-8F"
        チェックリスト表示(49, 1) = "L2 90-9F"
        チェックリスト表示(49, 2) = "L3 A0-AF"
        チェックリスト表示(49, 3) = "L4 B0-BF"
        チェックリスト表示(49, 4) = "L5 C0-CF"
        チェックリスト表示(49, 5) = "L6 D0-DF"
        チェックリスト表示(49, 6) = "L7 E0-EF"
        チェックリスト表示(49, 7) = "L8 F0-FF"
        チェックリスト表示(49, 8) = "L9 00:8000"

        チェックリスト表示(35, 0) = "L1 00-0F"
        チェックリスト表示(35, 1) = "L2 10-1F"
        チェックリスト表示(35, 2) = "L3 20-2F"
        チェックリスト表示(35, 3) = "L4 30-3F"
        チェックリスト表示(35, 4) = "L5 80-8F"
        チェックリスト表示(35, 5) = "L6 90-9F"
        チェックリスト表示(35, 6) = "L7 A0-AF"
        チェックリスト表示(35, 7) = "L8 B0-BF"
        チェックリスト表示(35, 8) = "L9 -----"
        チェックリスト表示(51, 0) = "L1 C0-CF"
        チェックリスト表示(51, 1) = "L2 D0-DF"
        チェックリスト表示(51, 2) = "L3 E0-EF"
        チェックリスト表示(51, 3) = "L4 F0-FF"
        チェックリスト表示(51, 4) = "L5 -----"
        チェックリスト表示(51, 5) = "L6 -----"
        チェックリスト表示(51, 6) = "L7 -----"
        チェックリスト表示(51, 7) = "L8 -----"
        チェックリスト表示(51, 8) = "L9 00:8000"

        チェックリスト表示(50, 0) = "L1 C0-CF"
        チェックリスト表示(50, 1) = "L2 D0-DF"
        チェックリスト表示(50, 2) = "L3 E0-EF"
        チェックリスト表示(50, 3) = "L4 F0-FF"
        チェックリスト表示(50, 4) = "L5 -----"
        チェックリスト表示(50, 5) = "L6 -----"
        チェックリスト表示(50, 6) = "L7 -----"
        チェックリスト表示(50, 7) = "L8 -----"
        チェックリスト表示(50, 8) = "L9 00:8000"
        チェックリスト表示(58, 0) = "L1 80-8F"
        チェックリスト表示(58, 1) = "L2 90-9F"
        チェックリスト表示(58, 2) = "L3 A0-AF"
        チェックリスト表示(58, 3) = "L4 B0-BF"
        チェックリスト表示(58, 4) = "L5 C0-CF"
        チェックリスト表示(58, 5) = "L6 D0-DF"
        チェックリスト表示(58, 6) = "L7 E0-EF"
        チェックリスト表示(58, 7) = "L8 F0-FF"
        チェックリスト表示(58, 8) = "L9 00:8000"

        チェックリスト表示(53, 0) = "L1 40-4F"
        チェックリスト表示(53, 1) = "L2 50-5F"
        チェックリスト表示(53, 2) = "L3 60-6F"
        チェックリスト表示(53, 3) = "L4 70-7F"
        チェックリスト表示(53, 4) = "L5 C0-CF"
        チェックリスト表示(53, 5) = "L6 D0-DF"
        チェックリスト表示(53, 6) = "L7 E0-EF"
        チェックリスト表示(53, 7) = "L8 F0-FF"
        チェックリスト表示(53, 8) = "L9 00:8000"
    End Sub
End Class
