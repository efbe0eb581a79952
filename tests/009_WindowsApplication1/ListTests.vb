Imports Xunit

Public Class ListTests

    ''' <summary>
    ''' TopItem is the first visible row, so it shows where a list was scrolled to, which can differ
    ''' from the selected row.
    ''' </summary>
    Private Shared Function Top(list As ListView) As String
        Return list.TopItem.Text
    End Function

    <Fact>
    Public Sub DoubleClickFollowsTheOperandToAnotherListAndMarksM1()
        Dim f = Loaded()
        ' E00A holds JSR $C000 (20 00 C0 at PRG 600Ah). Its target lies in list 3, so the double
        ' click asks before switching lists.
        Dim list4 = Pick(f, 3, "E00A")
        f.RadioButton_リスト4_マーキング1.Checked = True
        Dim seen = UI.WithModal(Sub() UI.Raise(list4, "DoubleClick", EventArgs.Empty), AddressOf Yes)
        Assert.StartsWith("リスト切替:リスト3にジャンプ先の「$C000」があります。", seen.Single())
        Assert.Equal(2, f.TabControl1.SelectedIndex)
        Assert.Equal("C000", Selected(f.ListView_リスト3_アセンブラ表示))
        Assert.Equal("リスト4(E00A) → C000", f.Label_リストからリスト3.Text)
        ' The mark records the row that was left, not the jump target.
        Assert.Equal("E00A", f.TextBox_リスト4_マーキング1.Text)
        ' A target in the same list is selected there without asking.
        Pick(f, 3, "E010")
        Assert.Empty(UI.WithModal(Sub() UI.Raise(list4, "DoubleClick", EventArgs.Empty), AddressOf Yes))
        Assert.Equal("E010", Selected(list4))
        ' M1 moves to E010 because the jump was followed from that row.
        Assert.Equal("E010", f.TextBox_リスト4_マーキング1.Text)
        ' "<<" goes to the shown mark and brings back the one before it.
        Pick(f, 3, "E000")
        ' The first "<<" puts E00A, the mark before E010, in the box. The second goes to E00A and
        ' finds no earlier mark, so the box empties.
        f.Button_リスト4_マーキング戻る1.PerformClick()
        Assert.Equal("E00A", f.TextBox_リスト4_マーキング1.Text)
        f.Button_リスト4_マーキング戻る1.PerformClick()
        Assert.Equal("E00A", Selected(list4))
        Assert.Equal("", f.TextBox_リスト4_マーキング1.Text)
    End Sub

    <Fact>
    Public Sub ContextMenuSetsM1AndM2AndSwitchesBetweenThem()
        Dim f = Loaded()
        Pick(f, 2, "C003")
        ' M1 both fills the mark box and makes mark 1 the chosen one. M1M2 then switches the
        ' choice to mark 2.
        f.ToolStripMenuItem_M1.PerformClick()
        Assert.Equal("C003", f.TextBox_リスト3_マーキング1.Text)
        Assert.True(f.RadioButton_リスト3_マーキング1.Checked)
        f.ToolStripMenuItem_M1M2.PerformClick()
        Assert.True(f.RadioButton_リスト3_マーキング2.Checked)
        Pick(f, 2, "C007")
        f.ToolStripMenuItem_M2.PerformClick()
        Assert.Equal("C007", f.TextBox_リスト3_マーキング2.Text)
        f.Buttonリスト3_マーキングクリア2.PerformClick()
        Assert.Equal("", f.TextBox_リスト3_マーキング2.Text)
    End Sub

    <Fact>
    Public Sub AddressJumpScrollsToTheTypedAddress()
        Dim f = Loaded()
        f.TabControl1.SelectedIndex = 3
        ' Setting the text alone, with no button click, scrolls the list so that E00D becomes the
        ' top row.
        f.TextBox_リスト4_アドレスジャンプ.Text = "E00D"
        Assert.Equal("E00D", Top(f.ListView_リスト4_アセンブラ表示))
        f.Button_リスト4_アドレスクリア.PerformClick()
        Assert.Equal("", f.TextBox_リスト4_アドレスジャンプ.Text)
    End Sub

    <Fact>
    Public Sub BookmarksAreAddedJumpedToAndDeleted()
        Dim f = Loaded()
        ' Loaded() reuses the same listed form while Dirty is false, so the combo box is cleared
        ' to keep earlier bookmarks out of the expected list.
        f.ComboBox_BM4.Items.Clear()
        Pick(f, 3, "E00D")
        ' The menu adds the selected row E00D. The typed E007 is added next, and the empty text
        ' adds nothing, leaving two entries.
        f.ToolStripMenuItem_BM.PerformClick()
        f.TextBox_BM4.Text = "E007"
        f.Button_BM4.PerformClick()
        f.TextBox_BM4.Text = ""
        f.Button_BM4.PerformClick()
        Assert.Equal({"E00D", "E007"}, f.ComboBox_BM4.Items.Cast(Of String))
        ' The jump is expected to scroll to E007, the entry added last.
        f.Button_JP_BM4.PerformClick()
        Assert.Equal("E007", Top(f.ListView_リスト4_アセンブラ表示))
        f.Button_CL_BM4.PerformClick()
        ' Two clear clicks are expected to remove only E007, leaving E00D.
        f.Button_CL_BM4.PerformClick()
        Assert.Equal({"E00D"}, f.ComboBox_BM4.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SourceSearchFindsJsrJmpAndBranchesToTheRow()
        Dim f = Loaded()
        ' Clearing on each search keeps every result list down to the rows of that one search.
        f.CheckBox_検索毎にクリア.Checked = True
        Pick(f, 2, "C000")
        f.ToolStripMenuItem_JSR_1.PerformClick()
        ' The only JSR to $C000 is the one at E00A, listed by its PRG offset 600Ah.
        Assert.Equal({"00600A|JSR:C000"}, f.ListView_ROMアドレス検索.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)))
        Assert.Equal("<< 検索", f.Button_検索表示非表示.Text)
        Pick(f, 2, "C007")
        f.ToolStripMenuItem_分岐_1.PerformClick()
        ' BEQ at $C003 (F0 02) branches to $C005 + 2 = $C007, and its PRG offset is 4003h.
        Assert.Equal({"004003|分岐:C007"}, f.ListView_ROMアドレス検索.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)))
        ' The context menu offers +1 and +2 for the other bytes of a longer row.
        Pick(f, 3, "E00D")
        ' E00D holds the three-byte STA $8000, so the menu also offers its last byte, E00D + 2 =
        ' E00F.
        Assert.Equal("＋2 [E00F]", f.ToolStripMenuItem_JMP_3.Text)
        Pick(f, 3, "E010")
        f.ToolStripMenuItem_JMP_1.PerformClick()
        ' JMP $E010 at E010 jumps to itself, so that row is its own JMP source, at PRG 6010h.
        Assert.Equal({"006010|JMP:E010"}, f.ListView_ROMアドレス検索.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)))
        Pick(f, 2, "C000")
        ' No JMP reaches $C000, so exactly one message comes back.
        Assert.Equal({"JMP元検索:「$C000」のJMP元はありません。|OK"},
                     UI.WithModal(Sub() f.ToolStripMenuItem_JMP_1.PerformClick(), AddressOf Yes))
    End Sub

    <Fact>
    Public Sub PartialRedisassemblyStartsOneByteLater()
        Dim f = Loaded()
        Dirty = True
        Dim list3 = Pick(f, 2, "C001")
        Newest(Sub() f.ToolStripMenuItem_再逆アセ1.PerformClick(),
               Sub(d)
                   Dim r = DirectCast(d, Global.WindowsApplication1.再逆アセ)
                   ' The new start is one byte after the selected $C001 row.
                   Assert.Equal("C002", r.Label_開始アドレス.Text)
                   r.NUD_行数.Value = 2
                   r.Button1.PerformClick()
               End Sub)
        ' The cut row leaves 69 as a lone DB. From $C002 two rows are redone: 7F, which has no
        ' entry in the opcode table, becomes DB, and decoding falls back into step at the BEQ at
        ' $C003.
        Assert.Equal({"C000|18|CLC||", "C001|69|DB||", "C002|7F|DB||", "C003|F0 02|BEQ|$C007|", "C005|A0 01|LDY|#$01|"},
                     list3.Items.Cast(Of ListViewItem).Take(5).Select(Function(i) Cells(i)))
    End Sub

    <Fact>
    Public Sub LineEditorEditsInsertsAndDeleteRemoves()
        Dim f = Loaded()
        Dirty = True
        Dim list3 = Pick(f, 2, "C005")
        Newest(Sub() f.ToolStripMenuItem_行挿入.PerformClick(),
               Sub(d)
                   Dim ed = DirectCast(d, Global.WindowsApplication1.行編集)
                   ' The editor opens filled from the selected row: address, opcode, operand byte
                   ' and both mnemonic fields.
                   Assert.Equal({"C005", "A0", "01", "LDY", "#$01"}, {ed.TxtBox_add.Text, ed.TxtBox_OPC.Text, ed.TxtBox_OPR1.Text, ed.TxtBox_mne1.Text, ed.TxtBox_mne2.Text})
                   ed.TxtBox_OPR1.Text = "05"
                   ' The edit changes LDY's operand to 05 in place. OK with address C004 and
                   ' opcode EA then inserts a NOP before it, and Cancel closes the editor.
                   ed.Btn_編集.PerformClick()
                   ed.TxtBox_add.Text = "C004"
                   ed.TxtBox_OPC.Text = "EA"
                   ed.Btn_OK.PerformClick()
                   UI.Answer(d, DialogResult.Cancel)
               End Sub)
        ' Skip(2) passes over C000 and C001, so the three rows are C003, the inserted C004 and the
        ' edited C005.
        Assert.Equal({"C003|F0 02|BEQ|$C007|", "C004|EA|NOP||", "C005|A0 05|LDY|#$05|"},
                     list3.Items.Cast(Of ListViewItem).Skip(2).Take(3).Select(Function(i) Cells(i)))
        Pick(f, 2, "C004")
        Assert.StartsWith("行削除:「C004」を削除しますか？", UI.WithModal(Sub() f.行削除ToolStripMenuItem.PerformClick(), AddressOf Yes).Single())
        ' After the delete, index 3 follows C000, C001 and C003 and is C005 again.
        Assert.Equal("C005", list3.Items(3).Text)
    End Sub

    <Fact>
    Public Sub LineEditorRefreshesAnAbsoluteOperandOnlyWhenBothBytesAreFilled()
        Dim f = Loaded()
        Pick(f, 3, "E00A")
        Newest(Sub() f.ToolStripMenuItem_行挿入.PerformClick(),
               Sub(d)
                   Dim ed = DirectCast(d, Global.WindowsApplication1.行編集)
                   ' JSR $C000 at E00A has operand bytes 00 (low) and C0 (high). Setting the high
                   ' byte to C1 gives $C100.
                   ed.TxtBox_OPR2.Text = "C1"
                   Assert.Equal("$C100", ed.TxtBox_mne2.Text)
                   ' An emptied low byte, or a change to the address box, leaves the shown operand
                   ' as it was.
                   ed.TxtBox_OPR1.Text = ""
                   ed.TxtBox_add.Text = "E00B"
                   Assert.Equal("$C100", ed.TxtBox_mne2.Text)
                   ' With both bytes filled again the operand is rebuilt little-endian: C1 and 02
                   ' give $C102.
                   ed.TxtBox_OPR1.Text = "02"
                   Assert.Equal("$C102", ed.TxtBox_mne2.Text)
                   UI.Answer(d, DialogResult.Cancel)
               End Sub)
    End Sub

    <Fact>
    Public Sub CopyPutsOneNOrAllRowsOnTheClipboard()
        Dim f = Loaded()
        ' Each copied row is address, bytes, mnemonic, operand and an empty "; " remark, separated
        ' by tabs and ended by CR LF.
        Dim row0 = "C000 :" & vbTab & "18" & vbTab & vbTab & "CLC" & vbTab & vbTab & "; " & vbCrLf
        Dim row1 = "C001 :" & vbTab & "69 7F" & vbTab & vbTab & "ADC" & vbTab & "#$7F" & vbTab & "; " & vbCrLf
        Dim row2 = "C003 :" & vbTab & "F0 02" & vbTab & vbTab & "BEQ" & vbTab & "$C007" & vbTab & "; " & vbCrLf
        Pick(f, 2, "C000")
        f.行ToolStripMenuItem.PerformClick()
        Assert.Equal(row0, Clipboard.GetText())
        Newest(Sub() f.行数指定ToolStripMenuItem.PerformClick(),
               Sub(d)
                   Dim c = DirectCast(d, Global.WindowsApplication1.コピー行数指定)
                   c.NumericUpDown_コピー行数.Value = 3
                   ' Three rows from C000 are C000, C001 and C003, so the last copied row starts
                   ' at $C003.
                   Assert.Equal("$C003", c.Label_終了アドレス.Text)
                   c.Button1.PerformClick()
               End Sub)
        Assert.Equal(row0 & row1 & row2, Clipboard.GetText())
        ' Copying a span leaves the selection on the span's first row.
        Assert.Equal("C000", Selected(f.ListView_リスト3_アセンブラ表示))
        f.選択リストコピーToolStripMenuItem.PerformClick()
        Dim all = Clipboard.GetText()
        Assert.StartsWith(row0 & row1 & row2, all)
        ' Copying the whole list gives one CR LF line per list row.
        Assert.Equal(f.ListView_リスト3_アセンブラ表示.Items.Count, all.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
    End Sub

    <Fact>
    Public Sub MnemonicDetailShowsTheOpcodeEntry()
        Dim f = Loaded()
        Pick(f, 2, "C001")
        f.ニーモニック詳細ToolStripMenuItem.PerformClick()
        Dim d = Global.WindowsApplication1.My.MyProject.Forms.ニーモニック詳細
        Assert.True(d.Visible)
        ' The title carries the opcode of the selected row, 69.
        Assert.Equal("ニーモニック詳細 (CODE：69)", d.Text)
        Assert.Equal({"■ADC #$nn", "A+(M)+C>A", "", "■フラグレジスタ", "N：V：R：B：D：I：Z：C：", "*：*：-：-：-：-：*：*：", "", "■アドレッシングモード", "Immediate"},
                     d.Txt_ニーモニック詳細.Text.Split({vbCrLf}, StringSplitOptions.None))
        ' ↓ steps to the next row and shows it.
        d.Button3.PerformClick()
        ' ADC #$7F takes two bytes, so the next row after C001 is C003.
        Assert.Equal("C003", Selected(f.ListView_リスト3_アセンブラ表示))
        Assert.StartsWith("■BEQ $rr" & vbCrLf & "Z=1なら分岐", d.Txt_ニーモニック詳細.Text)
        Assert.EndsWith("Relative", d.Txt_ニーモニック詳細.Text)
        d.Close()
    End Sub

    <Fact>
    Public Sub ColourChecksMarkAndClearTheRow()
        Dim f = Loaded()
        Dim list = Pick(f, 3, "E007")
        Dim item = list.SelectedItems(0)
        ' Each colour item is checked against the row's background. The last item returns it to
        ' SystemColors.Window.
        For Each c In {(f.ToolStripMenuItem_チェック青, Color.SkyBlue), (f.ToolStripMenuItem_チェック赤, Color.Pink),
                       (f.ToolStripMenuItem1_チェック黄, Color.Yellow), (f.ToolStripMenuItem_チェック外す, SystemColors.Window)}
            c.Item1.PerformClick()
            Assert.Equal(c.Item2, item.BackColor)
        Next
    End Sub

    <Fact>
    Public Sub VectorLinksJumpToTheirRows()
        Dim f = Loaded()
        f.TabControl1.SelectedIndex = 0
        ' The vectors at PRG 7FFAh give NMI $8000, RESET $E000 and IRQ $A000, so the RESET link
        ' lands on E000 in list 4.
        UI.WithModal(Sub() UI.Raise(f.LinkLabel_RST, "LinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel_RST.Links(0))), AddressOf Yes)
        Assert.Equal(3, f.TabControl1.SelectedIndex)
        Assert.Equal("E000", Selected(f.ListView_リスト4_アセンブラ表示))
        ' The NMI link goes to $8000 at the start of list 1, on tab 0.
        UI.WithModal(Sub() UI.Raise(f.LinkLabel_NMI, "LinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel_NMI.Links(0))), AddressOf Yes)
        Assert.Equal(0, f.TabControl1.SelectedIndex)
        Assert.Equal("8000", Selected(f.ListView_リスト1_アセンブラ表示))
    End Sub

    <Fact>
    Public Sub LetterCaseMenuSetsTheSettingAndTheNextListing()
        Dim f = Loaded()
        ' This test lists the file again under changed settings, so setting Dirty makes the next
        ' Loaded() list it afresh.
        Dirty = True
        f.ToolStripMenuItem_小文字.PerformClick()
        Assert.False(Global.WindowsApplication1.My.Settings.文字_大小)
        Assert.False(f.ToolStripMenuItem_大文字.Checked)
        f.Button_アセンブラ表示.PerformClick()
        ' Lower case applies to the mnemonic only. The hex operand #$7F stays upper-case.
        Assert.Equal("C001|69 7F|adc|#$7F|", Row(f.ListView_リスト3_アセンブラ表示, "C001"))
        f.ToolStripMenuItem_大文字.PerformClick()
        Assert.True(Global.WindowsApplication1.My.Settings.文字_大小)
        f.Button_アセンブラ表示.PerformClick()
        Assert.Equal("C001|69 7F|ADC|#$7F|", Row(f.ListView_リスト3_アセンブラ表示, "C001"))
    End Sub

End Class
