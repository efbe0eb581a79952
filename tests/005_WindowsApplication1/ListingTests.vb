Imports System.IO
Imports System.Text
Imports Xunit

Public Class ListingTests

    <Fact>
    Public Sub ColdStartLoadsTheBootFilesIntoLists1And2()
        Dim f = Disk()
        Assert.Equal("0200|A9 01|LDA|#$01|", Row(f.ListView_リスト1_アセンブラ表示, "0200"))
        Assert.Equal(2047, f.ListView_リスト1_アセンブラ表示.Items.Count)
        Dim l2 = f.ListView_リスト2_アセンブラ表示
        Assert.Equal({"6000|78|SEI||", "6001|D8|CLD||", "6002|A9 10|LDA|#$10|", "6004|8D 00 20|STA|$2000|PPU_CONTROL1",
                      "6007|A2 FF|LDX|#$FF|", "6009|9A|TXS||", "600A|20 20 60|JSR|$6020|", "600D|20 F8 E1|JSR|$E1F8|BIOS_FILE_ROAD",
                      "6010|D0 FE|BNE|$6010|", "6012|4C 12 60|JMP|$6012|"}, Rows(l2).Take(10))
        Assert.Equal(Color.Blue, l2.FindItemWithText("6026").ForeColor)
        ' SUB-PRG (ID 5) is past the boot ID 2, so it is not loaded.
        Assert.Equal("7000|00|BRK||", Row(l2, "7000"))
        Assert.Equal({"1-A|00|00|MAIN-PRG|6000 - 6030|0031|PRG|COLD START", "1-A|01|01|VECTORS |DFF6 - DFFF|000A|PRG|COLD START",
                      "1-A|02|02|WORK-RAM|0200 - 0202|0003|RAM|COLD START"},
                     Rows(Global.WindowsApplication1.My.MyProject.Forms.ブロック3_逆アセログ.ListView_ブロック3逆アセログ))
    End Sub

    <Fact>
    Public Sub DisassembleStartLoadsTheChosenFileAndColdStartUndoesIt()
        Dim f = Disk()
        Dirty = True
        Dim log = Global.WindowsApplication1.My.MyProject.Forms.ブロック3_逆アセログ.ListView_ブロック3逆アセログ
        f.CmbBox_ROM.SelectedIndex = 5
        Assert.False(f.Button_アセンブラ表示.Enabled)
        f.CmbBox_ROM.SelectedIndex = 4
        f.Button_アセンブラ表示.PerformClick()
        Assert.Equal(1, f.TabControl1.SelectedIndex)
        Assert.Equal("7000|EE 00 03|INC|$0300|VRAM_BUFFER", Row(f.ListView_リスト2_アセンブラ表示, "7000"))
        Assert.Equal("6000|78|SEI||", Row(f.ListView_リスト2_アセンブラ表示, "6000"))
        Assert.Equal("1-A|03|05|SUB-PRG |7000 - 7003|0004|PRG|", Cells(log.Items(3)))

        f.Button_coldstart.PerformClick()
        Assert.Equal("7000|00|BRK||", Row(f.ListView_リスト2_アセンブラ表示, "7000"))
        Assert.Equal(3, log.Items.Count)
    End Sub

    <Fact>
    Public Sub FilesPastDFFFAreCutAndSkipTheSameBytesEachTime()
        ' Game SLR; the boot file VECTORS loads at $E001 and SUB-PRG at $DFFE.
        Dim d = Images.FdsSide()
        Encoding.ASCII.GetBytes("SLR").CopyTo(d, &H10)
        For Each load In {New Object() {"VECTORS", &H1, &HE0}, New Object() {"SUB-PRG", &HFE, &HDF}}
            Dim at = Encoding.ASCII.GetString(d).IndexOf(CStr(load(0))) + 8
            d(at) = CByte(load(1)) : d(at + 1) = CByte(load(2))
        Next
        Dim target = Path.Combine(Images.Folder, "slr.fds")
        File.WriteAllBytes(target, d)
        Dim f = Main()
        Dirty = True
        UI.WithModal(Sub() UI.Drop(f, target), AddressOf Yes)
        f.Button_coldstart.PerformClick()
        Dim log = Global.WindowsApplication1.My.MyProject.Forms.ブロック3_逆アセログ.ListView_ブロック3逆アセログ
        Assert.Equal("1-A|01|01|VECTORS |E001 - E000|000A|PRG|COLD START", Cells(log.Items(1)))

        f.CmbBox_ROM.SelectedIndex = 4
        f.Button_アセンブラ表示.PerformClick()
        f.Button_アセンブラ表示.PerformClick()
        Assert.Equal("DFFF|60|RTS||", Row(f.ListView_リスト2_アセンブラ表示, "DFFF"))
        Assert.Equal("1-A|03|05|SUB-PRG |DFFE - DFFF|0004|PRG|先頭 $0002空読み", Cells(log.Items(log.Items.Count - 1)))
    End Sub

    <Fact>
    Public Sub EachAddressingModeIsDecoded()
        Dim f = Disk()
        Dirty = True
        f.CmbBox_ROM.SelectedIndex = 6
        f.Button_アセンブラ表示.PerformClick()
        Dim l2 = f.ListView_リスト2_アセンブラ表示
        Dim start = l2.FindItemWithText("8000").Index
        Assert.Equal({"8000|0A|ASL|A|", "8001|A9 12|LDA|#$12|", "8003|A5 34|LDA|$34|", "8005|B5 34|LDA|$34,X|",
                      "8007|B6 34|LDX|$34,Y|", "8009|A1 34|LDA|($34,X)|", "800B|B1 34|LDA|($34),Y|",
                      "800D|AD 34 12|LDA|$1234|", "8010|BD 34 12|LDA|$1234,X|", "8013|B9 34 12|LDA|$1234,Y|",
                      "8016|6C 34 12|JMP|($1234)|", "8019|D0 FE|BNE|$8019|", "801B|10 02|BPL|$801F|",
                      "801D|02|DB||", "801E|EA|NOP||"}, Rows(l2).Skip(start).Take(15))
        ' An instruction that would run past $DFFF is shown as a data byte.
        Assert.Equal({"DFFE|20|DB||", "DFFF|60|RTS||"}, Rows(l2).Skip(l2.Items.Count - 2))
    End Sub

    <Fact>
    Public Sub DoubleClickFollowsTheOperandAndKeepsM1History()
        Dim f = Disk()
        Dim l2 = f.ListView_リスト2_アセンブラ表示
        f.Buttonリスト2_マーキングクリア1.PerformClick()
        Pick(f, "600A")
        UI.Raise(l2, "DoubleClick", EventArgs.Empty)
        Assert.Equal("6020", Selected(l2))
        Assert.Equal("600A", f.TextBox_リスト2_マーキング1.Text)

        ' A target in another list asks before switching to it.
        Pick(f, "600D")
        Dim asked = UI.WithModal(Sub() UI.Raise(l2, "DoubleClick", EventArgs.Empty), AddressOf Yes)
        Assert.Equal("リスト切替:リスト3にジャンプ先の「$E1F8」があります。" & vbCr & "リスト3に切り替えますか？", asked.Single().Split("|"c)(0))
        Assert.Equal(2, f.TabControl1.SelectedIndex)
        Assert.Equal("E1F8", Selected(f.ListView_リスト3_アセンブラ表示))
        Assert.Equal("リスト2(600D) → E1F8", f.Label_リストからリスト3.Text)
        Assert.Equal("600D", f.TextBox_リスト2_マーキング1.Text)

        ' "<<" shows the newest marker's row, then steps the box back to the older one.
        f.TabControl1.SelectedIndex = 1
        Pick(f, "6000")
        f.Button_リスト2_マーキング戻る1.PerformClick()
        Assert.Equal("600D", Selected(l2))
        Assert.Equal("600A", f.TextBox_リスト2_マーキング1.Text)

        ' M2 keeps its own history; X clears it.
        f.RadioButton_リスト2_マーキング2.Checked = True
        Pick(f, "6012")
        UI.Raise(l2, "DoubleClick", EventArgs.Empty)
        Assert.Equal("6012", f.TextBox_リスト2_マーキング2.Text)
        Assert.Equal("600A", f.TextBox_リスト2_マーキング1.Text)
        f.Buttonリスト2_マーキングクリア2.PerformClick()
        Assert.Equal("", f.TextBox_リスト2_マーキング2.Text)
        f.RadioButton_リスト2_マーキング1.Checked = True
    End Sub

    <Fact>
    Public Sub AddressJumpScrollsToTheTypedAddress()
        Dim f = Disk()
        Dim l2 = f.ListView_リスト2_アセンブラ表示
        f.TextBox_リスト2_アドレスジャンプ.Text = "9000"
        f.Button_リスト2_アドレスジャンプ.PerformClick()
        Assert.Equal("9000", l2.TopItem.Text)
        f.TextBox_リスト2_アドレスジャンプ.Text = "601"
        Assert.Equal("6010", l2.TopItem.Text)
        f.Button_リスト2_アドレスクリア.PerformClick()
        Assert.Equal("", f.TextBox_リスト2_アドレスジャンプ.Text)
    End Sub

    <Fact>
    Public Sub BookmarksAddJumpAndDelete()
        Dim f = Disk()
        Dim l2 = f.ListView_リスト2_アセンブラ表示
        f.ComboBox_BM2.Items.Clear()
        f.TextBox_BM2.Text = "A00"
        f.Button_BM2.PerformClick()
        Pick(f, "6020")
        f.ToolStripMenuItem_BM.PerformClick()
        Assert.Equal({"0A00", "6020"}, f.ComboBox_BM2.Items.Cast(Of String))
        Assert.Equal(1, f.ComboBox_BM2.SelectedIndex)

        f.TextBox_リスト2_アドレスジャンプ.Text = "9000"
        f.Button_リスト2_アドレスジャンプ.PerformClick()
        f.Button_JP_BM2.PerformClick()
        Assert.Equal("6020", l2.TopItem.Text)

        ' An empty box adds nothing.
        f.Button_TCL_BM2.PerformClick()
        f.Button_BM2.PerformClick()
        Assert.Equal(2, f.ComboBox_BM2.Items.Count)

        ' X removes the selected entry; a second X with nothing selected removes nothing.
        f.Button_CL_BM2.PerformClick()
        f.Button_CL_BM2.PerformClick()
        Assert.Equal({"0A00"}, f.ComboBox_BM2.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SourceSearchesListJsrJmpAndBranchOrigins()
        Dim f = Disk()
        Dim results = f.ListView_ROMアドレス検索
        Dim search = Function(tab As Integer, address As String, item As ToolStripMenuItem) As List(Of String)
                         f.Button_ROM検索_クリア.PerformClick()
                         f.TabControl1.SelectedIndex = tab
                         Pick(f, address)
                         Dim said = UI.WithModal(Sub() item.PerformClick(), AddressOf Yes)
                         Return Rows(results).Concat(said.Select(Function(s) s.Split("|"c)(0))).ToList()
                     End Function
        Assert.Equal({"600A|L2:JSR:6020"}, search(1, "6020", f.ToolStripMenuItem_JSR_1))
        Assert.Equal({"E000|L3:JMP:E1F8"}, search(2, "E1F8", f.ToolStripMenuItem_JMP_1))
        Assert.Equal({"6012|L2:JMP:6012"}, search(1, "6012", f.ToolStripMenuItem_JMP_1))
        Assert.Equal({"6010|L2:分岐:6010"}, search(1, "6010", f.ToolStripMenuItem_分岐_1))
        ' +1 searches the byte after the row's address: $600E is inside JSR $E1F8, so none.
        Assert.Equal({"分岐元検索:「$600E」の分岐元はありません。"}, search(1, "600D", f.ToolStripMenuItem_分岐_2))
        Assert.Equal({"JSR元検索:「$6000」のJSR元はありません。"}, search(1, "6000", f.ToolStripMenuItem_JSR_1))
        Assert.Equal("<<< 検索", f.Button_検索表示非表示.Text)
    End Sub

    <Fact>
    Public Sub VectorLinksJumpToTheirHandlers()
        Dim f = Disk()
        Assert.Equal({"NMI-1:$6030", "NMI-2:$6030", "NMI-3:$6030", "RST:$6000", "IRQ:$6020"},
                     {f.LinkLabel_NMI1.Text, f.LinkLabel_NMI2.Text, f.LinkLabel_NMI3.Text, f.LinkLabel_RST.Text, f.LinkLabel_IRQ.Text})
        Dim click = Sub(l As LinkLabel) UI.Raise(l, "LinkClicked", New LinkLabelLinkClickedEventArgs(l.Links(0)))
        click(f.LinkLabel_IRQ)
        Assert.Equal("6020", Selected(f.ListView_リスト2_アセンブラ表示))
        click(f.LinkLabel_NMI1)
        Assert.Equal("6030", Selected(f.ListView_リスト2_アセンブラ表示))
        click(f.LinkLabel_RST)
        Assert.Equal("6000", Selected(f.ListView_リスト2_アセンブラ表示))
    End Sub

    <Fact>
    Public Sub ColourMarksPaintTheSelectedRow()
        Dim f = Disk()
        Dim l2 = f.ListView_リスト2_アセンブラ表示
        Pick(f, "6002")
        f.ToolStripMenuItem_チェック青.PerformClick()
        Assert.Equal(Color.SkyBlue, l2.Items(2).BackColor)
        f.ToolStripMenuItem_チェック赤.PerformClick()
        Assert.Equal(Color.Pink, l2.Items(2).BackColor)
        f.ToolStripMenuItem1_チェック黄.PerformClick()
        Assert.Equal(Color.Yellow, l2.Items(2).BackColor)
        f.ToolStripMenuItem_チェック外す.PerformClick()
        Assert.Equal(SystemColors.Window, l2.Items(2).BackColor)
    End Sub

End Class
