' Form1 handlers for the disassembly lists, vector links, the search panel, hex-only text boxes
' and a CRC32 of the BIOS data. Most list handlers first call リスト判定, which sets リスト表示 and points
' the shared field list at the current tab's ListView. They stop early when that list has no rows.
' The vector link labels put a four-digit address into list_JP and then go through 情報ジャンプ.
' BIOS_CRC計算 fills CRC32Table through SetCRC32Table on first use, folds every byte of ArData_bios
' through it and stores the eight-digit hex result in the field CRC.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Builds one text line per row and copies the result to the clipboard. It walks every row of
    ''' list.Items, not only the selected rows, and joins the five columns with tabs.
    ''' </summary>
    Private Sub 選択リストコピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 選択リストコピーToolStripMenuItem.Click
        リスト判定()
        ' An empty list on the current tab leaves the clipboard untouched. This also keeps an
        ' empty string away from Clipboard.SetText, which rejects empty text.
        If Not リスト表示 Then Exit Sub


        Dim pc As String = ""
        Dim Tencod_sp As String = ""
        Dim mn As String = ""
        Dim AD As String = ""
        Dim mn_s As String = ""
        Dim tx As String = ""
        Dim copy_tx As String = ""
        For Each lvi As ListViewItem In list.Items
            ' The address column is left-padded to four digits, so "A5" becomes "00A5 :" followed
            ' by a tab.
            pc = (lvi.SubItems(0).Text).PadLeft(4, "0"c) & " :" & vbTab
            ' Byte texts of eight or more characters, such as "20 00 80", get one tab, and shorter
            ' ones such as "A9 01" get two. This keeps the mnemonic column lined up at the next
            ' tab stop.
            If lvi.SubItems(1).Text.Length >= 8 Then
                Tencod_sp = lvi.SubItems(1).Text & vbTab
            Else
                Tencod_sp = lvi.SubItems(1).Text & vbTab & vbTab
            End If
            mn = lvi.SubItems(2).Text & vbTab
            AD = lvi.SubItems(3).Text & vbTab
            ' Column 4 becomes a trailing "; " comment, and each row ends with CRLF.
            mn_s = "; " & lvi.SubItems(4).Text & vbCrLf
            ' Each pass appends the new row to the text gathered so far, so rows keep list order.
            tx = copy_tx & pc & Tencod_sp & mn & AD & mn_s
            copy_tx = tx
        Next

        ' Replaces whatever the clipboard held before.
        Clipboard.SetText(copy_tx)
        copy_tx = ""
    End Sub

    Private Sub ToolStripMenuItem_リストクリア_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_リストクリア.Click
        ' Each tab index from 0 to 2 owns one disassembly list and two memory views, and those
        ' three are cleared together. Any other tab index clears nothing.
        If TabControl1.SelectedIndex = 0 Then
            クリア_逆アセ_リスト1()
            クリア_メモリ11()
            クリア_メモリ12()

        ElseIf TabControl1.SelectedIndex = 1 Then
            クリア_逆アセ_リスト2()
            クリア_メモリ21()
            クリア_メモリ22()

        ElseIf TabControl1.SelectedIndex = 2 Then
            クリア_逆アセ_リスト3()
            クリア_メモリ31()
            クリア_メモリ32()
        End If
    End Sub

    Private Sub ニーモニック詳細ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ニーモニック詳細ToolStripMenuItem.Click
        ' Any exception from オペコード詳細 is caught here and reported in a critical message box, so the
        ' form keeps running.
        Try
            オペコード詳細()

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Shared click handler for all three disassembly lists. It refreshes the jump menu items so
    ''' they offer the selected instruction's address plus each byte offset inside that instruction.
    ''' </summary>
    Private Sub ListView_アセンブラ表示_Click(sender As Object, e As EventArgs) _
        Handles ListView_リスト1_アセンブラ表示.Click, ListView_リスト2_アセンブラ表示.Click, ListView_リスト3_アセンブラ表示.Click

        Dim i As Integer
        Dim d_br As String


        ' The arrays are parallel and indexed by byte offset 0, 1 or 2. tg_re has Nothing at index
        ' 0, so it is only touched when i is 1 or more. Items are held as Object, so Enabled and
        ' text are set through late binding.
        Dim Tag_hoshin() As Object = {ToolStripMenuItem_JSR_1, ToolStripMenuItem_JSR_2, ToolStripMenuItem_JSR_3}
        Dim TagJMP() As Object = {ToolStripMenuItem_JMP_1, ToolStripMenuItem_JMP_2, ToolStripMenuItem_JMP_3}
        Dim TagB() As Object = {ToolStripMenuItem_分岐_1, ToolStripMenuItem_分岐_2, ToolStripMenuItem_分岐_3}
        Dim tg_re() As Object = {Nothing, ToolStripMenuItem_再逆アセ1, ToolStripMenuItem_再逆アセ2}
        Dim hantei As String
        Dim dp As Integer
        Dim lvi As ListViewItem
        ' Every item is first disabled and given a bare label ("±0", "＋1", "＋2"). This happens
        ' before the empty-list check, so an empty list leaves all of them disabled.
        For i = 0 To 2
            Tag_hoshin(i).Enabled = False
            TagJMP(i).Enabled = False
            TagB(i).Enabled = False
            If i = 0 Then
                Tag_hoshin(i).text = "±" & i
                TagJMP(i).text = "±" & i
                TagB(i).text = "±" & i
            Else
                tg_re(i).Enabled = False
                Tag_hoshin(i).text = "＋" & i
                TagJMP(i).text = "＋" & i
                TagB(i).text = "＋" & i
                tg_re(i).text = "＋" & i
            End If
        Next

        リスト判定()
        If Not (リスト表示) Then Exit Sub

        lvi = New ListViewItem
        ' Expects at least one selected row, and only the first selected row is used.
        lvi = (list.SelectedItems(0))

        d_br = lvi.Text
        ' The address column is parsed as hex, for example "C000" gives 49152.
        dp = Convert.ToInt32(d_br, 16)

        hantei = lvi.SubItems(1).Text
        Dim bt As Integer

        ' The instruction length comes from the width of the byte column. "A9" (2 characters)
        ' gives 1, "A9 01" (5) gives 2 and "20 00 80" (8) gives 3. Any other width leaves bt at 0,
        ' so the loop below does not run and everything stays disabled.
        If hantei.Length = 2 Then
            bt = 1
        ElseIf hantei.Length = 5 Then
            bt = 2
        ElseIf hantei.Length = 8 Then
            bt = 3
        End If


        ' Enables one item set per byte of the instruction. For dp = &HC000 and bt = 3, the labels
        ' become "±0 [C000]", "＋1 [C001]" and "＋2 [C002]", and the re-disassembly items become "＋1
        ' [C001～]" and "＋2 [C002～]".
        For i = 0 To (bt - 1)
            Tag_hoshin(i).Enabled = True
            TagJMP(i).Enabled = True
            TagB(i).Enabled = True

            If i = 0 Then
                ' Hex drops leading zeros, so PadLeft restores four digits, for example &HA shows
                ' as "000A".
                Tag_hoshin(i).text = "±0 [" & Hex(dp).PadLeft(4, "0"c) & "]"
                TagJMP(i).text = "±0 [" & Hex(dp).PadLeft(4, "0"c) & "]"
                TagB(i).text = "±0 [" & Hex(dp).PadLeft(4, "0"c) & "]"
            Else
                tg_re(i).Enabled = True
                Tag_hoshin(i).text = "＋" & i & " [" & Hex(dp + i).PadLeft(4, "0"c) & "]"
                TagJMP(i).text = "＋" & i & " [" & Hex(dp + i).PadLeft(4, "0"c) & "]"
                TagB(i).text = "＋" & i & " [" & Hex(dp + i).PadLeft(4, "0"c) & "]"
                tg_re(i).text = "＋" & i & " [" & Hex(dp + i).PadLeft(4, "0"c) & "～]"
            End If
        Next i
    End Sub

    ''' <summary>
    ''' This is the guard shared by the list handlers. list is only reassigned when the tab's list
    ''' has rows, so on an empty tab it keeps pointing at the previously chosen list.
    ''' </summary>
    Sub リスト判定()
        リスト表示 = True
        If リスト(TabControl1.SelectedIndex).Items.Count = 0 Then
            リスト表示 = False
        Else
            ' リスト is indexed by the selected tab, so tab 1 uses リスト(1).
            list = リスト(TabControl1.SelectedIndex)
        End If
    End Sub

    Private Sub LinkLabel_NMI1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_NMI1.LinkClicked
        ' The dashed text marks a vector with no address. Otherwise "NMI-1:$" is seven characters,
        ' so Substring(7, 4) takes the address, for example "C000" from "NMI-1:$C000".
        If LinkLabel_NMI1.Text = "NMI-1:$----" Then Exit Sub
        list_JP = LinkLabel_NMI1.Text.Substring(7, 4)
        情報ジャンプ()
    End Sub

    Private Sub LinkLabel_NMI2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_NMI2.LinkClicked
        If LinkLabel_NMI2.Text = "NMI-2:$----" Then Exit Sub
        list_JP = LinkLabel_NMI2.Text.Substring(7, 4)
        情報ジャンプ()

    End Sub

    Private Sub LinkLabel_NMI3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_NMI3.LinkClicked
        If LinkLabel_NMI3.Text = "NMI-3:$----" Then Exit Sub
        list_JP = LinkLabel_NMI3.Text.Substring(7, 4)
        情報ジャンプ()
    End Sub


    Private Sub LinkLabel_RST_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_RST.LinkClicked
        If LinkLabel_RST.Text = "RST:$----" Then Exit Sub
        ' "RST:$" is five characters long, so the address starts at index 5. The IRQ label below
        ' uses the same layout.
        list_JP = LinkLabel_RST.Text.Substring(5, 4)
        情報ジャンプ()
    End Sub

    Private Sub LinkLabel_IRQ_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_IRQ.LinkClicked
        If LinkLabel_IRQ.Text = "IRQ:$----" Then Exit Sub
        list_JP = LinkLabel_IRQ.Text.Substring(5, 4)

        情報ジャンプ()
    End Sub


    ''' <summary>
    ''' Sets リスト切替 to True and then runs リストオール検索, with list_JP already filled in by the calling
    ''' link handler.
    ''' </summary>
    Sub 情報ジャンプ()
        リスト切替 = True
        リストオール検索()
    End Sub

    Private Sub Button_検索表示非表示_Click(sender As Object, e As EventArgs) Handles Button_検索表示非表示.Click
        ' The working-area height becomes the maximum height, so the form can still be stretched
        ' vertically to the screen while its width stays fixed.
        Dim scfr As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim h As Integer
        h = Me.Height

        ' The button text holds the panel state. "<<< 検索" means the search panel is open, so the
        ' click narrows the form to 450 pixels; otherwise it widens the form to 630 pixels. The
        ' current height is kept.
        If (Button_検索表示非表示.Text = "<<< 検索") Then
            ' Setting the minimum and maximum to the same width locks it. That pair also enforces
            ' the final width if the Size assignment was clamped by the limits still in place from
            ' the previous state.
            Me.Size = New Size(450, h)
            Me.MinimumSize = New Size(450, 480)
            Me.MaximumSize = New Size(450, scfr.Height)
            Button_検索表示非表示.Text = "検索 >>>"
        Else
            Me.Size = New Size(630, h)
            Me.MinimumSize = New Size(630, 480)
            Me.MaximumSize = New Size(630, scfr.Height)
            Button_検索表示非表示.Text = "<<< 検索"
        End If
    End Sub

    ''' <summary>
    ''' Opens the search panel only when it is closed, going through PerformClick so the resize
    ''' logic above runs unchanged.
    ''' </summary>
    Sub 検索ボタン()
        If (Button_検索表示非表示.Text = "検索 >>>") Then
            Button_検索表示非表示.PerformClick()
        End If

    End Sub

    Private Sub CmbBox_ROM_SelectedIndexChanged(sender As Object, e As EventArgs) _
                                                Handles CmbBox_ROM.SelectedIndexChanged
        ' Exits when the combo box has no items, so the TYPE_DATA lookup below is not reached.
        If CmbBox_ROM.Items.Count = 0 Then Exit Sub
        ' TYPE_DATA is read by the combo box's selected index. The assembler button is enabled
        ' only for entries typed "PRG" or "RAM".
        If TYPE_DATA(CmbBox_ROM.SelectedIndex) = "PRG" OrElse TYPE_DATA(CmbBox_ROM.SelectedIndex) = "RAM" Then
            Button_アセンブラ表示.Enabled = True
        Else
            Button_アセンブラ表示.Enabled = False
        End If

    End Sub

    Private Sub TextBox_任意データ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        TxtBox_オペランド.KeyPress, TxtBox_オペコード.KeyPress, _
        TextBox_リスト1_アドレスジャンプ.KeyPress, TextBox_リスト2_アドレスジャンプ.KeyPress, _
        TextBox_BM1.KeyPress, TextBox_BM2.KeyPress, TextBox_BM3.KeyPress

        ' Lets through only 0–9, A–F in either case and backspace. For any other key, such as "G"
        ' or a space, Handled is set so the character never reaches the text box.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) _
            And Not e.KeyChar = "A"c And Not e.KeyChar = "a"c And Not e.KeyChar = "B"c And Not e.KeyChar = "b"c _
            And Not e.KeyChar = "C"c And Not e.KeyChar = "c"c And Not e.KeyChar = "D"c And Not e.KeyChar = "d"c _
            And Not e.KeyChar = "E"c And Not e.KeyChar = "e"c And Not e.KeyChar = "F"c And Not e.KeyChar = "f"c _
            And Not e.KeyChar = vbBack Then

            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Fills all 256 entries of CRC32Table, indexed by a byte value, with fixed constants. Entry 0
    ''' is zero, so BIOS_CRC計算 uses entry 1 to tell whether the table has been filled.
    ''' </summary>
    Sub SetCRC32Table()

        'CRC32値を求めるテーブルを作成する
        CRC32Table(0) = &H0
        CRC32Table(1) = &H77073096
        CRC32Table(2) = &HEE0E612C
        CRC32Table(3) = &H990951BA
        CRC32Table(4) = &H76DC419
        CRC32Table(5) = &H706AF48F
        CRC32Table(6) = &HE963A535
        CRC32Table(7) = &H9E6495A3
        CRC32Table(8) = &HEDB8832
        CRC32Table(9) = &H79DCB8A4
        CRC32Table(10) = &HE0D5E91E
        CRC32Table(11) = &H97D2D988
        CRC32Table(12) = &H9B64C2B
        CRC32Table(13) = &H7EB17CBD
        CRC32Table(14) = &HE7B82D07
        CRC32Table(15) = &H90BF1D91
        CRC32Table(16) = &H1DB71064
        CRC32Table(17) = &H6AB020F2
        CRC32Table(18) = &HF3B97148
        CRC32Table(19) = &H84BE41DE
        CRC32Table(20) = &H1ADAD47D
        CRC32Table(21) = &H6DDDE4EB
        CRC32Table(22) = &HF4D4B551
        CRC32Table(23) = &H83D385C7
        CRC32Table(24) = &H136C9856
        CRC32Table(25) = &H646BA8C0
        CRC32Table(26) = &HFD62F97A
        CRC32Table(27) = &H8A65C9EC
        CRC32Table(28) = &H14015C4F
        CRC32Table(29) = &H63066CD9
        CRC32Table(30) = &HFA0F3D63
        CRC32Table(31) = &H8D080DF5
        CRC32Table(32) = &H3B6E20C8
        CRC32Table(33) = &H4C69105E
        CRC32Table(34) = &HD56041E4
        CRC32Table(35) = &HA2677172
        CRC32Table(36) = &H3C03E4D1
        CRC32Table(37) = &H4B04D447
        CRC32Table(38) = &HD20D85FD
        CRC32Table(39) = &HA50AB56B
        CRC32Table(40) = &H35B5A8FA
        CRC32Table(41) = &H42B2986C
        CRC32Table(42) = &HDBBBC9D6
        CRC32Table(43) = &HACBCF940
        CRC32Table(44) = &H32D86CE3
        CRC32Table(45) = &H45DF5C75
        CRC32Table(46) = &HDCD60DCF
        CRC32Table(47) = &HABD13D59
        CRC32Table(48) = &H26D930AC
        CRC32Table(49) = &H51DE003A
        CRC32Table(50) = &HC8D75180
        CRC32Table(51) = &HBFD06116
        CRC32Table(52) = &H21B4F4B5
        CRC32Table(53) = &H56B3C423
        CRC32Table(54) = &HCFBA9599
        CRC32Table(55) = &HB8BDA50F
        CRC32Table(56) = &H2802B89E
        CRC32Table(57) = &H5F058808
        CRC32Table(58) = &HC60CD9B2
        CRC32Table(59) = &HB10BE924
        CRC32Table(60) = &H2F6F7C87
        CRC32Table(61) = &H58684C11
        CRC32Table(62) = &HC1611DAB
        CRC32Table(63) = &HB6662D3D
        CRC32Table(64) = &H76DC4190
        CRC32Table(65) = &H1DB7106
        CRC32Table(66) = &H98D220BC
        CRC32Table(67) = &HEFD5102A
        CRC32Table(68) = &H71B18589
        CRC32Table(69) = &H6B6B51F
        CRC32Table(70) = &H9FBFE4A5
        CRC32Table(71) = &HE8B8D433
        CRC32Table(72) = &H7807C9A2
        CRC32Table(73) = &HF00F934
        CRC32Table(74) = &H9609A88E
        CRC32Table(75) = &HE10E9818
        CRC32Table(76) = &H7F6A0DBB
        CRC32Table(77) = &H86D3D2D
        CRC32Table(78) = &H91646C97
        CRC32Table(79) = &HE6635C01
        CRC32Table(80) = &H6B6B51F4
        CRC32Table(81) = &H1C6C6162
        CRC32Table(82) = &H856530D8
        CRC32Table(83) = &HF262004E
        CRC32Table(84) = &H6C0695ED
        CRC32Table(85) = &H1B01A57B
        CRC32Table(86) = &H8208F4C1
        CRC32Table(87) = &HF50FC457
        CRC32Table(88) = &H65B0D9C6
        CRC32Table(89) = &H12B7E950
        CRC32Table(90) = &H8BBEB8EA
        CRC32Table(91) = &HFCB9887C
        CRC32Table(92) = &H62DD1DDF
        CRC32Table(93) = &H15DA2D49
        CRC32Table(94) = &H8CD37CF3
        CRC32Table(95) = &HFBD44C65
        CRC32Table(96) = &H4DB26158
        CRC32Table(97) = &H3AB551CE
        CRC32Table(98) = &HA3BC0074
        CRC32Table(99) = &HD4BB30E2
        CRC32Table(100) = &H4ADFA541
        CRC32Table(101) = &H3DD895D7
        CRC32Table(102) = &HA4D1C46D
        CRC32Table(103) = &HD3D6F4FB
        CRC32Table(104) = &H4369E96A
        CRC32Table(105) = &H346ED9FC
        CRC32Table(106) = &HAD678846
        CRC32Table(107) = &HDA60B8D0
        CRC32Table(108) = &H44042D73
        CRC32Table(109) = &H33031DE5
        CRC32Table(110) = &HAA0A4C5F
        CRC32Table(111) = &HDD0D7CC9
        CRC32Table(112) = &H5005713C
        CRC32Table(113) = &H270241AA
        CRC32Table(114) = &HBE0B1010
        CRC32Table(115) = &HC90C2086
        CRC32Table(116) = &H5768B525
        CRC32Table(117) = &H206F85B3
        CRC32Table(118) = &HB966D409
        CRC32Table(119) = &HCE61E49F
        CRC32Table(120) = &H5EDEF90E
        CRC32Table(121) = &H29D9C998
        CRC32Table(122) = &HB0D09822
        CRC32Table(123) = &HC7D7A8B4
        CRC32Table(124) = &H59B33D17
        CRC32Table(125) = &H2EB40D81
        CRC32Table(126) = &HB7BD5C3B
        CRC32Table(127) = &HC0BA6CAD
        CRC32Table(128) = &HEDB88320
        CRC32Table(129) = &H9ABFB3B6
        CRC32Table(130) = &H3B6E20C
        CRC32Table(131) = &H74B1D29A
        CRC32Table(132) = &HEAD54739
        CRC32Table(133) = &H9DD277AF
        CRC32Table(134) = &H4DB2615
        CRC32Table(135) = &H73DC1683
        CRC32Table(136) = &HE3630B12
        CRC32Table(137) = &H94643B84
        CRC32Table(138) = &HD6D6A3E
        CRC32Table(139) = &H7A6A5AA8
        CRC32Table(140) = &HE40ECF0B
        CRC32Table(141) = &H9309FF9D
        CRC32Table(142) = &HA00AE27
        CRC32Table(143) = &H7D079EB1
        CRC32Table(144) = &HF00F9344
        CRC32Table(145) = &H8708A3D2
        CRC32Table(146) = &H1E01F268
        CRC32Table(147) = &H6906C2FE
        CRC32Table(148) = &HF762575D
        CRC32Table(149) = &H806567CB
        CRC32Table(150) = &H196C3671
        CRC32Table(151) = &H6E6B06E7
        CRC32Table(152) = &HFED41B76
        CRC32Table(153) = &H89D32BE0
        CRC32Table(154) = &H10DA7A5A
        CRC32Table(155) = &H67DD4ACC
        CRC32Table(156) = &HF9B9DF6F
        CRC32Table(157) = &H8EBEEFF9
        CRC32Table(158) = &H17B7BE43
        CRC32Table(159) = &H60B08ED5
        CRC32Table(160) = &HD6D6A3E8
        CRC32Table(161) = &HA1D1937E
        CRC32Table(162) = &H38D8C2C4
        CRC32Table(163) = &H4FDFF252
        CRC32Table(164) = &HD1BB67F1
        CRC32Table(165) = &HA6BC5767
        CRC32Table(166) = &H3FB506DD
        CRC32Table(167) = &H48B2364B
        CRC32Table(168) = &HD80D2BDA
        CRC32Table(169) = &HAF0A1B4C
        CRC32Table(170) = &H36034AF6
        CRC32Table(171) = &H41047A60
        CRC32Table(172) = &HDF60EFC3
        CRC32Table(173) = &HA867DF55
        CRC32Table(174) = &H316E8EEF
        CRC32Table(175) = &H4669BE79
        CRC32Table(176) = &HCB61B38C
        CRC32Table(177) = &HBC66831A
        CRC32Table(178) = &H256FD2A0
        CRC32Table(179) = &H5268E236
        CRC32Table(180) = &HCC0C7795
        CRC32Table(181) = &HBB0B4703
        CRC32Table(182) = &H220216B9
        CRC32Table(183) = &H5505262F
        CRC32Table(184) = &HC5BA3BBE
        CRC32Table(185) = &HB2BD0B28
        CRC32Table(186) = &H2BB45A92
        CRC32Table(187) = &H5CB36A04
        CRC32Table(188) = &HC2D7FFA7
        CRC32Table(189) = &HB5D0CF31
        CRC32Table(190) = &H2CD99E8B
        CRC32Table(191) = &H5BDEAE1D
        CRC32Table(192) = &H9B64C2B0
        CRC32Table(193) = &HEC63F226
        CRC32Table(194) = &H756AA39C
        CRC32Table(195) = &H26D930A
        CRC32Table(196) = &H9C0906A9
        CRC32Table(197) = &HEB0E363F
        CRC32Table(198) = &H72076785
        CRC32Table(199) = &H5005713
        CRC32Table(200) = &H95BF4A82
        CRC32Table(201) = &HE2B87A14
        CRC32Table(202) = &H7BB12BAE
        CRC32Table(203) = &HCB61B38
        CRC32Table(204) = &H92D28E9B
        CRC32Table(205) = &HE5D5BE0D
        CRC32Table(206) = &H7CDCEFB7
        CRC32Table(207) = &HBDBDF21
        CRC32Table(208) = &H86D3D2D4
        CRC32Table(209) = &HF1D4E242
        CRC32Table(210) = &H68DDB3F8
        CRC32Table(211) = &H1FDA836E
        CRC32Table(212) = &H81BE16CD
        CRC32Table(213) = &HF6B9265B
        CRC32Table(214) = &H6FB077E1
        CRC32Table(215) = &H18B74777
        CRC32Table(216) = &H88085AE6
        CRC32Table(217) = &HFF0F6A70
        CRC32Table(218) = &H66063BCA
        CRC32Table(219) = &H11010B5C
        CRC32Table(220) = &H8F659EFF
        CRC32Table(221) = &HF862AE69
        CRC32Table(222) = &H616BFFD3
        CRC32Table(223) = &H166CCF45
        CRC32Table(224) = &HA00AE278
        CRC32Table(225) = &HD70DD2EE
        CRC32Table(226) = &H4E048354
        CRC32Table(227) = &H3903B3C2
        CRC32Table(228) = &HA7672661
        CRC32Table(229) = &HD06016F7
        CRC32Table(230) = &H4969474D
        CRC32Table(231) = &H3E6E77DB
        CRC32Table(232) = &HAED16A4A
        CRC32Table(233) = &HD9D65ADC
        CRC32Table(234) = &H40DF0B66
        CRC32Table(235) = &H37D83BF0
        CRC32Table(236) = &HA9BCAE53
        CRC32Table(237) = &HDEBB9EC5
        CRC32Table(238) = &H47B2CF7F
        CRC32Table(239) = &H30B5FFE9
        CRC32Table(240) = &HBDBDF21C
        CRC32Table(241) = &HCABAC28A
        CRC32Table(242) = &H53B39330
        CRC32Table(243) = &H24B4A3A6
        CRC32Table(244) = &HBAD03605
        CRC32Table(245) = &HCDD70693
        CRC32Table(246) = &H54DE5729
        CRC32Table(247) = &H23D967BF
        CRC32Table(248) = &HB3667A2E
        CRC32Table(249) = &HC4614AB8
        CRC32Table(250) = &H5D681B02
        CRC32Table(251) = &H2A6F2B94
        CRC32Table(252) = &HB40BBE37
        CRC32Table(253) = &HC30C8EA1
        CRC32Table(254) = &H5A05DF1B
        CRC32Table(255) = &H2D02EF8D
    End Sub

    Sub BIOS_CRC計算()

        'CRC32Tableが一度も設定されていない場合、CRC32値を求めるテーブルを作成する
        If (CRC32Table(1) = 0) Then
            SetCRC32Table()
        End If

        Dim index As Integer
        ' The running value starts at -1, with all 32 bits set.
        Dim crc_val As Integer = -1
        Dim c_t As Integer
        Dim crc_str As String


        ' One table lookup per byte of ArData_bios. The index c_t is the data byte XORed with the
        ' low byte of the running value, so it stays within 0 to 255 as long as each element holds
        ' a byte value.
        For index = 0 To ArData_bios.Length - 1
            'テーブルと演算し、crcの値を更新する
            c_t = ArData_bios(index) Xor (crc_val And &HFF)
            ' Integer is signed, so this line builds a logical right shift by 8. Masking with
            ' &HFFFFFF00 first makes the division exact, and the final And &HFFFFFF clears the
            ' sign bits that a negative quotient carries. For crc_val = -1, the mask gives -256,
            ' the division gives -1 and the last And gives &H00FFFFFF. The XOR with the table
            ' entry happens last because Xor binds more loosely than And.
            crc_val = (crc_val And &HFFFFFF00) \ &H100 And &HFFFFFF Xor CRC32Table(c_t)
        Next index
        'CRC32値を反転する
        crc_val = crc_val Xor &HFFFFFFFF
        ' Hex gives the two's-complement digits in upper case without leading zeros, for example
        ' &H0000ABCD becomes "ABCD". The next step pads this to "0000ABCD".
        crc_str = Hex(crc_val)

        If Len(crc_str) < 8 Then
            crc_str = New String("0"c, 8 - Len(crc_str)) & crc_str
        End If
        ' With no data the loop never runs and -1 Xor -1 is already 0, so both branches yield
        ' "00000000".
        If ArData_bios.Length = 0 Then
            CRC = "00000000"
        Else
            ' The result is left in the shared field CRC as eight upper-case hex digits.
            CRC = crc_str
        End If

    End Sub

End Class
