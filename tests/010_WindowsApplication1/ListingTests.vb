Imports Xunit
Imports WindowsApplication1

Public Class ListingTests

    <Fact>
    Public Sub DisassemblyFillsSixListsWithIoVdcAndBankNotes()
        Dim f = Listed(all:=True)
        ' all:=True also ticks lists 2 to 5, so every list in リスト has rows. Their first rows start
        ' at 4000 to E000 in steps of 2000.
        Assert.All(f.リスト, Sub(l) Assert.NotEmpty(l.Items))
        Assert.Equal({"4000|EA|NOP||", "6000|EA|NOP||", "8000|EA|NOP||", "A000|EA|NOP||", "C000|EA|NOP||", "E000|78|SEI||"},
                     f.リスト.Select(Function(l) Cells(l.Items(0))))
        Dim list6 = f.ListView_リスト6_アセンブラ表示
        ' Rows read address|bytes|mnemonic|operand|note, with notes such as MPR0_$0000_W or
        ' VCE_PTA_LSB, and the seven-byte TII shows three operands. BBS0 at E011 targets E017: the
        ' next address E014 plus the offset byte 03.
        Assert.Equal({"E001|A9 FF|LDA|#$FF|",
                      "E003|53 01|TAM|#$01|MPR0_$0000_W",
                      "E005|73 00 20 10 20 10 00|TII|$2000,$2010,$0010|",
                      "E00C|03 05|ST0|#$05|VDC_CONTROL",
                      "E00E|8D 02 04|STA|$0402|VCE_PTA_LSB",
                      "E011|8F 10 03|BBS0|$2010,$E017|",
                      "E014|20 20 E0|JSR|$E020|",
                      "E017|4C 00 E0|JMP|$E000|"}, RowsFrom(list6, "E001", 8))
        ' TST with an absolute operand keeps all four bytes, and $0800 gets the PSG_CHANNEL note.
        Assert.Equal({"E020|93 0F 00 08|TST|#$0F,$0800|PSG_CHANNEL", "E024|B9 00 10|LDA|$1000,Y|JOYPAD", "E027|60|RTS||"}, RowsFrom(list6, "E020", 3))
        Assert.Equal(Color.Blue, list6.FindItemWithText("E027").ForeColor)
        ' After listing, the first tab is shown and saving becomes possible.
        Assert.Equal(0, f.TabControl1.SelectedIndex)
        Assert.True(f.MenuItem_保存.Enabled)
    End Sub

    <Fact>
    Public Sub EachAddressingModeIsDecoded()
        Dim f = Listed()
        ' Zero-page operands are shown as $20xx, so A5 34 reads $2034. Relative targets count from
        ' the next instruction: BNE D0 FE at 4037 gives 4039 - 2 = 4037, BRA 80 04 at 4039 gives
        ' 403B + 4 = 403F, and BBR0 at 4018 gives 401B - 2 = 4019.
        Assert.Equal({"4000|EA|NOP||",
                      "4001|0A|ASL|A|",
                      "4002|A9 12|LDA|#$12|",
                      "4004|83 12 34|TST|#$12,$2034|",
                      "4007|93 12 00 08|TST|#$12,$0800|PSG_CHANNEL",
                      "400B|A3 12 34|TST|#$12,$2034,x|",
                      "400E|B3 12 02 04|TST|#$12,$0402,x|VCE_PTA_LSB",
                      "4012|A5 34|LDA|$2034|",
                      "4014|B5 34|LDA|$2034,X|",
                      "4016|B6 34|LDX|$2034,Y|",
                      "4018|0F 34 FE|BBR0|$2034,$4019|",
                      "401B|B2 34|LDA|($2034)|",
                      "401D|A1 34|LDA|($2034,X)|",
                      "401F|B1 34|LDA|($2034),Y|",
                      "4021|AD 00 10|LDA|$1000|JOYPAD",
                      "4024|BD 03 14|LDA|$1403,X|IRQ_STATUS/TIRQ",
                      "4027|99 00 18|STA|$1800,Y|CD-ROM_INTERFACE",
                      "402A|6C 00 E0|JMP|($E000)|",
                      "402D|7C 00 E0|JMP|($E000,x)|",
                      "4030|D3 00 20 10 20 10 00|TIN|$2000,$2010,$0010|",
                      "4037|D0 FE|BNE|$4037|",
                      "4039|80 04|BRA|$403F|",
                      "403B|13 00|ST1|#$00|VDC_DATA_LSB",
                      "403D|23 01|ST2|#$01|VDC_DATA_MSB",
                      "403F|43 80|TMA|#$80|MPR7_$E000_R"}, RowsFrom(f.ListView_リスト1_アセンブラ表示, "4000", 25))
        ' An instruction that would run past the window's end is one DB byte.
        Assert.Equal("5FFF|A9|DB||", Cells(f.ListView_リスト1_アセンブラ表示.Items.Cast(Of ListViewItem).Last()))
    End Sub

    <Fact>
    Public Sub VectorLinkAsksAndSwitchesToTheListHoldingIt()
        Dim f = Listed()
        ' The link asks before switching. Yes moves to the tab of list 6, which holds $E000, and
        ' selects that row.
        Dim seen = Modal(Sub() UI.Raise(f.LinkLabel_RST, "LinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel_RST.Links(0))),
                                Sub(d) UI.Answer(d, DialogResult.Yes))
        Assert.StartsWith("リスト切替:リスト6にジャンプ先の「$E000」があります。", seen.Single())
        Assert.Equal(5, f.TabControl1.SelectedIndex)
        Assert.Equal("E000", f.ListView_リスト6_アセンブラ表示.SelectedItems(0).Text)
    End Sub

    <Fact>
    Public Sub DoubleClickFollowsTheOperandAndMarksTheLine()
        Dim f = Listed()
        ' E014 is JSR $E020, so the double-click selects E020 and records the line it came from in
        ' mark slot 1.
        Dim list = Pick("E014")
        UI.Raise(list, "DoubleClick", EventArgs.Empty)
        Assert.Equal("E020", list.SelectedItems(0).Text)
        Assert.Equal("E014", f.TextBox_リスト6_マーキング1.Text)
        ' M2 keeps its own mark; M1/M2 switches the slot the next double-click uses.
        f.ToolStripMenuItem_M2.PerformClick()
        ' M2 stores the line now selected, E020, and switches the active slot to 2.
        Assert.Equal("E020", f.TextBox_リスト6_マーキング2.Text)
        Assert.True(f.RadioButton_リスト6_マーキング2.Checked)
        f.ToolStripMenuItem_M1M2.PerformClick()
        Assert.True(f.RadioButton_リスト6_マーキング1.Checked)
        ' "<<" goes back to the mark and drops it.
        f.Button_リスト6_マーキング戻る1.PerformClick()
        Assert.Equal("E014", list.SelectedItems(0).Text)
        Assert.Equal("", f.TextBox_リスト6_マーキング1.Text)
    End Sub

    <Fact>
    Public Sub AddressBoxAndBookmarksScrollToTheirLine()
        Dim f = Listed()
        Dim list = Pick("E000")
        ' Typing an address scrolls the list so that row is on top; no button is needed.
        f.TextBox_リスト6_アドレスジャンプ.Text = "E024"
        Assert.Equal("E024", list.TopItem.Text)
        f.TextBox_BM6.Text = "E011"
        ' Button_BM6 adds the typed address and ToolStripMenuItem_BM adds the selected line, kept
        ' in the order added.
        f.Button_BM6.PerformClick()
        Pick("E017")
        f.ToolStripMenuItem_BM.PerformClick()
        Assert.Equal({"E011", "E017"}, f.ComboBox_BM6.Items.Cast(Of String))
        f.ComboBox_BM6.SelectedIndex = 0
        f.Button_JP_BM6.PerformClick()
        Assert.Equal("E011", list.TopItem.Text)
        ' Clearing removes only the entry chosen in the combo box, index 0 here.
        f.Button_CL_BM6.PerformClick()
        Assert.Equal({"E017"}, f.ComboBox_BM6.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub CopiesOneNOrAllLinesAsText()
        Dim f = Listed()
        Pick("E003")
        f.行ToolStripMenuItem.PerformClick()
        ' A single line is copied tab separated, with a "; " note and a closing CRLF.
        Assert.Equal("E003 :" & vbTab & "53 01" & vbTab & vbTab & "TAM" & vbTab & "#$01" & vbTab & vbTab & "; MPR0_$0000_W" & vbCrLf, Clipboard.GetText())
        ' Three lines from the selection are copied: E003, E005 and E00C, since TII covers E005 to
        ' E00B. The selection itself does not move.
        Modal(Sub() f.行数指定ToolStripMenuItem.PerformClick(),
                     Sub(d)
                         CType(d, コピー行数指定).NumericUpDown_コピー行数.Value = 3
                         CType(d, コピー行数指定).Button1.PerformClick()
                     End Sub)
        Assert.Equal({"E003", "E005", "E00C"}, Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Substring(0, 4)))
        Assert.Equal("E003", f.ListView_リスト6_アセンブラ表示.SelectedItems(0).Text)
        f.選択リストコピーToolStripMenuItem.PerformClick()
        Assert.Equal(f.ListView_リスト6_アセンブラ表示.Items.Count, Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
    End Sub

    <Fact>
    Public Sub MnemonicDetailsShowTheOpcodeEntry()
        Dim f = Listed()
        Pick("E001")
        f.ニーモニック詳細ToolStripMenuItem.PerformClick()
        ' The details window is the project's default instance, so it is read from My.Forms and
        ' closed at the end.
        Dim details = Global.WindowsApplication1.My.MyProject.Forms.ニーモニック詳細
        Assert.Equal("E001 :  A9 FF  LDA #$FF" & vbCrLf & vbCrLf &
                     "OC : A9" & vbCrLf & "R1 : nn" & vbCrLf & "mnem1 : LDA" & vbCrLf & "mnem2 : #$nn" & vbCrLf &
                     "operation : A←(M)" & vbCrLf & "N V T B D I Z C : * - 0 - - - * -" & vbCrLf &
                     "Addressing Mode : Immediate" & vbCrLf, details.Txt_ニーモニック詳細.Text)
        ' The down button steps to the next line; a DB line has no entry.
        details.Button3.PerformClick()
        ' One step down from E001 is E003, the TAM line.
        Assert.Contains("mnem1 : TAM", details.Txt_ニーモニック詳細.Text)
        ' 5FFF is the DB row at the end of list 1, on tab 0.
        Pick("5FFF", 0)
        details.Button5.PerformClick()
        Assert.Equal("5FFF :  A9  DB " & vbCrLf & vbCrLf, details.Txt_ニーモニック詳細.Text)
        details.Close()
    End Sub

    <Fact>
    Public Sub ColourMarksAndClears()
        Dim f = Listed()
        Dim list = Pick("E003")
        f.ToolStripMenuItem_チェック赤.PerformClick()
        ' Items(2) is E003, since E000 and E001 come before it. Each colour replaces the previous
        ' one, and clearing restores SystemColors.Window.
        Assert.Equal(Color.Pink, list.Items(2).BackColor)
        f.ToolStripMenuItem_チェック青.PerformClick()
        Assert.Equal(Color.SkyBlue, list.Items(2).BackColor)
        f.ToolStripMenuItem1_チェック黄.PerformClick()
        Assert.Equal(Color.Yellow, list.Items(2).BackColor)
        f.ToolStripMenuItem_チェック外す.PerformClick()
        Assert.Equal(SystemColors.Window, list.Items(2).BackColor)
    End Sub

    <Fact>
    Public Sub LowerCaseListsLowerCaseMnemonics()
        Dim f = Main
        Try
            f.Show()
            ' The case choice is kept in My.Settings, so it outlives the test. Finally sets upper
            ' case back so later tests keep upper-case mnemonics.
            f.ToolStripMenuItem_小文字.PerformClick()
            Assert.False(Global.WindowsApplication1.My.MySettings.Default.文字_大小)
            Listed()
            ' Only the mnemonic changes case; the hex operand stays upper case.
            Assert.Equal("E001|A9 FF|lda|#$FF|", RowsFrom(f.ListView_リスト6_アセンブラ表示, "E001", 1).Single())
        Finally
            f.ToolStripMenuItem_大文字.PerformClick()
        End Try
        Assert.True(Global.WindowsApplication1.My.MySettings.Default.文字_大小)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheLineAfterAsking()
        Dim f = Listed()
        Dim list = Pick("E001")
        ' Deleting asks first. After Yes, E001 is gone and the row after it, E003, is selected.
        Dim seen = Modal(Sub() f.行削除ToolStripMenuItem.PerformClick(), Sub(d) UI.Answer(d, DialogResult.Yes))
        Assert.StartsWith("行削除:「E001」を削除しますか？", seen.Single())
        Assert.Equal({"E000", "E003"}, list.Items.Cast(Of ListViewItem).Take(2).Select(Function(i) i.Text))
        Assert.Equal("E003", list.SelectedItems(0).Text)
        ' The line after the deleted one is selected, also when it is the last line.
        list.Items(list.Items.Count - 2).Selected = True
        Dim last = list.Items(list.Items.Count - 1)
        Modal(Sub() f.行削除ToolStripMenuItem.PerformClick(), Sub(d) UI.Answer(d, DialogResult.Yes))
        Assert.Same(last, list.SelectedItems(0))
    End Sub

    <Fact>
    Public Sub MarksNeedASelectedLine()
        Dim f = Listed()
        Dim list = Pick("E003")
        list.SelectedItems.Clear()
        ' With no row selected these menu items change nothing, so both mark boxes stay empty.
        f.ToolStripMenuItem_M1.PerformClick()
        f.ToolStripMenuItem_M2.PerformClick()
        f.ToolStripMenuItem_チェック赤.PerformClick()
        f.行削除ToolStripMenuItem.PerformClick()
        Assert.Equal({"", ""}, {f.TextBox_リスト6_マーキング1.Text, f.TextBox_リスト6_マーキング2.Text})
        ' Copying the whole list needs no selected line.
        f.選択リストコピーToolStripMenuItem.PerformClick()
        Assert.Equal(list.Items.Count, Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
    End Sub

    <Fact>
    Public Sub BackSelectsAMarkNearTheEnd()
        Dim f = Listed()
        Dim list = Pick("E000")
        Dim last = list.Items(list.Items.Count - 1)
        last.Selected = True
        ' M2 records the last row. After moving back to E000, back button 2 selects that same row
        ' again.
        f.ToolStripMenuItem_M2.PerformClick()
        Pick("E000")
        f.Button_リスト6_マーキング戻る2.PerformClick()
        Assert.Same(last, list.SelectedItems(0))
    End Sub

    <Fact>
    Public Sub LineEditKeepsAllFourBytesOfATst()
        Dim f = Listed()
        Dim list = Pick("E020")
        Dim loaded As String = Nothing
        ' Nested presses inside the 行編集 window and answers Yes to the window that press opens.
        Nested(Sub() f.ToolStripMenuItem_行挿入.PerformClick(),
               Sub(d)
                   Dim edit = CType(d, 行編集)
                   loaded = String.Join(" ", edit.TxtBox_OPC.Text, edit.TxtBox_OPR1.Text, edit.TxtBox_OPR2.Text, edit.TxtBox_OPR3.Text)
                   ' The loaded fields show all four TST bytes. Changing the last two rewrites the
                   ' operand to $0402 while the row keeps its address.
                   edit.TxtBox_OPR2.Text = "02"
                   edit.TxtBox_OPR3.Text = "04"
                   edit.Btn_編集.PerformClick()
               End Sub,
               Sub(d) UI.Answer(d, DialogResult.Yes))
        Assert.Equal("93 0F 00 08", loaded)
        Assert.Equal("E020|93 0F 02 04|TST|#$0F,$0402|PSG_CHANNEL", Cells(list.SelectedItems(0)))
    End Sub

    <Fact>
    Public Sub LineInsertKeepsAllSevenBytesOfABlockTransfer()
        Dim f = Listed()
        Dim list = Pick("E005")
        ' OK without edits inserts a copy of the selected seven-byte TII, so two identical E005
        ' rows follow.
        Nested(Sub() f.ToolStripMenuItem_行挿入.PerformClick(),
               Sub(d) CType(d, 行編集).Btn_OK.PerformClick(),
               Sub(d) UI.Answer(d, DialogResult.Yes))
        Assert.Equal({"E005|73 00 20 10 20 10 00|TII|$2000,$2010,$0010|", "E005|73 00 20 10 20 10 00|TII|$2000,$2010,$0010|"}, RowsFrom(list, "E005", 2))
    End Sub

    <Fact>
    Public Sub RedisassemblyFromPlusSixTurnsSixBytesIntoData()
        Dim f = Listed()
        Dim list = Pick("E005")
        Assert.True(f.ToolStripMenuItem_再逆アセ6.Enabled)
        ' Re-disassembly starting six bytes on makes E005 to E00A single DB bytes. Decoding
        ' resumes at E00B, where 00 is BRK, and meets the old line again at E00C.
        Modal(Sub() f.ToolStripMenuItem_再逆アセ6.PerformClick(), Sub(d) CType(d, 再逆アセ).Button1.PerformClick())
        Assert.Equal({"E005|73|DB||", "E006|00|DB||", "E007|20|DB||", "E008|10|DB||", "E009|20|DB||", "E00A|10|DB||",
                      "E00B|00|BRK||", "E00C|03 05|ST0|#$05|VDC_CONTROL", "E00E|8D 02 04|STA|$0402|VCE_PTA_LSB"}, RowsFrom(list, "E005", 9))
    End Sub

    <Fact>
    Public Sub RedisassemblyOverABlockTransferKeepsItsBytes()
        Dim f = Listed()
        Dim list = Pick("E003")
        Modal(Sub() f.ToolStripMenuItem_再逆アセ1.PerformClick(), Sub(d) CType(d, 再逆アセ).Button1.PerformClick())
        ' Starting one byte on, E003 becomes DB and the TII bytes are read afresh: 01 73 as ORA
        ' ($2073,X), 20 10 20 as JSR $2010, and BPL with offset 00 at E00A targeting the next
        ' address, E00C.
        Assert.Equal({"E003|53|DB||", "E004|01 73|ORA|($2073,X)|", "E006|00|BRK||", "E007|20 10 20|JSR|$2010|",
                      "E00A|10 00|BPL|$E00C|", "E00C|03 05|ST0|#$05|VDC_CONTROL"}, RowsFrom(list, "E003", 6))
    End Sub

End Class
