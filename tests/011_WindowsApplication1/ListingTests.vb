Imports Xunit

''' <summary>
''' Each test saves its own 8 KB image to a .sms file, with Program at offset 0 and zero bytes after
''' it, and closes the form at the end.
''' </summary>
Public Class ListingTests

    <Fact>
    Public Sub DoubleClickFollowsTheTargetAndKeepsMarks()
        Dim form = Listed(Save(Image(8192, 0, Program), "follow.sms"))
        Dim list = form.ListView_リスト1_アセンブラ表示

        ' 000C is CALL $0030. Double-clicking follows it to 0030, and the row it left is kept in
        ' the M1 mark.
        Pick(list, "000C")
        UI.Raise(list, "DoubleClick", EventArgs.Empty)
        Assert.Equal("0030", Selected(list))
        Assert.Equal("000C", form.TextBox_リスト1_マーキング1.Text)

        ' M1/M2 toggle: the next double-click is kept in M2.
        form.ToolStripMenuItem_M1M2.PerformClick()
        Assert.True(form.RadioButton_リスト1_マーキング2.Checked)
        Pick(list, "0014")
        UI.Raise(list, "DoubleClick", EventArgs.Empty)
        Assert.Equal("0014", form.TextBox_リスト1_マーキング2.Text)
        Assert.Equal("000C", form.TextBox_リスト1_マーキング1.Text)

        ' The context [M1] marks the selected row; << goes to it, then back to the mark before.
        Pick(list, "0000")
        form.ToolStripMenuItem_M1.PerformClick()
        Assert.Equal("0000", form.TextBox_リスト1_マーキング1.Text)
        Pick(list, "0030")
        ' << selects the marked 0000 and puts back 000C, the mark that was held before [M1]
        ' replaced it.
        form.Button_リスト1_マーキング戻る1.PerformClick()
        Assert.Equal("0000", Selected(list))
        Assert.Equal("000C", form.TextBox_リスト1_マーキング1.Text)
        ' Clearing the mark empties the M1 box.
        form.Buttonリスト1_マーキングクリア1.PerformClick()
        Assert.Equal("", form.TextBox_リスト1_マーキング1.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub AddressJumpAndBookmarksScrollTheList()
        Dim form = Listed(Save(Image(8192, 0, Program), "jump.sms"))
        Dim list = form.ListView_リスト1_アセンブラ表示

        ' Every zero byte past Program is a one-byte NOP row, so an address such as 1000 has its
        ' own row, and the list scrolls that row to the top.
        form.TextBox_リスト1_アドレスジャンプ.Text = "1000"
        Assert.Equal("1000", list.TopItem.Text)
        form.Button_リスト1_アドレスクリア.PerformClick()
        Assert.Equal("", form.TextBox_リスト1_アドレスジャンプ.Text)

        ' BM1 adds the typed address, and the context BM item adds the selected row's address. The
        ' combo keeps them in the order they were added.
        form.TextBox_BM1.Text = "0800"
        form.Button_BM1.PerformClick()
        Pick(list, "0030")
        form.ToolStripMenuItem_BM.PerformClick()
        Assert.Equal({"0800", "0030"}, form.ComboBox_BM1.Items.Cast(Of String))
        form.ComboBox_BM1.SelectedIndex = 0
        form.Button_JP_BM1.PerformClick()
        Assert.Equal("0800", list.TopItem.Text)
        ' CL removes the chosen entry, which is 0800 at index 0.
        form.Button_CL_BM1.PerformClick()
        Assert.Equal({"0030"}, form.ComboBox_BM1.Items.Cast(Of String))
        ' With no entry chosen, CL removes nothing.
        form.ComboBox_BM1.SelectedIndex = -1
        form.Button_CL_BM1.PerformClick()
        Assert.Equal({"0030"}, form.ComboBox_BM1.Items.Cast(Of String))
        ' TCL empties the bookmark text box.
        form.Button_TCL_BM1.PerformClick()
        Assert.Equal("", form.TextBox_BM1.Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub ColourChecksLinksAndPanelToggle()
        ' C9 at $38 and ED 45 at $66 give the INI and NMI links real code to land on.
        Dim form = Listed(Save(Image(8192, 0, Program, &H38, New Byte() {&HC9}, &H66, New Byte() {&HED, &H45}), "marks.sms"))
        Dim list = form.ListView_リスト1_アセンブラ表示

        ' 0002 is the second row, at index 1, because LD A,#$02 takes two bytes.
        Pick(list, "0002")
        form.ToolStripMenuItem_チェック赤.PerformClick()
        Assert.Equal(Color.Pink, list.Items(1).BackColor)
        form.ToolStripMenuItem_チェック外す.PerformClick()
        Assert.Equal(SystemColors.Window, list.Items(1).BackColor)

        UI.Raise(form.LinkLabel_INI, "LinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel_INI.Links(0)))
        Assert.Equal("0038", Selected(list))
        UI.Raise(form.LinkLabel_NMI, "LinkClicked", New LinkLabelLinkClickedEventArgs(form.LinkLabel_NMI.Links(0)))
        Assert.Equal("0066|ED 45|RETN||", String.Join("|", list.SelectedItems(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text)))

        ' The panel may be open or closed when this test starts, so the expected widths follow the
        ' button text. With <<< 検索 shown, one click gives 450 and the next gives 630.
        Dim shown = form.Button_検索表示非表示.Text = "<<< 検索"
        form.Button_検索表示非表示.PerformClick()
        Assert.Equal(If(shown, 450, 630), form.Width)
        form.Button_検索表示非表示.PerformClick()
        Assert.Equal(If(shown, 630, 450), form.Width)
        form.Close()
    End Sub

    <Fact>
    Public Sub CopyOneRowSomeRowsOrTheWholeList()
        Dim form = Listed(Save(Image(8192, 0, Program), "copy.sms"))
        Dim list = form.ListView_リスト1_アセンブラ表示
        Pick(list, "0000")

        form.行ToolStripMenuItem.PerformClick()
        ' A copied row holds the address, bytes, mnemonic, operand and ; comment, separated by
        ' tabs and ending in a line break.
        Assert.Equal("0000 :" & vbTab & "3E 02" & vbTab & vbTab & "LD" & vbTab & "A,#$02" & vbTab & vbTab & "; " & vbNewLine, Clipboard.GetText())

        UI.WithModal(Sub() form.行数指定ToolStripMenuItem.PerformClick(),
                     Sub(f)
                         Dim dialog = CType(f, WindowsApplication1.コピー行数指定)
                         ' Three rows from 0000 are 0000, 0002 and 0005, so the end address shown
                         ' is $0005, the start of the last row.
                         dialog.NumericUpDown_コピー行数.Value = 3
                         Assert.Equal("$0005", dialog.Label_終了アドレス.Text)
                         dialog.Button1.PerformClick()
                     End Sub)
        Dim copied = Clipboard.GetText().Split({vbNewLine}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal({"0000 :", "0002 :", "0005 :"}, copied.Select(Function(l) l.Split(vbTab(0))(0)))
        ' The bytes column is followed by one tab here but two for 3E 02 above. The write to $FFFF
        ' carries the comment BANK-8000-W.
        Assert.Equal("0002 :" & vbTab & "32 FF FF" & vbTab & "LD" & vbTab & "($FFFF),A" & vbTab & "; BANK-8000-W", copied(1))
        ' Copying leaves the selection on 0000.
        Assert.Equal("0000", Selected(list))

        form.選択リストコピーToolStripMenuItem.PerformClick()
        ' The whole-list copy gives one line per row of the list.
        Assert.Equal(list.Items.Count, Clipboard.GetText().Split({vbNewLine}, StringSplitOptions.RemoveEmptyEntries).Length)
        form.Close()
    End Sub

    <Fact>
    Public Sub SearchInListGivesTheRomAddressOfEachMatch()
        Dim form = Listed(Save(Image(8192, 0, Program), "find.sms"))
        Dim list = form.ListView_リスト1_アセンブラ表示
        ' With this box ticked, each search clears the results first, so Rows sees only the latest
        ' search.
        form.CheckBox_検索毎にクリア.Checked = True
        ' Opened with no row selected, the window comes up with empty boxes.
        form.TSM_リスト内検索.PerformClick()
        Assert.Equal("", WindowsApplication1.My.MyProject.Forms.リスト内検索.TextBox_MNEM2.Text)
        WindowsApplication1.My.MyProject.Forms.リスト内検索.Close()

        Pick(list, "000C")
        form.TSM_リスト内検索.PerformClick()
        Dim find = WindowsApplication1.My.MyProject.Forms.リスト内検索
        ' Opened on CALL $0030, the window starts with the row's operand in MNEM2 and that column
        ' chosen.
        Assert.Equal("$0030", find.TextBox_MNEM2.Text)
        Assert.True(find.RB_MNEM2.Checked)
        find.Button_検索.PerformClick()
        ' The operand column must equal $0030 exactly. CALL at 000C and JR at 0012 match, but JP
        ' PE,$0030 at 000F does not.
        Assert.Equal({"00000C|$0030", "000012|$0030"}, Rows(form.ListView_ROMアドレス検索))

        find.TextBox_MNEM1.Text = "rlc"
        ' Lower-case rlc still finds RLC (IX-80) at 001C and RLC A at 002C.
        find.Button_検索.PerformClick()
        Assert.Equal({"00001C|RLC", "00002C|RLC"}, Rows(form.ListView_ROMアドレス検索))
        find.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub RedisassembleTurnsBytesIntoDbAndDecodesTheRest()
        Dim form = Listed(Save(Image(8192, 0, Program), "redo.sms"))
        Dim list = form.ListView_リスト1_アセンブラ表示
        Pick(list, "000C")
        ' The Click fills the re-disassemble items from the selected row. 000C is the three-byte
        ' CALL CD 30 00, so +1 starts at 000D, and +3, which lies past the row, is disabled.
        UI.Raise(list, "Click", EventArgs.Empty)
        Assert.Equal("＋1 [000D～]", form.ToolStripMenuItem_再逆アセ1.Text)
        Assert.False(form.ToolStripMenuItem_再逆アセ3.Enabled)

        ' Rows 0 to 4 are 0000 to 000A, hence the Skip(5) below. JR NC with displacement 00 at
        ' 000D targets 000D + 2 + 0 = 000F, where the bytes fall back into step with JP PE.
        UI.WithModal(Sub() form.ToolStripMenuItem_再逆アセ1.PerformClick(),
                     Sub(f)
                         Dim dialog = CType(f, WindowsApplication1.再逆アセ)
                         ' The dialog starts from 000D, the address that +1 gives.
                         Assert.Equal("000D", dialog.Label_開始アドレス.Text)
                         dialog.Button1.PerformClick()
                     End Sub)
        ' CD becomes DB; the two rows it opened (to 0011) are decoded again from 000D.
        Assert.Equal({"000C|CD|DB||", "000D|30 00|JR|NC,$000F|", "000F|EA 30 00|JP|PE,$0030|", "0012|18 1C|JR|$0030|"}, Rows(list).Skip(5).Take(4))
        form.Close()
    End Sub

    <Fact>
    Public Sub EditInsertsReplacesAndDeletesRows()
        Dim form = Listed(Save(Image(8192, 0, Program), "edit.sms"))
        Dim list = form.ListView_リスト1_アセンブラ表示
        Pick(list, "0030")
        ' 行編集 is created with New rather than as the default instance. Shown with 0030 selected,
        ' it loads that row's opcode C9.
        Dim edit As New WindowsApplication1.行編集
        edit.Show()
        Assert.Equal("C9", edit.TxtBox_OPC.Text)

        ' The row typed in is decoded from the opcode tables and inserted above.
        edit.TxtBox_OPC.Text = "3E"
        edit.TxtBox_OPR1.Text = "05"
        Assert.Equal("LD", edit.TxtBox_mne1.Text)
        Assert.Equal("A,#$05", edit.TxtBox_mne2.Text)
        UI.WithModal(Sub() edit.Btn_OK.PerformClick(), Sub(f) UI.Answer(f, DialogResult.Yes))
        ' Nineteen rows, 0000 to 002F, come before 0030, so the inserted row is index 19 and takes
        ' address 0030, pushing the RET to index 20.
        Assert.Equal("0030|3E 05|LD|A,#$05|", Rows(list)(19))

        ' The selected row (the RET, now one down) is replaced; a JR is decoded against its address.
        edit.TxtBox_OPC.Text = "18"
        edit.TxtBox_OPR1.Text = "FE"
        UI.WithModal(Sub() edit.Btn_編集.PerformClick(), Sub(f) UI.Answer(f, DialogResult.Yes))
        ' 18 FE jumps back 2 from 0030 + 2, so the JR targets its own address, $0030.
        Assert.Equal("0030|18 FE|JR|$0030|", Rows(list)(20))

        UI.WithModal(Sub() edit.Btn_行削除.PerformClick(), Sub(f) UI.Answer(f, DialogResult.Yes))
        ' Deleting row 20 brings up the NOP of the zero byte at 0031, and the edit window moves
        ' its address box there.
        Assert.Equal("0031|00|NOP||", Rows(list)(20))
        Assert.Equal("0031", edit.TxtBox_add.Text)

        ' DD 34 d: the displacement is the third byte.
        edit.TxtBox_OPC.Text = "DD"
        edit.TxtBox_OPR1.Text = "34"
        edit.TxtBox_OPR2.Text = "05"
        Assert.Equal("(IX+05)", edit.TxtBox_mne2.Text)
        edit.Close()

        ' Context 削除 asks, then removes the row.
        Pick(list, "0000")
        Dim shown = UI.WithModal(Sub() form.行削除ToolStripMenuItem.PerformClick(), Sub(f) UI.Answer(f, DialogResult.Yes))
        ' The shown text takes the form title:message|buttons. After Yes, the first row is 0002.
        Assert.Equal("行削除:「0000」を削除しますか？|Yes|No", shown.Single())
        Assert.Equal("0002", list.Items(0).Text)

        ' With no row selected, 削除 does nothing.
        list.SelectedItems.Clear()
        form.行削除ToolStripMenuItem.PerformClick()
        Assert.Equal("0002", list.Items(0).Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub MnemonicDetailExplainsMainCbEdAndIndexRows()
        Dim form = Listed(Save(Image(8192, 0, Program), "detail.sms"))
        Dim list = form.ListView_リスト1_アセンブラ表示
        ' ニーモニック詳細 is the default instance, so each menu click below refills the text of this same
        ' window.
        Dim detail = WindowsApplication1.My.MyProject.Forms.ニーモニック詳細
        Dim Explain = Function(address As String) As String
                          Pick(list, address)
                          form.ニーモニック詳細ToolStripMenuItem.PerformClick()
                          Return detail.Txt_ニーモニック詳細.Text
                      End Function

        Assert.StartsWith("■LD A,#$02" & vbCrLf, Explain("0000"))
        ' The title lists the row's bytes, here 3E 02.
        Assert.Equal("ニーモニック詳細 (CODE/RAND：3E 02)", detail.Text)
        ' Where the Z80 differs from the GB text: OUT (n),A and JP PE,nn.
        Assert.StartsWith("■OUT (#$BE),A" & vbCrLf & "「ポート$BE」に「Aレジスタ」を出力します。", Explain("0008"))
        Assert.StartsWith("■JP PE,$0030" & vbCrLf & "パリティ/オーバーフローフラグ(P/V=1)なら、「$0030」にジャンプします。", Explain("000F"))
        Assert.StartsWith("■RLC A" & vbCrLf, Explain("002C"))
        Assert.StartsWith("■OTIR" & vbCrLf, Explain("0024"))
        Dim ix = Explain("0016")
        Assert.StartsWith("■LD A,(IX-80)" & vbCrLf & "「Aレジスタ」に「(IXレジスタ±符号付値)のメモリ」を転送します。", ix)
        ' Displacement 80 is signed, so 0016's DD 7E 80 reads as -$80, and the text explains the
        ' range 80 to FF.
        Assert.Contains("※[80～FF : 符号付値は -80～-01]", ix)
        ' The down button moves to the next row and explains it: LD E,(IY+05).
        detail.Button3.PerformClick()
        ' Button3 moves from 0016 to the next row, 0019, and explains it.
        Assert.Equal("0019", list.SelectedItems(0).Text)
        Assert.StartsWith("■LD E,(IY+05)" & vbCrLf & "「Eレジスタ」に「(IYレジスタ±符号付値)のメモリ」を転送します。", detail.Txt_ニーモニック詳細.Text)
        detail.Close()
        form.Close()
    End Sub

End Class
