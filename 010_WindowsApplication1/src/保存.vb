' Writes the disassembly rows of the six Form1 lists to a text file. On load, each of the six
' checkboxes is enabled and ticked only if its Form1 list view has rows, and the save button is
' disabled when no list has any. On save, each ticked checkbox's list is written in index order,
' one tab-aligned line per row.
Imports System.Text
Imports System.IO
Public Class 保存

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The same empty-list check repeats for lists 1 to 6, so a checkbox the user can tick
        ' always has rows behind it at load time.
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

        If Form1.ListView_リスト3_アセンブラ表示.Items.Count = 0 Then
            CkBox_出力_リスト3.Checked = False
            CkBox_出力_リスト3.Enabled = False
        Else
            CkBox_出力_リスト3.Checked = True
        End If

        If Form1.ListView_リスト4_アセンブラ表示.Items.Count = 0 Then
            CkBox_出力_リスト4.Checked = False
            CkBox_出力_リスト4.Enabled = False
        Else
            CkBox_出力_リスト4.Checked = True
        End If

        If Form1.ListView_リスト5_アセンブラ表示.Items.Count = 0 Then
            CkBox_出力_リスト5.Checked = False
            CkBox_出力_リスト5.Enabled = False
        Else
            CkBox_出力_リスト5.Checked = True
        End If

        If Form1.ListView_リスト6_アセンブラ表示.Items.Count = 0 Then
            CkBox_出力_リスト6.Checked = False
            CkBox_出力_リスト6.Enabled = False
        Else
            CkBox_出力_リスト6.Checked = True
        End If

        ' All six disabled means nothing can be written, so saving is blocked here rather than in
        ' the click handler.
        If CkBox_出力_リスト1.Enabled = False AndAlso CkBox_出力_リスト2.Enabled = False AndAlso _
            CkBox_出力_リスト3.Enabled = False AndAlso CkBox_出力_リスト4.Enabled = False AndAlso _
            CkBox_出力_リスト5.Enabled = False AndAlso CkBox_出力_リスト6.Enabled = False Then
            Btn_保存.Enabled = False
        End If

    End Sub

    Private Sub Btn_保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_保存.Click

        ' Disabled checkboxes are unchecked, so this also catches the user unticking every enabled
        ' list.
        If CkBox_出力_リスト1.Checked = False AndAlso CkBox_出力_リスト2.Checked = False AndAlso _
            CkBox_出力_リスト3.Checked = False AndAlso CkBox_出力_リスト4.Checked = False AndAlso _
            CkBox_出力_リスト5.Checked = False AndAlso CkBox_出力_リスト6.Checked = False Then
            MsgBox("出力リストを選択してください。", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "リスト選択")

        Else
            ' Index num pairs checkbox num with Form1.リスト(num), so the array order must match that
            ' collection's order.
            Dim CkBox(5) As CheckBox
            CkBox(0) = CkBox_出力_リスト1
            CkBox(1) = CkBox_出力_リスト2
            CkBox(2) = CkBox_出力_リスト3
            CkBox(3) = CkBox_出力_リスト4
            CkBox(4) = CkBox_出力_リスト5
            CkBox(5) = CkBox_出力_リスト6

            Dim num As Integer
            Dim item_str As String = ""
            Dim code_str As String = ""
            Dim inst_str As String = ""
            Dim ope_str As String = ""
            Dim com_str As String = ""


            'デフォルトで表示するファイル名を指定する
            SaveFileDialog1.FileName = "[dis6280] " & IO.Path.GetFileNameWithoutExtension(IO.Path.GetFileName(Form1.TextBox_ファイル名.Text))


            'タイトル
            SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"

            '拡張子を設定
            SaveFileDialog1.AddExtension = True

            'フィルタを設定
            SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"

            'ダイアログを表示する
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                'ProgressBar1を初期化（プログレスバー、パーセント表示初期化）
                ProgressBar1.Value = 0
                ProgressBar1.Minimum = 0 'プログレスバー最低値

                ProgressBar1.Maximum = 100 'プログレスバー最高値

                ' The file is opened with code page 932 (Shift_JIS) and False, so an existing file
                ' is overwritten, not appended to.
                Lbl_プログレス.Text = "0%" 'パーセント表示

                '「OK」が選択された時
                Dim writer As New StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))

                ' Selected lists are appended one after another in list order, with no separator
                ' between lists.
                For num = 0 To 5 Step 1
                    If CkBox(num).Checked = True Then
                        For Each item As ListViewItem In Form1.リスト(num).Items
                            ' The first subitem is zero-padded to four characters, e.g. "1A"
                            ' becomes "001A :" followed by a tab. Each row must have at least five
                            ' subitems or the SubItems indexing throws.
                            item_str = item.SubItems(0).Text.PadLeft(4, "0"c) & " :" & vbTab
                            ' Texts shorter than 8 characters get a second tab so the next column
                            ' lands on the same tab stop as longer entries. The operand column
                            ' below does the same with a threshold of 9.
                            If item.SubItems(1).Text.Length >= 8 Then
                                code_str = item.SubItems(1).Text & vbTab
                            Else
                                code_str = item.SubItems(1).Text & vbTab & vbTab
                            End If
                            inst_str = item.SubItems(2).Text & vbTab
                            If item.SubItems(3).Text.Length >= 9 Then
                                ope_str = item.SubItems(3).Text & vbTab
                            Else
                                ope_str = item.SubItems(3).Text & vbTab & vbTab
                            End If
                            ' Every line ends with a "; " comment field, even when the fifth
                            ' subitem is empty.
                            com_str = "; " & item.SubItems(4).Text
                            writer.WriteLine(item_str & code_str & inst_str & ope_str & com_str)
                        Next
                    End If
                Next

                writer.Close()
                ' The bar is not advanced while writing. It jumps from 0 to 100 in one step only
                ' after the file is closed.
                ProgressBar1.Step = 100
                ProgressBar1.PerformStep()
                Lbl_プログレス.Text = "100%"
            End If

        End If

    End Sub
End Class
