' Drives part of the disassembler window. A click on a row in any of the six assembly list views
' rebuilds the JSR, JMP, branch and re-disassemble context menu items, so that only the byte
' offsets the selected row covers are enabled and labelled with hex addresses. The vector link
' labels copy their four hex digits into list_JP and hand control to 情報ジャンプ, which sets リスト切替 and
' calls リストオール検索. リスト判定 fills the shared list and リスト表示 fields that the click handler reads right
' after calling it. The remaining handlers switch the form width for the search panel, tie each
' ROM range combo to its checkbox, limit text boxes to hex keys, and keep the upper and lower case
' menu items exclusive while saving the choice to My.Settings.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all six list views, because list is taken from the selected tab through
    ''' リスト判定 rather than from sender.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView_リスト1_アセンブラ表示.Click, ListView_リスト2_アセンブラ表示.Click, ListView_リスト3_アセンブラ表示.Click, ListView_リスト4_アセンブラ表示.Click, ListView_リスト5_アセンブラ表示.Click, ListView_リスト6_アセンブラ表示.Click
        Dim JSR_Menu() As Object = {ToolStripMenuItem_JSR_1, ToolStripMenuItem_JSR_2, ToolStripMenuItem_JSR_3, _
                                    ToolStripMenuItem_JSR_4, ToolStripMenuItem_JSR_5, ToolStripMenuItem_JSR_6, ToolStripMenuItem_JSR_7}
        Dim JMP_Menu() As Object = {ToolStripMenuItem_JMP_1, ToolStripMenuItem_JMP_2, ToolStripMenuItem_JMP_3, _
                                    ToolStripMenuItem_JMP_4, ToolStripMenuItem_JMP_5, ToolStripMenuItem_JMP_6, ToolStripMenuItem_JMP_7}
        Dim Bunki_Menu() As Object = {ToolStripMenuItem_分岐_1, ToolStripMenuItem_分岐_2, ToolStripMenuItem_分岐_3, _
                                      ToolStripMenuItem_分岐_4, ToolStripMenuItem_分岐_5, ToolStripMenuItem_分岐_6, ToolStripMenuItem_分岐_7}
        ' Slot 0 is Nothing because there is no re-disassemble item for offset 0, so every loop
        ' below touches Rev_Menu only when the index is above 0.
        Dim Rev_Menu() As Object = {Nothing, ToolStripMenuItem_再逆アセ1, ToolStripMenuItem_再逆アセ2, ToolStripMenuItem_再逆アセ3, _
                                    ToolStripMenuItem_再逆アセ4, ToolStripMenuItem_再逆アセ5, ToolStripMenuItem_再逆アセ6}

        ' All seven offsets are first disabled and given bare labels such as "＋3". If the handler
        ' then exits early, no address from an earlier click stays on a menu item.
        For Ary文 As Integer = 0 To 6
            JSR_Menu(Ary文).Enabled = False
            JMP_Menu(Ary文).Enabled = False
            Bunki_Menu(Ary文).Enabled = False

            If Ary文 = 0 Then
                JSR_Menu(Ary文).text = "±" & Ary文
                JMP_Menu(Ary文).text = "±" & Ary文
                Bunki_Menu(Ary文).text = "±" & Ary文
            Else
                Rev_Menu(Ary文).Enabled = False

                JSR_Menu(Ary文).text = "＋" & Ary文
                JMP_Menu(Ary文).text = "＋" & Ary文
                Bunki_Menu(Ary文).text = "＋" & Ary文
                Rev_Menu(Ary文).text = "＋" & Ary文
            End If

        Next

        リスト判定()

        ' Only the reset above applies when the current tab's list has no selected row.
        If リスト表示 = False Then Exit Sub   'リストの中身が無ければ終了


        Dim Item As New ListViewItem  'アドレスからコンテキストメニューの表示を判定
        Dim Count_個数 As Integer
        Dim Bunki_命令 As String
        Dim Count_命令 As Integer
        Dim Count_行 As String

        ' Only the first selected row is used, even when several rows are selected.
        Item = list.SelectedItems.Item(0)

        Count_行 = Item.Text
        ' Column 0 holds the row address in hex; for example "C0A2" parses to 49314.
        Count_個数 = Convert.ToInt32(Count_行, 16)

        Bunki_命令 = Item.SubItems(1).Text

        ' The byte column is read as two-digit hex bytes with one separator between them, so a
        ' length of 3n-1 means n bytes. For example, "A9 10" has length 5 and gives 2. Any other
        ' length leaves Count_命令 at 0, so the next loop does not run and every item stays
        ' disabled.
        If Bunki_命令.Length = 2 Then
            Count_命令 = 1
        ElseIf Bunki_命令.Length = 5 Then
            Count_命令 = 2
        ElseIf Bunki_命令.Length = 8 Then
            Count_命令 = 3
        ElseIf Bunki_命令.Length = 11 Then
            Count_命令 = 4
        ElseIf Bunki_命令.Length = 14 Then
            Count_命令 = 5
        ElseIf Bunki_命令.Length = 17 Then
            Count_命令 = 6
        ElseIf Bunki_命令.Length = 20 Then
            Count_命令 = 7
        End If

        ' Each byte in the row enables its offset. For a 3-byte row at C0A2 the labels become "±0
        ' [C0A2]", "＋1 [C0A3]" and "＋2 [C0A4]", and the re-disassemble items read "＋1 [C0A3～]" and
        ' "＋2 [C0A4～]".
        For Ary文 As Integer = 0 To Count_命令 - 1
            JSR_Menu(Ary文).Enabled = True
            JMP_Menu(Ary文).Enabled = True
            Bunki_Menu(Ary文).Enabled = True

            If Ary文 = 0 Then
                ' PadLeft only widens the hex text to four digits. An address above FFFF keeps all
                ' its digits.
                JSR_Menu(Ary文).text = "±0" & " [" & Hex(Count_個数).PadLeft(4, "0"c) & "]"
                JMP_Menu(Ary文).text = "±0" & " [" & Hex(Count_個数).PadLeft(4, "0"c) & "]"
                Bunki_Menu(Ary文).text = "±0" & " [" & Hex(Count_個数).PadLeft(4, "0"c) & "]"
            Else
                Rev_Menu(Ary文).Enabled = True

                JSR_Menu(Ary文).text = "＋" & Ary文 & " [" & Hex(Count_個数 + Ary文).PadLeft(4, "0"c) & "]"
                JMP_Menu(Ary文).text = "＋" & Ary文 & " [" & Hex(Count_個数 + Ary文).PadLeft(4, "0"c) & "]"
                Bunki_Menu(Ary文).text = "＋" & Ary文 & " [" & Hex(Count_個数 + Ary文).PadLeft(4, "0"c) & "]"
                Rev_Menu(Ary文).text = "＋" & Ary文 & " [" & Hex(Count_個数 + Ary文).PadLeft(4, "0"c) & "～]"
            End If

        Next

    End Sub

    ''' <summary>
    ''' The tab index is used directly as the index into リスト, so tab order must match the order of
    ''' the list array. When the list is empty or has no selected row, list keeps its earlier value.
    ''' </summary>
    Public Sub リスト判定()   'リストの中身が無いか未選択なら中止
        リスト表示 = True
        If リスト(TabControl1.SelectedIndex).SelectedItems.Count = 0 Then
            リスト表示 = False
        Else
            list = リスト(TabControl1.SelectedIndex)
        End If
    End Sub


    '<<<<<<<<<<<   固定情報クリックで動作     >>>>>>>>>>>>>>>>>>   
    Private Sub LinkLabel_IRQ2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_IRQ2.LinkClicked

        ' The "$----" text means no vector address is shown. Otherwise Substring(10, 4) skips the
        ' 10 characters of "IRQ2/BRK:$" and takes the four hex digits.
        If LinkLabel_IRQ2.Text = "IRQ2/BRK:$----" Then Exit Sub

        list_JP = LinkLabel_IRQ2.Text.Substring(10, 4)

        情報ジャンプ()

    End Sub

    Private Sub LinkLabel_IRQ1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_IRQ1.LinkClicked

        If LinkLabel_IRQ1.Text = "IRQ1:$----" Then Exit Sub

        ' "IRQ1:$" is 6 characters long, so the address starts at index 6; the TIRQ handler below
        ' uses the same offset.
        list_JP = LinkLabel_IRQ1.Text.Substring(6, 4)

        情報ジャンプ()

    End Sub

    Private Sub LinkLabel_TIRQ_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_TIRQ.LinkClicked

        If LinkLabel_TIRQ.Text = "TIRQ:$----" Then Exit Sub

        list_JP = LinkLabel_TIRQ.Text.Substring(6, 4)

        情報ジャンプ()

    End Sub

    Private Sub LinkLabel_NMI_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_NMI.LinkClicked

        If LinkLabel_NMI.Text = "NMI:$----" Then Exit Sub

        ' "NMI:$" is 5 characters long, and so is "RST:$" in the next handler, so both read from
        ' index 5.
        list_JP = LinkLabel_NMI.Text.Substring(5, 4)

        情報ジャンプ()

    End Sub

    Private Sub LinkLabel_RST_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_RST.LinkClicked

        If LinkLabel_RST.Text = "RST:$----" Then Exit Sub

        list_JP = LinkLabel_RST.Text.Substring(5, 4)

        情報ジャンプ()

    End Sub

    ''' <summary>
    ''' Callers put the target address in list_JP before calling. The flag is set first, so it is
    ''' already True when リストオール検索 runs.
    ''' </summary>
    Public Sub 情報ジャンプ()
        リスト切替 = True
        リストオール検索()
    End Sub


    '<<<<<<<<<<<   検索表示/非表示     >>>>>>>>>>>>>>>>>>   
    Private Sub Button_検索表示非表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_検索表示非表示.Click   '個別
        ' The height of the primary screen's working area becomes the maximum height in both
        ' widths.
        Dim Area_Screen As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim ReSizeH As Integer = Me.Height

        ' The button text holds the panel state. "<<< 検索" means the form is wide, so this click
        ' narrows it to 450. Setting the minimum and maximum width to the same value stops the
        ' user from resizing the width, while the current height is kept.
        If Button_検索表示非表示.Text = "<<< 検索" Then

            Me.Size = New System.Drawing.Size(450, ReSizeH)
            Me.MinimumSize = New System.Drawing.Size(450, 460)
            Me.MaximumSize = New System.Drawing.Size(450, Area_Screen.Height)
            Button_検索表示非表示.Text = "検索 >>>"

        Else

            Me.Size = New System.Drawing.Size(630, ReSizeH)
            Me.MinimumSize = New System.Drawing.Size(630, 460)
            Me.MaximumSize = New System.Drawing.Size(630, Area_Screen.Height)
            Button_検索表示非表示.Text = "<<< 検索"

        End If

    End Sub

    '<<検索表示中なら隠す>>
    Public Sub 検索ボタン()
        ' This clicks only when the text is "検索 >>>", which runs the else branch of the toggle and
        ' widens the form to 630. In the other state it does nothing.
        If Button_検索表示非表示.Text = "検索 >>>" Then
            Button_検索表示非表示.PerformClick()
        End If
    End Sub


    ''' <summary>
    ''' Each of the six handlers copies its checkbox's Checked value onto the matching ROM range
    ''' combo box's Enabled.
    ''' </summary>
    Private Sub CkBox_リスト1_使用_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkBox_リスト1.CheckedChanged
        If CkBox_リスト1.Checked Then
            CmbBox_リスト1_ROM範囲.Enabled = True
        Else
            CmbBox_リスト1_ROM範囲.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト2_使用_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkBox_リスト2.CheckedChanged
        If CkBox_リスト2.Checked Then
            CmbBox_リスト2_ROM範囲.Enabled = True
        Else
            CmbBox_リスト2_ROM範囲.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト3_使用_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkBox_リスト3.CheckedChanged
        If CkBox_リスト3.Checked Then
            CmbBox_リスト3_ROM範囲.Enabled = True
        Else
            CmbBox_リスト3_ROM範囲.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト4_使用_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkBox_リスト4.CheckedChanged
        If CkBox_リスト4.Checked Then
            CmbBox_リスト4_ROM範囲.Enabled = True
        Else
            CmbBox_リスト4_ROM範囲.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト5_使用_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkBox_リスト5.CheckedChanged
        If CkBox_リスト5.Checked Then
            CmbBox_リスト5_ROM範囲.Enabled = True
        Else
            CmbBox_リスト5_ROM範囲.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト6_使用_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CkBox_リスト6.CheckedChanged
        If CkBox_リスト6.Checked Then
            CmbBox_リスト6_ROM範囲.Enabled = True
        Else
            CmbBox_リスト6_ROM範囲.Enabled = False
        End If
    End Sub


    '<<<<<<<<<<<   全体 任意データ入力設定      TextBoxの 16進数とBSのみを許可>>>>>>>>>>>>>>>>>>   

    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object _
            , ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_オペコード.KeyPress, _
            TextBox_コード3行_1行.KeyPress, TextBox_コード3行_2行.KeyPress, TextBox_コード3行_3行.KeyPress, _
            TextBox_オペランド.KeyPress, TextBox_BM1.KeyPress, TextBox_BM2.KeyPress, TextBox_BM4.KeyPress, _
            TextBox_BM6.KeyPress, TextBox_リスト1_アドレスジャンプ.KeyPress, TextBox_リスト2_アドレスジャンプ.KeyPress, _
            TextBox_リスト3_アドレスジャンプ.KeyPress, TextBox_リスト4_アドレスジャンプ.KeyPress, TextBox_BM3.KeyPress, _
            TextBox_BM5.KeyPress, TextBox_リスト5_アドレスジャンプ.KeyPress, TextBox_リスト6_アドレスジャンプ.KeyPress
        '数字、大文字と小文字のA～F、BackSpace以外の入力を無効にする
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And _
            e.KeyChar <> "A"c And _
            e.KeyChar <> "a"c And _
            e.KeyChar <> "B"c And _
            e.KeyChar <> "b"c And _
            e.KeyChar <> "C"c And _
            e.KeyChar <> "c"c And _
            e.KeyChar <> "D"c And _
            e.KeyChar <> "d"c And _
            e.KeyChar <> "E"c And _
            e.KeyChar <> "e"c And _
            e.KeyChar <> "F"c And _
            e.KeyChar <> "f"c And _
            e.KeyChar <> vbBack Then

            ' Marking the key as handled drops it. Only 0-9, A-F in either case and backspace
            ' reach the boxes, and letters are not changed to upper case here.
            e.Handled = True
        End If

    End Sub


    '<<<<<<<<<<<   表示設定     大文字 >>>>>>>>>>>>>>>>>>   
    Private Sub ToolStripMenuItem_大文字_Click_1(ByVal sender As Object _
        , ByVal e As System.EventArgs) Handles ToolStripMenuItem_大文字.Click _
        , ToolStripMenuItem_小文字.Click

        'クリックされたメニュー項目だけをチェックする
        For Each tsmi As ToolStripMenuItem In New ToolStripMenuItem() _
                                      {ToolStripMenuItem_大文字, ToolStripMenuItem_小文字}
            ' Comparing by reference with sender checks whichever of the two items was clicked and
            ' unchecks the other, so exactly one stays checked.
            If ReferenceEquals(tsmi, sender) Then
                'チェックする
                tsmi.CheckState = CheckState.Checked
            Else
                'チェックを外す
                tsmi.CheckState = CheckState.Unchecked
            End If
        Next tsmi

        ' The setting is True only while the upper case item is checked, which follows from the
        ' loop above.
        If ToolStripMenuItem_大文字.Checked Then My.Settings.文字_大小 = True _
        Else My.Settings.文字_大小 = False

    End Sub

End Class
