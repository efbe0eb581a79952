''' <summary>
''' Saves the disassembly rows held in the main form's four lists to a file, either as tab-aligned
''' text for the lists the user ticks or as a pipe-delimited dsp file holding all four lists. On
''' load, the checkbox of any empty list is cleared and disabled. The dsp radio button's change
''' handler locks the list group and clears every checkbox, and switching back ticks all four again.
''' The save button handler totals the rows to write, asks for a file name, writes each row through
''' a code page 932 StreamWriter, and advances the progress bar and percentage label once per row.
''' </summary>
Public Class 保存
    ''' <summary>
    ''' Only empty lists are touched here, so the checkbox of a list that has rows keeps whatever
    ''' state the form gave it.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'デフォルトとして、すべてのリストが選択され、リスト選択のグループボックスはDisableされている。
        'リストが無い場合、チェックボックスはデフォルトとして外す。
        'また、リストが無い場合、チェックボックスはDisableにする。
        If Form1.ListView_リスト1_アセンブラ表示.Items.Count = 0 Then
            Me.CBox_出力_リスト1.Checked = False
            Me.CBox_出力_リスト1.Enabled = False
        End If

        If Form1.ListView_リスト2_アセンブラ表示.Items.Count = 0 Then
            Me.CBox_出力_リスト2.Checked = False
            Me.CBox_出力_リスト2.Enabled = False
        End If

        If Form1.ListView_リスト3_アセンブラ表示.Items.Count = 0 Then
            Me.CBox_出力_リスト3.Checked = False
            Me.CBox_出力_リスト3.Enabled = False
        End If

        If Form1.ListView_リスト4_アセンブラ表示.Items.Count = 0 Then
            Me.CBox_出力_リスト4.Checked = False
            Me.CBox_出力_リスト4.Enabled = False
        End If
    End Sub

    Private Sub Btn_出力_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_保存.Click
        Try
            'エラー処理：新規作成：リスト選択にて、チェックボックスがすべてFalseの時
            If Me.RB_txt形式.Checked = True AndAlso Me.CBox_出力_リスト1.Checked = False AndAlso Me.CBox_出力_リスト2.Checked = False AndAlso Me.CBox_出力_リスト3.Checked = False AndAlso Me.CBox_出力_リスト4.Checked = False Then
                MsgBox("出力リストを選択してください。", MsgBoxStyle.Exclamation, "リスト選択")
                Exit Sub
            End If

            ' Putting the checkboxes in an array lets the loops below pair checkbox row with
            ' Form1.リスト(row), for row 0 to 3.
            Dim 選択チェックボックス(3) As CheckBox
            選択チェックボックス(0) = Me.CBox_出力_リスト1
            選択チェックボックス(1) = Me.CBox_出力_リスト2
            選択チェックボックス(2) = Me.CBox_出力_リスト3
            選択チェックボックス(3) = Me.CBox_出力_リスト4

            ' Slot 0 receives the total number of rows to be written, and list n's row count sits
            ' at slot n+1. For example, with counts 10, 5, 0, 0 and only lists 1 and 3 ticked in
            ' text mode, the total becomes 10.
            Dim 最大行数(4) As Integer
            最大行数(0) = 0
            最大行数(1) = Form1.リスト(0).Items.Count
            最大行数(2) = Form1.リスト(1).Items.Count
            最大行数(3) = Form1.リスト(2).Items.Count
            最大行数(4) = Form1.リスト(3).Items.Count

            'リスト3,4が使われていなくてもリスト1,2は使われている場合を考慮
            '（そうじゃないと、存在しないリストデータも進捗に加算されてしまう。）
            If Me.RB_txt形式.Checked = True Then
                For row As Integer = 0 To 3
                    If 選択チェックボックス(row).Checked = True Then
                        最大行数(0) = 最大行数(0) + 最大行数(row + 1)
                    End If
                Next
            Else
                ' The dsp format always writes all four lists regardless of the checkboxes, so
                ' every count is added: 10+5+0+0 = 15.
                For row As Integer = 0 To 3
                    最大行数(0) = 最大行数(0) + 最大行数(row + 1)
                Next
            End If

            '以下はテキスト形式の出力時の変数
            Dim 通し行 As String = ""
            Dim アドレス As String = ""
            Dim コード As String = ""
            Dim ニーモニック As String = ""
            Dim コメント As String = ""

            ' This is a 1-based running count of rows written across all lists, used only to
            ' compute the percentage shown on the label.
            Dim 通し行数 As Integer = 1
            SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
            SaveFileDialog1.AddExtension = True

            ' The dsp file defaults to the input file's base name, while the text file gets a
            ' "[SPC700-DIS] " prefix on that name.
            If Me.RB_dsp形式.Checked = True Then
                SaveFileDialog1.FileName = System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text)
                SaveFileDialog1.Filter = "ファイル(*.dsp)|*.dsp"
            ElseIf Me.RB_txt形式.Checked = True Then
                SaveFileDialog1.FileName = "[SPC700-DIS] " & System.IO.Path.GetFileNameWithoutExtension(Form1.TxtBox_NESファイル.Text)
                SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"
            End If

            ' If the dialog is cancelled, nothing is written and the form stays open.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If Me.RB_txt形式.Checked = True Then
                    Me.ProgressBar1.Value = 0
                    Me.ProgressBar1.Minimum = 0
                    ' Because Maximum equals the row total, one step of 1 per written row fills
                    ' the bar exactly. DoEvents lets the reset bar and label repaint before the
                    ' loop below ties up the UI thread.
                    Me.ProgressBar1.Maximum = 最大行数(0)
                    Me.Lbl_プログレス.Text = "0%"
                    Application.DoEvents()

                    ' Passing False for append overwrites any existing file, and the text is
                    ' encoded as Shift_JIS (code page 932).
                    Using 書き込み As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))
                    For row As Integer = 0 To 3
                        If 選択チェックボックス(row).Checked = True Then
                            ' Each row becomes the serial number padded to four digits plus " :",
                            ' then tab-separated address, code and mnemonic, then "; " and the
                            ' comment. For example, serial "12" becomes "0012 :".
                            For Each Item As ListViewItem In Form1.リスト(row).Items
                                'のちに全てのデータをループで処理するときのためにSubItemでの参照名を変えておく
                                通し行 = Item.SubItems(0).Text.PadLeft(4, "0"c) & " :" & vbTab
                                'アドレスの後に Xs のような文字がある場合
                                If Item.SubItems(1).Text.Length >= 8 Then
                                    アドレス = Item.SubItems(1).Text & vbTab
                                Else
                                    アドレス = Item.SubItems(1).Text & vbTab & vbTab
                                End If

                                コード = Item.SubItems(2).Text & vbTab
                                ' Address and mnemonic fields shorter than 8 characters get a
                                ' second tab so that columns line up on 8-wide tab stops. "MOV
                                ' A,X" (7 chars) gets two tabs, while "MOV A,#$12" gets one.
                                If Item.SubItems(3).Text.Length >= 8 Then
                                    ニーモニック = Item.SubItems(3).Text & vbTab
                                Else
                                    ニーモニック = Item.SubItems(3).Text & vbTab & vbTab
                                End If

                                コメント = "; " & Item.SubItems(4).Text

                                書き込み.WriteLine(通し行 & アドレス & コード & ニーモニック & コメント)

                                Me.ProgressBar1.Step = 1
                                Me.ProgressBar1.PerformStep()
                                ' Int truncates the percentage, so row 3 of 8 gives 100*0.375 =
                                ' 37.5, which shows as 37%. The last row shows 100%.
                                Me.Lbl_プログレス.Text = Int((100 * (通し行数 / 最大行数(0)))).ToString & "%"

                                通し行数 = 通し行数 + 1
                            Next
                        End If
                    Next
                    書き込み.Close()
                    End Using
                ElseIf Me.RB_dsp形式.Checked = True Then
                    Dim ToolStripMenuItem_小文字_checked As Integer = 0
                    ' The main form's lower-case menu state is stored as 0 or 1 in the header's
                    ' fifth field.
                    If Form1.ToolStripMenuItem_小文字.Checked = True Then ToolStripMenuItem_小文字_checked = 1

                    Me.ProgressBar1.Value = 0
                    Me.ProgressBar1.Minimum = 0
                    Me.ProgressBar1.Maximum = 最大行数(0)
                    Me.Lbl_プログレス.Text = "0%"
                    Application.DoEvents()

                    Using 書き込み As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))

                    'ヘッダーの書き込み（1行目）
                    'リスト1の行数|リスト2の行数|リスト3の行数|リスト4の行数|小文字化(ToolStripMenuItem_小文字_checked:init_Checked)
                    書き込み.WriteLine(Form1.リスト(0).Items.Count & "|" & Form1.リスト(1).Items.Count & "|" & Form1.リスト(2).Items.Count & "|" & Form1.リスト(3).Items.Count & "|" & ToolStripMenuItem_小文字_checked)

                    'ヘッダーの書き込み（2行目）
                    'リスト1のタブテキスト|リスト2のタブテキスト|リスト3のタブテキスト|リスト4のタブテキスト|
                    書き込み.WriteLine(Form1.TabPage_リスト1.Text & "|" & Form1.TabPage_リスト2.Text & "|" & Form1.TabPage_リスト3.Text & "|" & Form1.TabPage_リスト4.Text & "|")

                    'データの書き込み
                    For row As Integer = 0 To 3
                        ' Cell text is written unchanged, as five pipe-separated fields.
                        For Each Item As ListViewItem In Form1.リスト(row).Items
                            通し行 = Item.SubItems(0).Text
                            アドレス = Item.SubItems(1).Text
                            コード = Item.SubItems(2).Text
                            ニーモニック = Item.SubItems(3).Text
                            コメント = Item.SubItems(4).Text
                            書き込み.WriteLine(通し行 & "|" & アドレス & "|" & コード & "|" & ニーモニック & "|" & コメント)

                            Me.ProgressBar1.Step = 1
                            Me.ProgressBar1.PerformStep()
                            Me.Lbl_プログレス.Text = Int((100 * (通し行数 / 最大行数(0)))).ToString & "%"

                            通し行数 = 通し行数 + 1
                        Next
                    Next
                    書き込み.Close()
                    End Using
                End If
            End If
        Catch ex As Exception
            ' Any exception, including a failure to create or write the file, ends the save with
            ' this message.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR30]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' This runs only on the dsp button's CheckedChanged, which fires both when dsp is selected and
    ''' when it is deselected, so choosing text format reaches the Else branch.
    ''' </summary>
    Private Sub RB_dfc形式_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RB_dsp形式.CheckedChanged
        'dsp形式選択時：リスト選択をDisable
        'テキスト形式選択時：リスト選択をEnable
        If Me.RB_dsp形式.Checked = True Then
            Me.GpBox_リスト.Enabled = False

            Me.CBox_出力_リスト1.Checked = False
            Me.CBox_出力_リスト2.Checked = False
            Me.CBox_出力_リスト3.Checked = False
            Me.CBox_出力_リスト4.Checked = False
        Else
            Me.GpBox_リスト.Enabled = True

            Me.CBox_出力_リスト1.Checked = True
            Me.CBox_出力_リスト2.Checked = True
            Me.CBox_出力_リスト3.Checked = True
            Me.CBox_出力_リスト4.Checked = True
        End If
    End Sub
End Class
