' Handles the context-menu and button actions on the form's three disassembly list tabs: toggling
' the marking radio buttons, opening the row edit dialog, deleting rows, copying rows to the
' clipboard as tab-separated text, colouring rows, and enabling per-byte menu items for the
' clicked row. Nearly every list action first calls リスト判定, which picks the ListView of the
' selected tab into the shared field list and sets リスト表示, so each handler must check リスト表示 before
' touching list. Copying reads the shared field 行数 as a row count. The INI and NMI link labels put
' a four-character address into list_JP and call リストオール検索 with リスト切替 set. The form also toggles
' the width of the search panel, restricts several text boxes to hex keys, and stores the
' upper/lower-case menu choice in My.Settings.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "メモリは使用していません"
    '変数----------------------------------------------------------------
    ''-------------------------------------------------------------------

#End Region

#Region "メモリは使用していません"
    '初期設定------------------------------------------------------------
    ''-------------------------------------------------------------------

#End Region

#Region "メモリを切り替えるM1ToolStripMenuItem_Click(メニュー画面にて使用します)"
    '基本処理------------------------------------------------------------
    ''-------------------------------------------------------------------

    Private Sub メモリを切り替えるM1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_M1M2.Click
        ' Acts only on tab indexes 0 to 2; any other tab index changes nothing. On each tab,
        ' marking 2 is checked only when marking 1 was checked, so a tab with neither button
        ' checked ends up on marking 1.
        If TabControl1.SelectedIndex = 0 Then                           'ページをリスト１へ
            If RadioButton_リスト1_マーキング1.Checked = True Then      'もし、ROM1なら
                RadioButton_リスト1_マーキング2.Checked = True           'ROM２をチェック
            Else
                RadioButton_リスト1_マーキング1.Checked = True           'ROM１をチェック
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If RadioButton_リスト2_マーキング1.Checked = True Then      'もし、ROM1なら
                RadioButton_リスト2_マーキング2.Checked = True           'ROM２をチェック
            Else
                RadioButton_リスト2_マーキング1.Checked = True           'ROM１をチェック
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If RadioButton_リスト3_マーキング1.Checked = True Then      'もし、ROM1なら
                RadioButton_リスト3_マーキング2.Checked = True           'ROM２をチェック
            Else
                RadioButton_リスト3_マーキング1.Checked = True           'ROM１をチェック
            End If
        End If
    End Sub

#End Region

#Region "リストコントロールでの追加と削除(リストコントロールを開く扉で使用します)"
    '追記----------------------------------------------------------------
    ''-------------------------------------------------------------------
    '追記
    Private Sub ToolStripMenuItem_行挿入_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_行挿入.Click
        リスト判定()
        ' The edit dialog opens only when the current list has a selected row.
        If リスト表示 = True AndAlso list.SelectedItems.Count <> 0 Then
            ' Using disposes the dialog once ShowDialog returns, which it does only after the
            ' modal form closes.
            Using 行編集フォーム As New 行編集()
                行編集フォーム.ShowDialog(Me)
            End Using
        End If
    End Sub

    '削除
    Private Sub 行削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 行削除ToolStripMenuItem.Click
        リスト判定()
        ' When the current tab's list is empty, リスト表示 is False and list may still point to another
        ' tab's ListView, so nothing below runs.
        If リスト表示 = True Then
            Dim items As New ListViewItem
            If list.SelectedItems.Count = 0 Then Exit Sub
            items = list.SelectedItems(0)

            If MsgBox("「" & items.Text & "」を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "行削除") = MsgBoxResult.Yes Then
                Dim intIdx As Integer = list.SelectedItems(0).Index() 'intIdxは選択された行番号

                list.Items.RemoveAt(intIdx)                            '選択された行を削除

                ' Items.Count is already the count after removal. Example: 5 rows, delete index 4
                ' leaves 4; 4-2=2<4 and 4>0, so index 3 (the new last row) is selected. Deleting
                ' index 1 of 5 gives 2<1 false, 1<4 true, so the row that moved up into index 1 is
                ' selected. Deleting the only row gives Count 0, and neither branch runs.
                If list.Items.Count - 2 < intIdx AndAlso intIdx > 0 Then
                    list.Items(intIdx - 1).Selected = True
                ElseIf intIdx < list.Items.Count Then
                    list.Items(intIdx).Selected = True
                End If
                ' Gives focus back to the ListView so the new selection is visible and usable from
                ' the keyboard.
                list.Select()
            End If
        End If
    End Sub

#End Region

#Region "作業選択"

    'コピー
    Private Sub 行ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 行ToolStripMenuItem.Click
        リスト判定()
        ' A single-row copy is the general copy with 行数 forced to 1.
        If リスト表示 = True Then
            行数 = 1
            コピー行数指定()
        End If
    End Sub

    '行指定
    Private Sub 行数指定ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 行数指定ToolStripMenuItem.Click
        リスト判定()
        If リスト表示 = True AndAlso list.SelectedItems.Count <> 0 Then
            ' Shown modally, so コピー行数指定 runs only after the dialog closes and reads 行数 as it
            ' stands then.
            Dim 外部フォーム As New コピー行数指定()
            外部フォーム.ShowDialog(Me)
            コピー行数指定()
        End If
    End Sub

    ''' <summary>
    ''' Builds text for 行数 consecutive rows starting at the selected row and puts it on the
    ''' clipboard. Each pass reads SelectedItems(0), then selects the following row so the next pass
    ''' reads that one. Once the whole block is built, the selection is put back on the starting
    ''' row.
    ''' </summary>
    Public Sub コピー行数指定()

        ' A count of zero copies nothing and leaves the clipboard as it was.
        If 行数 = 0 Then Exit Sub

        Dim item As New ListViewItem
        Dim Text_Data As String = ""
        Dim Text_Add As String = ""
        Dim Text_OP As String = ""
        Dim Text_ROM As String = ""
        Dim Text_memo As String = ""
        Dim intIdx As Integer                                         'リストコントロールの選択された行インデックス
        Dim 行現在番号 As Integer
        Dim int行最大値 As Integer
        Dim Text_ALL As String = ""

        If list.SelectedItems.Count = 0 Then Exit Sub
        ' Starting index saved so the selection can be restored after the loop has moved it down
        ' the list.
        intIdx = list.SelectedItems(0).Index()

        For 行現在番号 = 0 To 行数 - 1

            int行最大値 = list.SelectedItems(0).Index()
            item = list.SelectedItems(0)

            ' Short addresses are left-padded with zeros, e.g. "C4A" becomes "0C4A :" followed by
            ' a tab.
            Text_Add = item.SubItems(0).Text.PadLeft(4, "0"c) & " :" & ControlChars.Tab
            ' Text shorter than 8 characters gets a second tab so the following columns line up at
            ' the same tab stop.
            If item.SubItems(1).Text.Length >= 8 Then
                Text_OP = item.SubItems(1).Text & ControlChars.Tab
            Else
                Text_OP = item.SubItems(1).Text & ControlChars.Tab & ControlChars.Tab
            End If

            Text_Data = item.SubItems(2).Text & ControlChars.Tab
            If item.SubItems(3).Text.Length >= 8 Then
                Text_ROM = item.SubItems(3).Text & ControlChars.Tab
            Else
                Text_ROM = item.SubItems(3).Text & ControlChars.Tab & ControlChars.Tab
            End If

            ' Column 4 becomes a trailing "; " comment, and each row ends with a line break.
            Text_memo = "; " & item.SubItems(4).Text & ControlChars.NewLine

            Text_ALL = Text_ALL & Text_Add & Text_OP & Text_Data & Text_ROM & Text_memo

            ' Count-2 < index means the row just copied is the last one. Example: with 10 rows,
            ' index 9 gives 8<9 and the loop stops early even if 行数 asked for more.
            If list.Items.Count - 2 < int行最大値 Then
                Exit For
            Else
                list.Items(int行最大値 + 1).Selected = True
                list.Select()
            End If

        Next 行現在番号

        Clipboard.SetText(Text_ALL)                         'クリップボードに格納されている文字列　C/C++ (タブ区切りテキスト 形式)

        Text_ALL = ""

        ' Restores the row that was selected before the copy started.
        list.Items(intIdx).Selected = True
        list.Select()

    End Sub

    '選択
    Private Sub 選択リストコピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選択リストコピーToolStripMenuItem.Click

        リスト判定()

        ' Copies every row of the current list, not only the selection, in the same column layout
        ' as コピー行数指定.
        Dim item As New ListViewItem
        Dim Text_Data As String = ""
        Dim Text_Add As String = ""
        Dim Text_OP As String = ""
        Dim Text_ROM As String = ""
        Dim Text_memo As String = ""

        Dim Text_ALL As String = ""

        If リスト表示 = True Then

            For Each item In list.Items

                Text_Add = item.SubItems(0).Text.PadLeft(4, "0"c) & " :" & ControlChars.Tab
                '      BC4A :	CD	0C02	05:0C02

                If item.SubItems(1).Text.Length >= 8 Then
                    Text_OP = item.SubItems(1).Text & ControlChars.Tab
                Else
                    Text_OP = item.SubItems(1).Text & ControlChars.Tab & ControlChars.Tab
                End If

                Text_Data = item.SubItems(2).Text & ControlChars.Tab
                If item.SubItems(3).Text.Length >= 8 Then
                    Text_ROM = item.SubItems(3).Text & ControlChars.Tab
                Else
                    Text_ROM = item.SubItems(3).Text & ControlChars.Tab & ControlChars.Tab
                End If

                Text_memo = "; " & item.SubItems(4).Text & ControlChars.NewLine

                Text_ALL = Text_ALL & Text_Add & Text_OP & Text_Data & Text_ROM & Text_memo

            Next

            ' Reached only when the list has rows, so at least one line of text is placed on the
            ' clipboard.
            Clipboard.SetText(Text_ALL)                         'クリップボードに格納されている文字列　C/C++ (タブ区切りテキスト 形式)
            Text_ALL = ""
        End If

    End Sub

#End Region

#Region "オペコード詳細ToolStripMenuItem_Click"

    Private Sub ニーモニック詳細ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ニーモニック詳細ToolStripMenuItem.Click
        'ver0.2.2.6　変更
        Try
            ' Any exception from オペコード詳細 is swallowed here after a critical message box, so the
            ' form keeps running.
            Call オペコード詳細()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

#End Region

#Region "リストで選択した逆アセの選択(リストをクリックした時)"
    '逆アセメニュー部分
    Private Sub ListView_アセンブラ表示_Click(sender As System.Object, e As System.EventArgs) Handles ListView_リスト1_アセンブラ表示.Click, ListView_リスト2_アセンブラ表示.Click, ListView_リスト3_アセンブラ表示.Click

        ' Each array has four slots, 0 to 3, one per byte offset from the row's address. z(0) is
        ' never assigned, so z is touched only for offsets 1 to 3.
        Dim J(3), M(3), J1T(3), z(3) As Object

        J(0) = ToolStripMenuItem_JSR_1
        J(1) = ToolStripMenuItem_JSR_2
        J(2) = ToolStripMenuItem_JSR_3
        J(3) = ToolStripMenuItem_JSR_4
        M(0) = ToolStripMenuItem_JMP_1
        M(1) = ToolStripMenuItem_JMP_2
        M(2) = ToolStripMenuItem_JMP_3
        M(3) = ToolStripMenuItem_JMP_4
        J1T(0) = ToolStripMenuItem_分岐_1
        J1T(1) = ToolStripMenuItem_分岐_2
        J1T(2) = ToolStripMenuItem_分岐_3
        J1T(3) = ToolStripMenuItem_分岐_4

        z(1) = ToolStripMenuItem_再逆アセ1
        z(2) = ToolStripMenuItem_再逆アセ2
        z(3) = ToolStripMenuItem_再逆アセ3


        ' First resets every item to disabled with a label that has no address, so entries from a
        ' previously clicked row never linger.
        For i As Integer = 0 To 3
            J(i).Enabled = False
            M(i).Enabled = False
            J1T(i).Enabled = False
            If i = 0 Then
                J(i).text = "±" & i
                M(i).text = "±" & i
                J1T(i).text = "±" & i
            Else
                z(i).Enabled = False
                J(i).text = "＋" & i
                M(i).text = "＋" & i
                J1T(i).text = "＋" & i
                z(i).text = "＋" & i
            End If
        Next

        Dim iAns As Integer                 'マウス右クリック用　iAns
        Dim sAns As String                  'マウス右クリック用　sAns
        Dim oAns As Integer                 'マウス右クリック用　選択欄数

        Dim item As New ListViewItem

        リスト判定()
        If リスト表示 = True Then

            item = list.SelectedItems(0)
            ' The row's address text is parsed as hexadecimal; text that is not hex makes Convert
            ' throw.
            iAns = Convert.ToInt32(item.Text, 16)                        'アドレスを10進数に　
            sAns = item.SubItems(1).Text                                 '対象列を記録

            ' Lengths 2, 5, 8 and 11 (3n-1 characters) map to 1 to 4 entries. Any other length
            ' leaves oAns at 0, and every item stays disabled.
            If sAns.Length = 2 Then
                oAns = 1
            ElseIf sAns.Length = 5 Then
                oAns = 2
            ElseIf sAns.Length = 8 Then
                oAns = 3
            ElseIf sAns.Length = 11 Then
                oAns = 4
            End If

            ' Example: address "BC4A" with an opcode text of length 5 gives oAns=2. Items 0 and 1
            ' are enabled and labelled "±0 [BC4A]" and "＋1 [BC4B]", and z(1) reads "＋1 [BC4B～]".
            For i As Integer = 0 To oAns - 1
                J(i).Enabled = True
                M(i).Enabled = True
                J1T(i).Enabled = True
                If i = 0 Then
                    J(i).text = "±0" & " [" & Hex(iAns).PadLeft(4, "0"c) & "]"
                    M(i).text = "±0" & " [" & Hex(iAns).PadLeft(4, "0"c) & "]"
                    J1T(i).text = "±0" & " [" & Hex(iAns).PadLeft(4, "0"c) & "]"
                Else
                    z(i).Enabled = True
                    J(i).text = "＋" & i & " [" & Hex(iAns + i).PadLeft(4, "0"c) & "]"
                    M(i).text = "＋" & i & " [" & Hex(iAns + i).PadLeft(4, "0"c) & "]"
                    J1T(i).text = "＋" & i & " [" & Hex(iAns + i).PadLeft(4, "0"c) & "]"
                    z(i).text = "＋" & i & " [" & Hex(iAns + i).PadLeft(4, "0"c) & "～]"
                End If
            Next

        End If

    End Sub

#End Region

#Region "リスト上の背景色を変える機能"

    'リスト上のBackColorプロパティ
    Private Sub ToolStripMenuItem_チェック外す_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_チェック外す.Click
        リスト判定()
        If リスト表示 = True Then
            If list.SelectedItems.Count = 0 Then Exit Sub
            Dim 色Idx As Integer = list.SelectedItems(0).Index()
            ' SystemColors.Window returns the row to the list's normal background. The colour
            ' handlers below differ only in the colour they set.
            list.Items(色Idx).BackColor = SystemColors.Window
        End If
    End Sub

    Private Sub ToolStripMenuItem_チェック青_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_チェック青.Click
        リスト判定()
        If リスト表示 = True Then
            If list.SelectedItems.Count = 0 Then Exit Sub
            Dim 色Idx As Integer = list.SelectedItems(0).Index()
            list.Items(色Idx).BackColor = Color.SkyBlue
        End If
    End Sub

    Private Sub ToolStripMenuItem_チェック赤_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_チェック赤.Click
        リスト判定()
        If リスト表示 = True Then
            If list.SelectedItems.Count = 0 Then Exit Sub
            Dim 色Idx As Integer = list.SelectedItems(0).Index()
            list.Items(色Idx).BackColor = Color.Pink
        End If
    End Sub

    Private Sub ToolStripMenuItem1_チェック黄_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1_チェック黄.Click
        リスト判定()
        If リスト表示 = True Then
            If list.SelectedItems.Count = 0 Then Exit Sub
            Dim 色Idx As Integer = list.SelectedItems(0).Index()
            list.Items(色Idx).BackColor = Color.Yellow
        End If
    End Sub

    Private Sub ToolStripMenuItem_チェック緑_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_チェック緑.Click
        リスト判定()
        If リスト表示 = True Then
            If list.SelectedItems.Count = 0 Then Exit Sub
            Dim 色Idx As Integer = list.SelectedItems(0).Index()
            list.Items(色Idx).BackColor = Color.LimeGreen
        End If
    End Sub

    Private Sub ToolStripMenuItem_チェックオレンジ_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_チェックオレンジ.Click
        リスト判定()
        If リスト表示 = True Then
            If list.SelectedItems.Count = 0 Then Exit Sub
            Dim 色Idx As Integer = list.SelectedItems(0).Index()
            list.Items(色Idx).BackColor = Color.Orange
        End If
    End Sub

#End Region

#Region "リストの表示がある時(表示実行ボタンを押している時)に操作する"

    Public Sub リスト判定()

        リスト表示 = True

        ' The tab index doubles as the index into リスト, so リスト must hold one ListView per tab in
        ' the same order. An empty list clears リスト表示 without reassigning list.
        If リスト(TabControl1.SelectedIndex).Items.Count = 0 Then
            リスト表示 = False
            Exit Sub
        Else
            list = リスト(TabControl1.SelectedIndex)
        End If

    End Sub

#End Region

#Region "INIL_linklabel"

    'ジャンプ
    Private Sub LinkLabel_INI_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_INI.LinkClicked

        ' "INI:$----" is the placeholder text that means no address is known, so a click on it
        ' does nothing.
        If LinkLabel_INI.Text = "INI:$----" Then
        Else
            ' Characters 5 to 8 are the four characters after the "INI:$" prefix.
            list_JP = LinkLabel_INI.Text.Substring(5, 4)          'INI:$E0CB
            情報ジャンプ()
        End If
    End Sub

    Private Sub LinkLabel_NMI_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_NMI.LinkClicked

        If LinkLabel_NMI.Text = "NMI:$----" Then
        Else
            ' Same scheme as the INI label: skips the placeholder and otherwise takes the four
            ' characters after "NMI:$".
            list_JP = LinkLabel_NMI.Text.Substring(5, 4)
            情報ジャンプ()
        End If
    End Sub

    ''' <summary>
    ''' リスト切替 is set before リストオール検索 runs, so that search sees the flag raised for this jump.
    ''' </summary>
    Public Sub 情報ジャンプ()

        リスト切替 = True
        リストオール検索()

    End Sub


#End Region

#Region "検索表示ボタン(横に)"

    Private Sub Button_検索_表示非表示_Click(sender As System.Object, e As System.EventArgs) Handles Button_検索表示非表示.Click

        ' Only the working area's height is used: it caps the form height in both layouts.
        Dim width As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        Dim heigt As Integer = Me.Height

        ' The button text serves as the state. "<<< 検索" means the panel is open, so this click
        ' narrows the form to 450 wide; otherwise the form widens. Height is kept in both cases.
        If Button_検索表示非表示.Text = "<<< 検索" Then
            Me.Size = New Size(450, heigt)
            Me.MinimumSize = New Size(450, 490)
            Me.MaximumSize = New Size(450, width.Height)
            Button_検索表示非表示.Text = "検索 >>>"
        Else
            Me.Size = New Size(602, heigt)
            Me.MinimumSize = New Size(630, 490)
            Me.MaximumSize = New Size(630, width.Height)
            Button_検索表示非表示.Text = "<<< 検索"
        End If
    End Sub

    Public Sub 検索ボタン()
        ' Opens the search panel only when it is collapsed; calling it while the panel is open
        ' changes nothing.
        If Button_検索表示非表示.Text = "検索 >>>" Then
            Button_検索表示非表示.PerformClick()
        End If
    End Sub

#End Region

#Region "入力する文字の制限"

    Private Sub TextBox_任意データ_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_コードデータ_OP.KeyPress, TextBox_コードデータ_DATA.KeyPress, TextBox_コード3行_1行.KeyPress,
                       TextBox_コード3行_3行.KeyPress, TextBox_コード3行_2行.KeyPress, TextBox_リスト1_アドレスジャンプ.KeyPress, TextBox_リスト2_アドレスジャンプ.KeyPress, TextBox_リスト3_アドレスジャンプ.KeyPress,
                       TextBox_BM1.KeyPress, TextBox_BM2.KeyPress, TextBox_BM3.KeyPress
        ' Lets through only 0-9, A-F, a-f and Backspace; any other key is marked handled and never
        ' reaches the text box.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And e.KeyChar <> "A"c And e.KeyChar <> "a"c _
            And e.KeyChar <> "B"c And e.KeyChar <> "b"c _
            And e.KeyChar <> "C"c And e.KeyChar <> "c"c _
            And e.KeyChar <> "D"c And e.KeyChar <> "d"c _
            And e.KeyChar <> "E"c And e.KeyChar <> "e"c _
            And e.KeyChar <> "F"c And e.KeyChar <> "f"c _
            And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

#End Region


#Region "チェックボックス"

    Private Sub CkBox_リスト1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CkBox_リスト1.CheckedChanged
        ' The ROM combo box is usable only while its tab's check box is ticked; the same rule
        ' applies to lists 2 and 3 below.
        If CkBox_リスト1.Checked = True Then
            CmbBox_リスト1_ROM.Enabled = True
        Else
            CmbBox_リスト1_ROM.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CkBox_リスト2.CheckedChanged
        If CkBox_リスト2.Checked = True Then
            CmbBox_リスト2_ROM.Enabled = True
        Else
            CmbBox_リスト2_ROM.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CkBox_リスト3.CheckedChanged
        If CkBox_リスト3.Checked = True Then
            CmbBox_リスト3_ROM.Enabled = True
        Else
            CmbBox_リスト3_ROM.Enabled = False
        End If
    End Sub

#End Region

#Region "フォームの情報をそのままメニュー化する（互換性にて）"

    ''' <summary>
    ''' Makes the two menu items behave as a radio pair: the clicked item is checked and the other
    ''' is unchecked.
    ''' </summary>
    Private Sub ToolStripMenuItem_大文字_Click_1(sender As Object, e As EventArgs) Handles _
              ToolStripMenuItem_大文字.Click, ToolStripMenuItem_小文字.Click

        Dim itms As ToolStripMenuItem() = {ToolStripMenuItem_大文字, ToolStripMenuItem_小文字}

        For Each itm As ToolStripMenuItem In itms
            If Object.ReferenceEquals(itm, sender) Then
                itm.CheckState = CheckState.Checked
            Else
                itm.CheckState = CheckState.Unchecked
            End If
        Next itm

        ' The setting is True exactly when the upper-case item is the checked one.
        If ToolStripMenuItem_大文字.Checked = True Then
            My.Settings.文字_大小 = True
        Else
            My.Settings.文字_大小 = False
        End If

    End Sub
#End Region

End Class
