Imports Xunit

''' <summary>
''' Checks the listing the main form builds from a memory image. Each test gets a form from Listed
''' or Main, presses its buttons or menu items, and compares list rows written as
''' "address|bytes|mnemonic|operand|comment" strings. The file-read choice ファイル読込設定 and the case
''' choice 文字_大小 live in My.Settings, so each test that changes one sets it itself rather than
''' trusting an earlier test. Dialogs are driven from the callback given to WithModal, and what they
''' report comes back as a list of strings.
''' </summary>
Public Class DisassemblyTests

    <Fact>
    Public Sub ButtonListsWholeMemoryInList1()
        Dim f = Listed()
        Dim list = f.ListView_リスト1_アセンブラ表示
        ' The tab caption gives the listed range, and the first and last rows show that every
        ' address from 0000 to FFFF is listed; a zero byte lists as NOP with empty operand and
        ' comment.
        Assert.Equal(" MAP:0000-FFFF ", f.TabPage_リスト1.Text)
        Assert.Equal("0000|00|NOP||", Rows(list).First())
        Assert.Equal("0200|8F AA F4|MOV|$F4,#$AA|Port-0", Row(list, "0200"))
        Assert.Equal("FFFF|00|NOP||", Rows(list).Last())
        Assert.True(f.MenuItem_保存.Enabled)
    End Sub

    <Fact>
    Public Sub EachOperandFormDecodes()
        Dim list = Listed().ListView_リスト1_アセンブラ表示
        ' Skip(&H200) lands on address 0200 because each of the 512 zero bytes below it takes one
        ' row, so row index equals address up to there; the comment column names the register at
        ' $F2-$F5 for both direct-page forms ($F4) and absolute bit forms ($00F3.BIT5).
        Assert.Equal({"0200|8F AA F4|MOV|$F4,#$AA|Port-0",
                      "0203|E4 F4|MOV|A,$F4|Port-0",
                      "0205|3F 10 02|CALL|$0210|",
                      "0208|FE FE|DBNZ|Y,$0208|",
                      "020A|DE 12 F3|CBNE|$12+X,$0200|",
                      "020D|5F 00 02|JMP|$0200|",
                      "0210|02 34|SET1-0|$34.BIT0|",
                      "0212|12 34|CLR1-0|$34.BIT0|",
                      "0214|0E F2 00|TSET1|$00F2|DSP Reg Add",
                      "0217|E8 12|MOV|A,#$12|",
                      "0219|FA F4 F5|MOV|$F5,$F4|Port-0",
                      "021C|6F|RET||",
                      "021D|00|NOP||",
                      "021E|01|TCALL00|$FFDE|",
                      "021F|06|OR|A,(X)|",
                      "0220|1F 34 12|JMP|[$1234+X]|",
                      "0223|2F 03|BRA|$0228|",
                      "0225|03 F4 06|BBS-0|$F4.BIT0,$022E|Port-0",
                      "0228|AA F3 A0|MOV1|C,$00F3.BIT5|DSP Reg Data",
                      "022B|CA F3 A0|MOV1|$00F3.BIT5,C|DSP Reg Data",
                      "022E|4F 12|PCALL|$FF12|",
                      "0230|7F|RETI||"}, Rows(list).Skip(&H200).Take(22))
        Assert.Equal(Color.Blue, list.FindItemWithText("021C").ForeColor)
        ' A 3-byte opcode with only 2 bytes left is listed as data.
        Assert.Equal({"FFFE|3F|DB||", "FFFF|00|NOP||"}, Rows(list).Skip(list.Items.Count - 2))
    End Sub

    <Fact>
    Public Sub ReadSettingDialogStoresTheChoice()
        Dim f = Main()
        ' The first pass picks file reading and closes with Button_close; the setting is read
        ' right after the modal call returns, so the dialog has stored it by then.
        UI.WithModal(Sub() f.TMI_ファイル設定.PerformClick(), Sub(d)
                                                               CType(d, Global.WindowsApplication1.ファイル).RB_file_R.Checked = True
                                                               CType(d, Global.WindowsApplication1.ファイル).Button_close.PerformClick()
                                                           End Sub)
        Assert.True(Global.WindowsApplication1.My.Settings.ファイル読込設定)
        Dim shown = False
        ' The second pass records what the reopened dialog shows, then picks memory and closes
        ' with Close rather than Button_close, and the choice is still stored.
        UI.WithModal(Sub() f.TMI_ファイル設定.PerformClick(), Sub(d)
                                                               shown = CType(d, Global.WindowsApplication1.ファイル).RB_file_R.Checked
                                                               CType(d, Global.WindowsApplication1.ファイル).RB_mem_R.Checked = True
                                                               d.Close()
                                                           End Sub)
        Assert.True(shown)
        Assert.False(Global.WindowsApplication1.My.Settings.ファイル読込設定)
    End Sub

    <Fact>
    Public Sub RereadsTheFileWhenSetToAndFallsBackToMemory()
        Dim f = Main()
        Dirty = True
        Dim path = Dump("reread.spc")
        UI.Drop(f, path)
        Global.WindowsApplication1.My.Settings.ファイル読込設定 = True
        Dim changed = IO.File.ReadAllBytes(path)
        ' The file holds memory from offset &H100, so offset &H100 + &H204 is address 0204, the
        ' operand of MOV A,$F4 at 0203; with $F5 the comment also turns to Port-1, so the row can
        ' only have come from the changed file.
        changed(&H100 + &H204) = &HF5
        IO.File.WriteAllBytes(path, changed)
        f.Button_アセンブラ表示.PerformClick()
        Assert.Equal("0203|E4 F5|MOV|A,$F5|Port-1", Row(f.ListView_リスト1_アセンブラ表示, "0203"))

        ' A vanished file is reported, memory is used and the setting goes back to memory.
        IO.File.Delete(path)
        ' Single() requires exactly one dialog, which is answered OK; because the row still reads
        ' $F5 afterwards, the earlier reread also updated the memory that is now used.
        Dim seen = UI.WithModal(Sub() f.Button_アセンブラ表示.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK))
        Assert.Contains("ファイルがありません。", seen.Single())
        Assert.False(Global.WindowsApplication1.My.Settings.ファイル読込設定)
        Assert.Equal("0203|E4 F5|MOV|A,$F5|Port-1", Row(f.ListView_リスト1_アセンブラ表示, "0203"))
    End Sub

    <Fact>
    Public Sub CaseMenuSwitchesMnemonicsAndIsKept()
        Dim f = Listed()
        Dirty = True
        ' The setting changes at once, but the listing is rebuilt with the display button before
        ' the lower-case row is checked; the test ends back on upper case.
        f.ToolStripMenuItem_小文字.PerformClick()
        Assert.False(Global.WindowsApplication1.My.Settings.文字_大小)
        Assert.False(f.ToolStripMenuItem_大文字.Checked)
        f.Button_アセンブラ表示.PerformClick()
        Assert.Equal("0200|8F AA F4|mov|$F4,#$AA|Port-0", Row(f.ListView_リスト1_アセンブラ表示, "0200"))
        f.ToolStripMenuItem_大文字.PerformClick()
        Assert.True(Global.WindowsApplication1.My.Settings.文字_大小)
        Assert.False(f.ToolStripMenuItem_小文字.Checked)
    End Sub

End Class
