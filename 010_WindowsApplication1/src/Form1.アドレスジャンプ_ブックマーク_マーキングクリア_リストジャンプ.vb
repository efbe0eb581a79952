' Navigation for the six disassembly ListViews on Form1: address boxes, bookmark combo boxes, a
' marking back button for list 6, and jumps from a ROM address search result. Most jumps call
' ListView.FindItemWithText as a prefix search from index 0, then make the found row the TopItem
' so it is the first visible row. The shared bookmark and clear handlers serve all six control
' sets by mapping the clicked control's name to a number 1–6 in TEXTBUTTON_No, which must be set
' before BM_TEXT, BM_COMB or ADDR_TEXT are indexed. The ROM search double-click turns a ROM
' address into a list-local address in list_JP and calls リストオール検索, while リストジャンプ offers to switch
' to tab TAB_No and scroll list to list_JP.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "宣言及び初期設定他"
    'Form1


    'リスト6

#End Region


#Region "ジャンプ"

    'ジャンプマーキングボタン
    Private Sub Button_リスト6_マーキング戻る2_Click(sender As Object, e As EventArgs) Handles Button_リスト6_マーキング戻る2.Click

        ' An empty marking box skips the jump, but the history step below still runs, so the
        ' button can still load an earlier marking.
        If TextBox_リスト6_マーキング2.Text <> "" Then
            ' FindItemWithText with isPrefixSearch True matches the first row whose text starts
            ' with the box text, so "1A" finds a row "1A00" if no earlier row starts with "1A".
            Dim UserItem = ListView_リスト6_アセンブラ表示.FindItemWithText(TextBox_リスト6_マーキング2.Text, False, 0, True)
            If UserItem Is Nothing = False Then
                ListView_リスト6_アセンブラ表示.TopItem = UserItem
                ListView_リスト6_アセンブラ表示.TopItem = UserItem
                ListView_リスト6_アセンブラ表示.TopItem = UserItem

                ' Selecting the row and focusing the ListView highlights the jumped-to line as
                ' well as scrolling to it.
                UserItem.Selected = True
                ListView_リスト6_アセンブラ表示.Select()


            End If
        End If


        ' M_C62 counts the stored markings in M_ADD62 and acts as a stack pointer. With M_C62 = 3
        ' the box gets M_ADD62(1, 0) and the count drops to 2, so each press steps back one entry.
        ' With 1 the box is cleared and the count becomes 0. With 0 nothing changes.
        If M_C62 >= 2 Then
            TextBox_リスト6_マーキング2.Text = M_ADD62(M_C62 - 2, 0)
            M_C62 = M_C62 - 1
        ElseIf M_C62 = 1 Then
            TextBox_リスト6_マーキング2.Text = ""
            M_C62 = 0
        End If
    End Sub

    ''' <summary>
    ''' Also bound to TextChanged, so it runs on every keystroke: typing "C" jumps to the first row
    ''' starting with "C", and "C0" narrows it further. The button click repeats the jump for the
    ''' current text.
    ''' </summary>
    Private Sub searchBox_TextChanged(sender As Object, e As EventArgs) Handles TextBox_リスト1_アドレスジャンプ.TextChanged, Button_リスト1_アドレスジャンプ.Click
        ' Clearing the box fires TextChanged with empty text; this exit leaves the scroll position
        ' unchanged.
        If Me.TextBox_リスト1_アドレスジャンプ.Text = "" Then Exit Sub
        Dim UserItem = ListView_リスト1_アセンブラ表示.FindItemWithText(TextBox_リスト1_アドレスジャンプ.Text, False, 0, True)
        ' If no row matches, the view stays where it was and nothing is reported.
        If UserItem Is Nothing = False Then
            ListView_リスト1_アセンブラ表示.TopItem = UserItem
            ListView_リスト1_アセンブラ表示.TopItem = UserItem
            ListView_リスト1_アセンブラ表示.TopItem = UserItem


        End If
    End Sub

    ''' <summary>
    ''' Same prefix jump as the list 1 handler, applied to list 2's box and ListView.
    ''' </summary>
    Private Sub TextBox_リスト2_アドレスジャンプ_TextChanged(sender As Object, e As EventArgs) Handles TextBox_リスト2_アドレスジャンプ.TextChanged, Button_リスト2_アドレスジャンプ.Click
        If TextBox_リスト2_アドレスジャンプ.Text = "" Then Exit Sub
        Dim UserItem = ListView_リスト2_アセンブラ表示.FindItemWithText(TextBox_リスト2_アドレスジャンプ.Text, False, 0, True)
        If UserItem Is Nothing = False Then
            ListView_リスト2_アセンブラ表示.TopItem = UserItem
            ListView_リスト2_アセンブラ表示.TopItem = UserItem
            ListView_リスト2_アセンブラ表示.TopItem = UserItem

        End If
    End Sub

    ''' <summary>
    ''' Same prefix jump, applied to list 3.
    ''' </summary>
    Private Sub TextBox_リスト3_アドレスジャンプ_TextChanged(sender As Object, e As EventArgs) Handles TextBox_リスト3_アドレスジャンプ.TextChanged, Button_リスト3_アドレスジャンプ.Click
        If TextBox_リスト3_アドレスジャンプ.Text = "" Then Exit Sub
        Dim UserItem = ListView_リスト3_アセンブラ表示.FindItemWithText(TextBox_リスト3_アドレスジャンプ.Text, False, 0, True)
        If UserItem Is Nothing = False Then
            ListView_リスト3_アセンブラ表示.TopItem = UserItem
            ListView_リスト3_アセンブラ表示.TopItem = UserItem
            ListView_リスト3_アセンブラ表示.TopItem = UserItem
        End If
    End Sub

    ''' <summary>
    ''' Same prefix jump, applied to list 4.
    ''' </summary>
    Private Sub TextBox_リスト4_アドレスジャンプ_TextChanged(sender As Object, e As EventArgs) Handles TextBox_リスト4_アドレスジャンプ.TextChanged, Button_リスト4_アドレスジャンプ.Click
        If TextBox_リスト4_アドレスジャンプ.Text = "" Then Exit Sub
        Dim UserItem = ListView_リスト4_アセンブラ表示.FindItemWithText(TextBox_リスト4_アドレスジャンプ.Text, False, 0, True)
        If UserItem Is Nothing = False Then
            ListView_リスト4_アセンブラ表示.TopItem = UserItem
            ListView_リスト4_アセンブラ表示.TopItem = UserItem
            ListView_リスト4_アセンブラ表示.TopItem = UserItem
        End If
    End Sub

    ''' <summary>
    ''' Same prefix jump, applied to list 5.
    ''' </summary>
    Private Sub TextBox_リスト5_アドレスジャンプ_TextChanged(sender As Object, e As EventArgs) Handles TextBox_リスト5_アドレスジャンプ.TextChanged, Button_リスト5_アドレスジャンプ.Click
        If TextBox_リスト5_アドレスジャンプ.Text = "" Then Exit Sub
        Dim UserItem = ListView_リスト5_アセンブラ表示.FindItemWithText(TextBox_リスト5_アドレスジャンプ.Text, False, 0, True)
        If UserItem Is Nothing = False Then
            ListView_リスト5_アセンブラ表示.TopItem = UserItem
            ListView_リスト5_アセンブラ表示.TopItem = UserItem
            ListView_リスト5_アセンブラ表示.TopItem = UserItem

        End If
    End Sub

    ''' <summary>
    ''' Same prefix jump for list 6. Unlike the marking button, it does not select or focus the row.
    ''' </summary>
    Private Sub TextBox_リスト6_アドレスジャンプ_TextChanged(sender As Object, e As EventArgs) Handles TextBox_リスト6_アドレスジャンプ.TextChanged, Button_リスト6_アドレスジャンプ.Click
        If TextBox_リスト6_アドレスジャンプ.Text = "" Then Exit Sub
        Dim UserItem = ListView_リスト6_アセンブラ表示.FindItemWithText(TextBox_リスト6_アドレスジャンプ.Text, False, 0, True)
        If UserItem Is Nothing = False Then
            ListView_リスト6_アセンブラ表示.TopItem = UserItem
            ListView_リスト6_アセンブラ表示.TopItem = UserItem
            ListView_リスト6_アセンブラ表示.TopItem = UserItem

        End If
    End Sub


    '同一処理(Button_リスト_アドレス消去_Click)
    Private Sub Button_リスト_アドレス消去_Click(sender As Object, e As EventArgs) Handles Button_リスト1_アドレスクリア.Click, Button_リスト2_アドレスクリア.Click, Button_リスト3_アドレスクリア.Click, Button_リスト4_アドレスクリア.Click, Button_リスト5_アドレスクリア.Click, Button_リスト6_アドレスクリア.Click
        ' One handler serves all six clear buttons; the button's Name decides which address box is
        ' emptied.
        Dim thisBtn As Button = CType(sender, Button)

        テキストボタンNo取得(thisBtn.Name)
        ' ADDR_TEXT is indexed 1–6 by TEXTBUTTON_No. Emptying the box fires its TextChanged
        ' handler, which exits at once on empty text.
        ADDR_TEXT(TEXTBUTTON_No).Text = ""

    End Sub
#End Region


#Region " ブックマーク処理 "


    ' 基本　テキストボタン
    Public Function テキストボタンNo取得(テキストボタン名 As String)
        ' Each Case groups every control of one bookmark set plus that list's address clear
        ' button, so any of them gives the same number.
        Select Case テキストボタン名
            Case "Button_BM1", "Button_CL_BM1", "Button_JP_BM1", "TextBox_BM1", "Button_TCL_BM1", "Button_リスト1_アドレスクリア"
                TEXTBUTTON_No = 1
            Case "Button_BM2", "Button_CL_BM2", "Button_JP_BM2", "TextBox_BM2", "Button_TCL_BM2", "Button_リスト2_アドレスクリア"
                TEXTBUTTON_No = 2
            Case "Button_BM3", "Button_CL_BM3", "Button_JP_BM3", "TextBox_BM3", "Button_TCL_BM3", "Button_リスト3_アドレスクリア"
                TEXTBUTTON_No = 3
            Case "Button_BM4", "Button_CL_BM4", "Button_JP_BM4", "TextBox_BM4", "Button_TCL_BM4", "Button_リスト4_アドレスクリア"
                TEXTBUTTON_No = 4
            Case "Button_BM5", "Button_CL_BM5", "Button_JP_BM5", "TextBox_BM5", "Button_TCL_BM5", "Button_リスト5_アドレスクリア"
                TEXTBUTTON_No = 5
            Case "Button_BM6", "Button_CL_BM6", "Button_JP_BM6", "TextBox_BM6", "Button_TCL_BM6", "Button_リスト6_アドレスクリア"
                ' A name not listed leaves TEXTBUTTON_No at its previous value, so an unlisted
                ' control would act on whichever set was used last.
                TEXTBUTTON_No = 6
        End Select
        ' Callers ignore this return value and read the shared TEXTBUTTON_No field directly.
        Return TEXTBUTTON_No
    End Function


    '同一処理 (Button_BM_Click)
    Private Sub Button_BM_Click(sender As Object, e As EventArgs) Handles Button_BM1.Click, Button_BM2.Click, Button_BM3.Click, Button_BM4.Click, Button_BM5.Click, Button_BM6.Click
        Dim SEL_ADDR As String
        Dim thisBtn As Button = CType(sender, Button)

        テキストボタンNo取得(thisBtn.Name)
        SEL_ADDR = BM_TEXT(TEXTBUTTON_No).Text
        ' An empty bookmark text box adds nothing to the combo box.
        If SEL_ADDR = "" Then Exit Sub

        ' Duplicates are allowed: the same address added twice appears twice. Selecting Count - 1
        ' shows the newest entry, e.g. the third add selects index 2.
        BM_COMB(TEXTBUTTON_No).Items.Add(SEL_ADDR)
        BM_COMB(TEXTBUTTON_No).SelectedIndex = BM_COMB(TEXTBUTTON_No).Items.Count - 1

    End Sub
    '同一処理 (Button_TCL_BM_Click)
    Private Sub Button_TCL_BM_Click(sender As Object, e As EventArgs) Handles Button_TCL_BM1.Click, Button_TCL_BM2.Click, Button_TCL_BM3.Click, Button_TCL_BM4.Click, Button_TCL_BM5.Click, Button_TCL_BM6.Click
        Dim thisBtn As Button = CType(sender, Button)

        テキストボタンNo取得(thisBtn.Name)
        ' Clears only the typed text; the combo box entries are kept.
        BM_TEXT(TEXTBUTTON_No).Text = ""

    End Sub
    '同一処理(Button_CL_BM_Click)

    Private Sub Button_CL_BM_Click(sender As Object, e As EventArgs) Handles Button_CL_BM1.Click, Button_CL_BM2.Click, Button_CL_BM3.Click, Button_CL_BM4.Click, Button_CL_BM5.Click, Button_CL_BM6.Click
        Dim thisBtn As Button = CType(sender, Button)

        テキストボタンNo取得(thisBtn.Name)
        ' Both guards stop RemoveAt from receiving -1 when the combo box is empty or has no
        ' selection.
        If BM_COMB(TEXTBUTTON_No).Items.Count = 0 Then Exit Sub
        If BM_COMB(TEXTBUTTON_No).SelectedIndex < 0 Then Exit Sub
        BM_COMB(TEXTBUTTON_No).Items.RemoveAt(BM_COMB(TEXTBUTTON_No).SelectedIndex)


    End Sub

    '* 関数  Button_JP_BM_Click(sender As Object, e As EventArgs)
    Private Sub Button_JP_BM_Click(sender As Object, e As EventArgs) Handles Button_JP_BM1.Click, Button_JP_BM2.Click, Button_JP_BM3.Click, Button_JP_BM4.Click, Button_JP_BM5.Click, Button_JP_BM6.Click
        Dim thisBtn As Button = CType(sender, Button)

        テキストボタンNo取得(thisBtn.Name)

        ' TEXTBUTTON_No is 1-based while the リスト array is 0-based, hence TEXTBUTTON_No - 1 below;
        ' set 1 jumps in リスト(0).
        If BM_COMB(TEXTBUTTON_No).SelectedItem Is Nothing Then Exit Sub
        ブックマークJP(リスト(TEXTBUTTON_No - 1), BM_COMB(TEXTBUTTON_No).SelectedItem)

    End Sub

    '* ブックマークＪＰ
    Public Sub ブックマークJP(リスト As ListView, アドレス As String)
        ' Same prefix search as the address boxes, but it works on any ListView passed in, so one
        ' routine serves all six bookmark sets.
        Dim UserItem = リスト.FindItemWithText(アドレス, False, 0, True)
        If UserItem Is Nothing = False Then

            With リスト
                .TopItem = UserItem
                .TopItem = UserItem
                .TopItem = UserItem
            End With
        End If
    End Sub


    ''' <summary>
    ''' Adds the first selected row's address text of the ListView that リスト判定 resolves into list, if
    ''' リスト表示 says one is active.
    ''' </summary>
    Private Sub ToolStripMenuItem_BM_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_BM.Click
        リスト判定()
        If リスト表示 Then
            Dim lvI As New ListViewItem
            lvI = list.SelectedItems.Item(0)

            ' The tab index picks the combo box: tabs 0–4 go to ComboBox_BM1–BM5, and any other
            ' index goes to ComboBox_BM6.
            If TabControl1.SelectedIndex = 0 Then
                Me.ComboBox_BM1.Items.Add(lvI.Text)
                Me.ComboBox_BM1.SelectedIndex = ComboBox_BM1.Items.Count - 1
            ElseIf TabControl1.SelectedIndex = 1 Then
                Me.ComboBox_BM2.Items.Add(lvI.Text)
                Me.ComboBox_BM2.SelectedIndex = ComboBox_BM2.Items.Count - 1
            ElseIf TabControl1.SelectedIndex = 2 Then
                Me.ComboBox_BM3.Items.Add(lvI.Text)
                Me.ComboBox_BM3.SelectedIndex = ComboBox_BM3.Items.Count - 1
            ElseIf TabControl1.SelectedIndex = 3 Then
                Me.ComboBox_BM4.Items.Add(lvI.Text)
                Me.ComboBox_BM4.SelectedIndex = ComboBox_BM4.Items.Count - 1
            ElseIf TabControl1.SelectedIndex = 4 Then
                Me.ComboBox_BM5.Items.Add(lvI.Text)
                Me.ComboBox_BM5.SelectedIndex = ComboBox_BM5.Items.Count - 1
            Else
                Me.ComboBox_BM6.Items.Add(lvI.Text)
                Me.ComboBox_BM6.SelectedIndex = ComboBox_BM6.Items.Count - 1
            End If
        End If
    End Sub

#End Region


#Region " マーキング処理 "

    ''' <summary>
    ''' Each clear button calls its own routine, named by list number and marker number (1 or 2), so
    ''' the twelve buttons clear independent stores.
    ''' </summary>
    Private Sub Buttonリスト1_マーキングクリア1_Click(sender As Object, e As EventArgs) Handles Buttonリスト1_マーキングクリア1.Click
        クリア_メモリ11()
    End Sub

    Private Sub Buttonリスト1_マーキングクリア2_Click(sender As Object, e As EventArgs) Handles Buttonリスト1_マーキングクリア2.Click
        クリア_メモリ12()
    End Sub

    Private Sub Buttonリスト2_マーキングクリア1_Click(sender As Object, e As EventArgs) Handles Buttonリスト2_マーキングクリア1.Click
        クリア_メモリ21()
    End Sub

    Private Sub Buttonリスト2_マーキングクリア2_Click(sender As Object, e As EventArgs) Handles Buttonリスト2_マーキングクリア2.Click
        クリア_メモリ22()
    End Sub


    Private Sub Buttonリスト3_マーキングクリア1_Click(sender As Object, e As EventArgs) Handles Buttonリスト3_マーキングクリア1.Click
        クリア_メモリ31()
    End Sub

    Private Sub Buttonリスト3_マーキングクリア2_Click(sender As Object, e As EventArgs) Handles Buttonリスト3_マーキングクリア2.Click
        クリア_メモリ32()
    End Sub

    Private Sub Buttonリスト4_マーキングクリア1_Click(sender As Object, e As EventArgs) Handles Buttonリスト4_マーキングクリア1.Click
        クリア_メモリ41()
    End Sub

    Private Sub Buttonリスト4_マーキングクリア2_Click(sender As Object, e As EventArgs) Handles Buttonリスト4_マーキングクリア2.Click
        クリア_メモリ42()
    End Sub


    Private Sub Buttonリスト5_マーキングクリア1_Click(sender As Object, e As EventArgs) Handles Buttonリスト5_マーキングクリア1.Click
        クリア_メモリ51()
    End Sub

    Private Sub Buttonリスト5_マーキングクリア2_Click(sender As Object, e As EventArgs) Handles Buttonリスト5_マーキングクリア2.Click
        クリア_メモリ52()
    End Sub

    Private Sub Buttonリスト6_マーキングクリア1_Click(sender As Object, e As EventArgs) Handles Buttonリスト6_マーキングクリア1.Click
        クリア_メモリ61()
    End Sub

    Private Sub Buttonリスト6_マーキングクリア2_Click(sender As Object, e As EventArgs) Handles Buttonリスト6_マーキングクリア2.Click
        クリア_メモリ62()
    End Sub

#End Region


#Region "ROM逆アセンブル結果検索"


    ''' <summary>
    ''' Runs on the list and list_JP set by the caller; リスト切替 is reset here after the double-click
    ''' handler set it to True.
    ''' </summary>
    Public Sub リストジャンプ()
        Dim UserItem = list.FindItemWithText(list_JP, False, 0, True)
        If UserItem Is Nothing = False Then
            Dim Result As Integer
            Dim i As Integer
            リスト切替 = False

            ' MSG1 names the list holding the target. Only a Yes answer changes the tab, selection
            ' or scroll position.
            Result = MsgBox("リスト" & MSG1 & "にジャンプ先の「$" & list_JP & "」があります。" & Chr(13) & "リスト" & MSG1 & "に切り替えますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "リスト切替")

            If Result = vbYes Then


                TabControl1.SelectedIndex = TAB_No


                list.Items(UserItem.Index).Selected = True
                list.Select()

                i = UserItem.Index  '選択したアイテム作成

                ' Scrolling to the last row first makes the later TopItem or EnsureVisible move
                ' upward, so the target lands near the top.
                list.EnsureVisible(list.Items.Count - 1)

                ' With 100 rows and target index 70, 70 > 59, so EnsureVisible(60) shows the final
                ' 40 rows. With target index 50, the target becomes TopItem. Math.Max keeps the
                ' index at 0 for lists under 40 rows.
                If i > list.Items.Count - 41 Then
                    list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                Else
                    list.TopItem = UserItem
                    list.TopItem = UserItem
                    list.TopItem = UserItem

                End If

                ' The label is written only when MSG2 is positive, showing the source list and
                ' address, then the jump target.
                If MSG2 > 0 Then
                    list_lbl.Text = "リスト" & MSG2 & "(" & list_ADD & ") → " & list_JP


                End If

            End If
        End If
    End Sub

    Private Sub ListView_リスト2_検索_DoubleClick(sender As Object, e As EventArgs) Handles ListView_ROMアドレス検索.DoubleClick
        ' An empty result list exits before SelectedItems.Item(0) is read.
        If ListView_ROMアドレス検索.Items.Count = 0 Then Exit Sub

        Dim lvI As New ListViewItem
        Dim add_i As Integer
        Dim j1 As Integer
        Dim j2 As Integer
        Dim j3 As Integer
        Dim j4 As Integer
        Dim j5 As Integer
        Dim j6 As Integer
        Dim k1 As Integer
        Dim k2 As Integer
        Dim k3 As Integer
        Dim k4 As Integer
        Dim k5 As Integer
        Dim k6 As Integer
        Dim l1 As Integer
        Dim l2 As Integer
        Dim l3 As Integer
        Dim l4 As Integer
        Dim l5 As Integer
        Dim l6 As Integer

        リスト切替 = True

        lvI = ListView_ROMアドレス検索.SelectedItems.Item(0)

        ' "なし" marks a result with no address, so nothing is parsed.
        If lvI.Text = "なし" Then Exit Sub

        l1 = 開始アドレス_リスト別(0)
        l2 = 開始アドレス_リスト別(1)
        l3 = 開始アドレス_リスト別(2)
        l4 = 開始アドレス_リスト別(3)
        l5 = 開始アドレス_リスト別(4)
        l6 = 開始アドレス_リスト別(5)

        k1 = ROMアドレス_リスト別(0)
        k2 = ROMアドレス_リスト別(1)
        k3 = ROMアドレス_リスト別(2)
        k4 = ROMアドレス_リスト別(3)
        k5 = ROMアドレス_リスト別(4)
        k6 = ROMアドレス_リスト別(5)

        ' The row text is read as hexadecimal, e.g. "4010" gives 16400.
        add_i = Convert.ToInt32(lvI.Text, 16)

        ' Each j is the offset of the ROM address from that list's ROM base in ROMアドレス_リスト別.
        j1 = add_i - k1  '相対アドレス（相対位置）
        j2 = add_i - k2  '相対アドレス（相対位置）
        j3 = add_i - k3  '相対アドレス（相対位置）
        j4 = add_i - k4  '相対アドレス（相対位置）
        j5 = add_i - k5  '相対アドレス（相対位置）
        j6 = add_i - k6  '相対アドレス（相対位置）

        ' The first list with 0 ≤ offset < 8192 (0x2000) wins. With add_i = &H4010, k1 = &H4000
        ' and l1 = &HC000, j1 = &H10 and list_JP becomes "C010". Hex output shorter than four
        ' digits is left-padded with zeros.
        If j1 >= 0 AndAlso j1 < 8192 Then
            list_JP = Hex(l1 + (j1)).PadLeft(4, "0")
        ElseIf j2 >= 0 AndAlso j2 < 8192 Then
            list_JP = Hex(l2 + (j2)).PadLeft(4, "0")
        ElseIf j3 >= 0 AndAlso j3 < 8192 Then
            list_JP = Hex(l3 + (j3)).PadLeft(4, "0")
        ElseIf j4 >= 0 AndAlso j4 < 8192 Then
            list_JP = Hex(l4 + (j4)).PadLeft(4, "0")
        ElseIf j5 >= 0 AndAlso j5 < 8192 Then
            list_JP = Hex(l5 + (j5)).PadLeft(4, "0")
        ElseIf j6 >= 0 AndAlso j6 < 8192 Then
            list_JP = Hex(l6 + (j6)).PadLeft(4, "0")
        Else
            ' An address outside every list's 8192-byte window gives no jump, and リストオール検索 is not
            ' called.
            Exit Sub
        End If

        リストオール検索()

    End Sub
#End Region




End Class
