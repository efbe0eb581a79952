Imports Xunit
Imports WindowsApplication1

''' <summary>One test a job of the MSX Z80 disassembler, driven through Form1 as the program joins it.</summary>
Public Class JobTests

    ''' <summary>A 64 KB "AB" cartridge: eight 8 KB banks, code at 4010 in bank 0 and 6000 in bank 1. The
    ''' rest is LD BC,#$0101 (three bytes a line, so the lists stay short), lined up to reach 5000.</summary>
    Friend Shared Function Rom() As Byte()
        ' Index 0 to &HFFFF gives 65,536 bytes, which is eight 8 KB banks. Bank 0 is file offset 0
        ' and is shown at 4000, so a CPU address minus 4000 is the offset that the searches
        ' report, for example 4012 becomes 000012.
        Dim image(&HFFFF) As Byte
        ' The fill starts at &H2B so the header words and the code block keep their zeros. The
        ' bytes at 4029 and 402A stay 00 (two NOPs). Three-byte lines then run from 402B, and 402B
        ' + 3 × 1351 = 5000, so 5000 begins a row.
        For i = &H2B To &HFFFF
            image(i) = 1
        Next
        ' These are the MSX cartridge header bytes "AB", then the INIT word stored low byte first:
        ' 10 40 gives $4010. The STATEMENT, DEVICE and TEXT words at offsets 4, 6 and 8 stay zero.
        Put(image, 0, &H41, &H42, &H10, &H40)
        Put(image, &H10, &H3E, &H7,          ' 4010 LD A,#$07     PSG register 7
                         &HCD, &H93, 0,       ' 4012 CALL $0093    BIOS_WRTPSG
                         &HD3, &H98,          ' 4015 OUT (#$98),A  VDP_V
                         &H32, 0, &H70,       ' 4017 LD ($7000),A  bank write
                         &HDD, &H7E, &H80,    ' 401A LD A,(IX-80)
                         &HC3, &H10, &H40,    ' 401D JP $4010
                         &H18, &HFE,          ' 4020 JR $4020
                         &HEA, &H10, &H40,    ' 4022 JP PE,$4010
                         &HCD, 0, &H60,       ' 4025 CALL $6000
                         &HC9)                ' 4028 RET
        ' Offset &H2000 is the first byte of bank 1, which the default layout shows in the
        ' 6000-7FFF list.
        Put(image, &H2000, &HC9)              ' 6000 RET
        Return image
    End Function

    ''' <summary>
    ''' CByte throws OverflowException for any value outside 0 to 255. Writing past the end of the
    ''' array throws IndexOutOfRangeException.
    ''' </summary>
    Friend Shared Sub Put(image As Byte(), at As Integer, ParamArray bytes As Integer())
        For i = 0 To bytes.Length - 1
            image(at + i) = CByte(bytes(i))
        Next
    End Sub

    Friend Shared Function Write(image As Byte(), Optional name As String = "t008.rom") As String
        ' The file always goes to the temp folder under a fixed name. Two calls with the same name
        ' overwrite each other, and FileSettingRereadsTheRomBeforeDisassembly depends on this to
        ' change the ROM on disk under the open window.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), name)
        IO.File.WriteAllBytes(path, image)
        Return path
    End Function

    ''' <summary>Drops the image on the main window, as a user does.</summary>
    Friend Shared Function Load(image As Byte(), Optional name As String = "t008.rom") As Form1
        ' My.Forms returns one default Form1 instance, which is reused until it is disposed. Every
        ' helper and test therefore drives the same window, and a later Load replaces the ROM
        ' shown in it.
        Dim f = UI.NoProgress(Global.WindowsApplication1.My.MyProject.Forms.Form1)
        f.Show()
        UI.Drop(f, Write(image, name))
        Return f
    End Function

    Friend Shared Function Disassembled(Optional image As Byte() = Nothing) As Form1
        ' Passing Nothing disassembles the standard image from Rom().
        Dim f = Load(If(image, Rom()))
        f.Button_アセンブラ表示.PerformClick()
        Return f
    End Function

    Friend Shared Sub Pick(f As Form1, tab As Integer, address As String)
        f.TabControl1.SelectedIndex = tab
        ' The arguments mean no sub-items, start at index 0 and no prefix match, so only an exact
        ' first-column address is found. A missing address returns Nothing, and setting Selected
        ' on it then throws.
        f.リスト(tab).FindItemWithText(address, False, 0, False).Selected = True
    End Sub

    Friend Shared Function Results(f As Form1) As String()
        ' Each search hit becomes one string, in the same form as the expected values such as
        ' "000012|WRTPSG".
        Return f.ListView_ROMアドレス検索.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)).ToArray()
    End Function

    ''' <summary>
    ''' The menu path opens the same header-reading code as a drop. The ROM combo lists 65,536 /
    ''' 8,192 = 8 banks.
    ''' </summary>
    <Fact>
    Public Sub OpenByMenuReadsTheHeaderLinks()
        Dim image = Rom()
        ' Offset 4 is the STATEMENT word. The bytes 34 12, low byte first, give the $1234 that the
        ' STA link shows.
        Put(image, 4, &H34, &H12)
        Dim path = Write(image, "menu.rom")
        Dim f = Global.WindowsApplication1.My.MyProject.Forms.Form1
        f.Show()
        UI.WithModal(Sub() f.MenuItem_ファイルを開く.PerformClick(), Sub(d) UI.ChooseFile(d, path))

        Assert.Equal("menu.rom", f.TextBox_ファイル名.Text)
        Assert.Equal({"INI:$4010", "STA:$1234", "DEV:$0000", "TXT:$0000"},
                     {f.LinkLabel_INI.Text, f.LinkLabel_STA.Text, f.LinkLabel_DEV.Text, f.LinkLabel_TXT.Text})
        Assert.Equal(8, f.CmbBox_リスト1_ROM.Items.Count)
    End Sub

    <Fact>
    Public Sub DropLoadsRomFilesOnly()
        Dim f = Load(Rom(), "drop.ROM")
        Assert.Equal("drop.ROM", f.TextBox_ファイル名.Text)
        ' A 16 KB .bin dropped on the window leaves the loaded file unchanged. The extension check
        ' accepts ".ROM" in upper case.
        UI.Drop(f, Write(New Byte(&H3FFF) {}, "other.bin"))
        Assert.Equal("drop.ROM", f.TextBox_ファイル名.Text)
    End Sub

    <Fact>
    Public Sub BankTypeAndStartAddressChangeTheWindows()
        Dim f = Load(Rom())
        ' Index 1 switches to two 16 KB windows, so lists 3 and 4 lose their ranges. List 2
        ' defaults to bank 1 at offset 04000 = 1 × &H4000.
        f.CmbBox_バンクタイプ.SelectedIndex = 1
        Assert.Equal({"4000-7FFF", "8000-BFFF", "", ""}, {f.Lbl_リスト1.Text, f.Lbl_リスト2.Text, f.Lbl_リスト3.Text, f.Lbl_リスト4.Text})
        Assert.Equal("01:04000-", f.CmbBox_リスト2_ROM.Text)
        ' Bank 3 lies at 3 × &H4000 = 0C000, which is what the bank label reports.
        f.CmbBox_リスト2_ROM.SelectedIndex = 3
        f.Button_アセンブラ表示.PerformClick()
        Assert.Equal(" MAP:8000-BFFF ", f.TabPage_リスト2.Text)
        Assert.Equal("B:03 ROM:0C000", f.Label_リスト2_B_ROM.Text)
        Assert.Equal(0, f.ListView_リスト3_アセンブラ表示.Items.Count)

        Dim small(&H3FFF) As Byte
        ' JP $0000 fills the first three bytes. Every later zero byte decodes as a one-byte NOP,
        ' so the listing ends on a row at 3FFF.
        Put(small, 0, &HC3, 0, 0)
        ' The result is not kept because Load returns the same default Form1, so f already holds
        ' the 16 KB image.
        Load(small)
        ' Start index 2 moves list 1 to 0000-3FFF, and the jump target $0000 then gets the
        ' BIOS_CHKRAM note.
        f.CmbBox_開始.SelectedIndex = 2
        Assert.Equal("0000-3FFF", f.Lbl_リスト1.Text)
        f.Button_アセンブラ表示.PerformClick()
        Assert.Equal("0000|C3 00 00|JP|$0000|BIOS_CHKRAM", Cells(f.ListView_リスト1_アセンブラ表示.Items(0)))
        Assert.Equal("3FFF", f.ListView_リスト1_アセンブラ表示.Items.Cast(Of ListViewItem).Last().Text)
    End Sub

    <Fact>
    Public Sub DisassemblyFillsFourListsWithNotes()
        Dim f = Disassembled()
        Dim list = f.ListView_リスト1_アセンブラ表示
        ' Each expected row gives address, bytes, mnemonic, operand and note. 401A shows
        ' displacement byte 80 as the signed value -80 hex (-128). The write to $7000 gets the
        ' BANK note, and port 98 gets VDP_V.
        Assert.Equal({"4010|3E 07|LD|A,#$07|TONE/NOISE ENA",
                      "4012|CD 93 00|CALL|$0093|BIOS_WRTPSG",
                      "4015|D3 98|OUT|(#$98),A|VDP_V",
                      "4017|32 00 70|LD|($7000),A|BANK",
                      "401A|DD 7E 80|LD|A,(IX-80)|"},
                     {"4010", "4012", "4015", "4017", "401A"}.Select(Function(a) Row(list, a)))
        ' RET at 4028 is drawn in blue, unlike the rows above it.
        Assert.Equal(Color.Blue, list.FindItemWithText("4028").ForeColor)
        Assert.Equal({" MAP:4000-5FFF ", " MAP:6000-7FFF ", " MAP:8000-9FFF ", " MAP:A000-BFFF "},
                     {f.TabPage_リスト1.Text, f.TabPage_リスト2.Text, f.TabPage_リスト3.Text, f.TabPage_リスト4.Text})
        ' List 2 begins at bank 1's first byte, the RET written at offset &H2000.
        Assert.Equal("6000|C9|RET||", Cells(f.ListView_リスト2_アセンブラ表示.Items(0)))
        ' The fourth 8 KB window shows bank 3, which starts at 3 × &H2000 = 06000 in the file.
        Assert.Equal("B:03 ROM:06000", f.Label_リスト4_B_ROM.Text)
        Assert.True(f.MenuItem_保存.Enabled)
    End Sub

    <Fact>
    Public Sub HeaderLinkSelectsTheEntry()
        Dim f = Disassembled()
        f.TabControl1.SelectedIndex = 0
        ' Clicking the INI link selects the header's INIT address, 4010, in the list on the
        ' current tab.
        UI.Raise(f.LinkLabel_INI, "LinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel_INI.Links(0)))
        Assert.Equal("4010", Selected(f.ListView_リスト1_アセンブラ表示))
    End Sub

    <Fact>
    Public Sub DoubleClickFollowsJumpsAndMarkers()
        Dim f = Disassembled()
        Dim list = f.ListView_リスト1_アセンブラ表示
        Pick(f, 0, "401D")
        ' Double-clicking JP $4010 at 401D selects the target and stores the origin 401D in marker
        ' 1.
        UI.Raise(list, "DoubleClick", EventArgs.Empty)
        Assert.Equal("4010", Selected(list))
        Assert.Equal("401D", f.TextBox_リスト1_マーキング1.Text)

        Pick(f, 0, "4025")
        ' CALL $6000 targets an address shown in list 2, so a message asks first. Answering Yes
        ' switches to tab 1, selects 6000 and records the origin "リスト1(4025)".
        Dim asked = UI.WithModal(Sub() UI.Raise(list, "DoubleClick", EventArgs.Empty), Sub(d) UI.Answer(d, DialogResult.Yes))
        Assert.Contains("リスト2にジャンプ先の「$6000」があります。", asked.Single())
        Assert.Equal(1, f.TabControl1.SelectedIndex)
        Assert.Equal("6000", Selected(f.ListView_リスト2_アセンブラ表示))
        Assert.Equal("リスト1(4025) → 6000", f.Label_リストからリスト2.Text)

        f.TabControl1.SelectedIndex = 0
        ' After the return button, marker 1 still holds 401D.
        f.Button_リスト1_マーキング戻る1.PerformClick()
        Assert.Equal("401D", f.TextBox_リスト1_マーキング1.Text)
        f.ToolStripMenuItem_M1M2.PerformClick()
        Pick(f, 0, "4020")
        ' After M1M2, the M2 item stores the selected row, 4020, in marker 2. The clear button
        ' then empties marker 2 only.
        f.ToolStripMenuItem_M2.PerformClick()
        Assert.Equal("4020", f.TextBox_リスト1_マーキング2.Text)
        f.Buttonリスト1_マーキングクリア2.PerformClick()
        Assert.Equal("", f.TextBox_リスト1_マーキング2.Text)
    End Sub

    <Fact>
    Public Sub AddressJumpScrollsAndClears()
        Dim f = Disassembled()
        f.TabControl1.SelectedIndex = 0
        ' Typing a full address scrolls the list until that row is on top. This works because 5000
        ' is a real row start.
        f.TextBox_リスト1_アドレスジャンプ.Text = "5000"
        Assert.Equal("5000", f.ListView_リスト1_アセンブラ表示.TopItem.Text)
        f.TextBox_BM1.Text = "4010"
        ' The address clear button empties only the jump box and leaves bookmark text alone.
        f.Button_リスト1_アドレスクリア.PerformClick()
        Assert.Equal("", f.TextBox_リスト1_アドレスジャンプ.Text)
        Assert.Equal("4010", f.TextBox_BM1.Text)
    End Sub

    <Fact>
    Public Sub BookmarksAddJumpAndDelete()
        Dim f = Disassembled()
        f.TabControl1.SelectedIndex = 0
        f.TextBox_BM1.Text = "5000"
        ' The text box adds 5000 and the context menu adds the selected 4017. The combo keeps them
        ' in the order they were added.
        f.Button_BM1.PerformClick()
        Pick(f, 0, "4017")
        f.ToolStripMenuItem_BM.PerformClick()
        Assert.Equal({"5000", "4017"}, f.ComboBox_BM1.Items.Cast(Of String))
        f.ComboBox_BM1.SelectedIndex = 0
        f.Button_JP_BM1.PerformClick()
        Assert.Equal("5000", f.ListView_リスト1_アセンブラ表示.TopItem.Text)
        ' CL deletes the chosen entry (index 0, 5000) from the combo. TCL only empties the text
        ' box.
        f.Button_CL_BM1.PerformClick()
        Assert.Equal({"4017"}, f.ComboBox_BM1.Items.Cast(Of String))
        f.Button_TCL_BM1.PerformClick()
        Assert.Equal("", f.TextBox_BM1.Text)
        Dim key As New KeyPressEventArgs("G"c)
        ' "G" is not a hex digit, so the handler sets Handled and the key never reaches the box.
        UI.Raise(f.TextBox_BM4, "KeyPress", key)
        Assert.True(key.Handled)
    End Sub

    ''' <summary>
    ''' Checking the radio button picks the search mode that Button_ROM検索 runs. The rows are read
    ''' back from the shared result list.
    ''' </summary>
    Private Shared Function Search(f As Form1, choice As RadioButton) As String()
        choice.Checked = True
        f.Button_ROM検索.PerformClick()
        Return Results(f)
    End Function

    <Fact>
    Public Sub SearchFindsBiosCalls()
        Dim f = Load(Rom())
        f.ComboBox_レジスタ.SelectedIndex = f.ComboBox_レジスタ.Items.IndexOf("0093 WRTPSG")
        ' WRTPSG at $0093 is called once, at offset 12, the CALL at 4012.
        Assert.Equal({"000012|WRTPSG"}, Search(f, f.RadioButton_レジスタ))
    End Sub

    <Fact>
    Public Sub SearchFindsPortAccess()
        Dim f = Load(Rom())
        f.ComboBox_INOUT.SelectedIndex = f.ComboBox_INOUT.Items.IndexOf("98   :VDP_VRAM")
        ' The only access to port 98 is the OUT at offset 15. "W" marks it as a write.
        Assert.Equal({"000015|$98-W"}, Search(f, f.RadioButton_IO))
    End Sub

    <Fact>
    Public Sub SearchFindsBankWrites()
        Dim image = Rom()
        ' This adds LD ($7800),A at offset 30 and LD ($B000),A at offset 33 to the single $7000
        ' write at offset 17.
        Put(image, &H30, &H32, 0, &H78, &H32, 0, &HB0)
        Dim f = Load(image)
        f.CheckBox_検索毎にクリア.Checked = True
        f.ComboBox_bank.SelectedIndex = 3
        ' Index 3 covers the $7000 write at offset 17, reported as switching 8000.
        Assert.Equal({"000017|8000(7000"}, Search(f, f.RadioButton_bank))
        f.ComboBox_bank.SelectedIndex = 4
        Assert.Equal({"ROM A000 (7800-7FFF)", "000030|A000(7800"}, {f.ComboBox_bank.Text}.Concat(Search(f, f.RadioButton_bank)))
        f.ComboBox_bank.SelectedIndex = 20
        ' No write hits 9000-97FF, so the search returns a single "なし" row naming the window.
        Assert.Equal({"ROM 8000 (9000-97FF)", "なし|8000"}, {f.ComboBox_bank.Text}.Concat(Search(f, f.RadioButton_bank)))
        f.ComboBox_bank.SelectedIndex = 21
        ' Index 21 matches the $B000 write at offset 33 and labels the switched window A000.
        Assert.Equal({"000033|A000(B000"}, Search(f, f.RadioButton_bank))
    End Sub

    <Fact>
    Public Sub SearchListsCallsPer4KBlock()
        Dim f = Load(Rom())
        f.CheckBox_検索毎にクリア.Checked = True
        f.ComboBox_CALL別1000単位.SelectedIndex = 0
        f.NumericUpDown_CALL別1000単位.Value = 0
        ' Block 0 holds both CALLs, at offsets 12 and 25. Block 1 holds none, which gives the
        ' single "なし" row.
        Assert.Equal({"000012|CALL 0093", "000025|CALL 6000"}, Search(f, f.RadioButton_CALL別1000単位))
        f.NumericUpDown_CALL別1000単位.Value = 1
        Assert.Equal({"なし|CALL"}, Search(f, f.RadioButton_CALL別1000単位))
        ' 重削 (checked from the start) lists a second CALL $0093 no more.
        Put(f.ArDataPCE, &H30, &HCD, &H93, 0)
        ' Setting the value back to 0 makes the search run over block 0 again.
        f.NumericUpDown_CALL別1000単位.Value = 0
        Assert.Equal({"000012|CALL 0093", "000025|CALL 6000"}, Search(f, f.RadioButton_CALL別1000単位))
    End Sub

    <Fact>
    Public Sub SearchFindsOpcodeWithOperand()
        Dim f = Load(Rom())
        f.CheckBox_検索毎にクリア.Checked = True
        f.TextBox_コードデータ_OP.Text = "C3"
        f.TextBox_コードデータ_DATA.Text = "4010"
        ' With C3 as the opcode, only the JP $4010 at offset 1D matches, since its operand bytes
        ' are 10 40.
        Assert.Equal({"00001D|C3:4010"}, Search(f, f.RadioButton_コードデータ))
        f.TextBox_コードデータ_OP.Text = ""
        ' With no opcode, every 10 40 pair matches: the INIT word at 2 and the operands at 1E and
        ' 23 (JP and JP PE). Each hit is the offset of the operand, one past its opcode.
        Assert.Equal({"000002|4010", "00001E|4010", "000023|4010"}, Search(f, f.RadioButton_コードデータ))
    End Sub

    <Fact>
    Public Sub SearchFindsOpcodePattern()
        Dim f = Load(Rom())
        f.TextBox_コード3行_1行.Text = "3E"
        f.TextBox_コード3行_2行.Text = "CD"
        ' The CD at offset 12 lies two bytes after the 3E at offset 10, so a gap of 2 finds the
        ' pattern where LD A,#$07 starts.
        f.NumericUpDown_コード3行_1行.Value = 2
        Assert.Equal({"000010|OPcode3行"}, Search(f, f.RadioButton_コード3行))
    End Sub

    <Fact>
    Public Sub SearchResultJumpsToItsLine()
        Dim f = Disassembled()
        f.TabControl1.SelectedIndex = 0
        Search(f, f.RadioButton_CALL別1000単位)
        f.ListView_ROMアドレス検索.Items(1).Selected = True
        UI.Raise(f.ListView_ROMアドレス検索, "DoubleClick", EventArgs.Empty)
        Assert.Equal("4025", Selected(f.ListView_リスト1_アセンブラ表示))
    End Sub

    <Fact>
    Public Sub SourceSearchFindsCallJpAndJrOrigins()
        Dim f = Disassembled()
        f.CheckBox_検索毎にクリア.Checked = True
        Pick(f, 1, "6000")
        ' The origin searches read the row selected on the picked tab, so 6000 is chosen on tab 1
        ' for the CALL search.
        f.ToolStripMenuItem_JSR_1.PerformClick()
        Assert.Equal({"000025|CALL:6000"}, Results(f))
        Pick(f, 0, "4010")
        f.ToolStripMenuItem_JMP_1.PerformClick()
        ' JP PE,$4010 at offset 22 counts as a JP origin, alongside the JP at 1D.
        Assert.Equal({"00001D|JP:4010", "000022|JP:4010"}, Results(f))
        Pick(f, 0, "4020")
        f.ToolStripMenuItem_分岐_1.PerformClick()
        ' JR 18 FE at 4020 jumps to itself: the next PC is 4022 and FE = -2, so 4022 - 2 = 4020.
        Assert.Equal({"000020|JR:4020"}, Results(f))
        Pick(f, 0, "4012")
        ' No CALL targets 4012, so an information box is shown instead of results.
        Dim seen = UI.WithModal(Sub() f.ToolStripMenuItem_JSR_1.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK))
        Assert.StartsWith("CALL元検索:「$4012」のCALL元はありません。", seen.Single())
    End Sub

    <Fact>
    Public Sub ListSearchFindsMnemonicRows()
        Dim f = Disassembled()
        Pick(f, 0, "4012")
        f.TSM_リスト内検索.PerformClick()
        Dim search = Global.WindowsApplication1.My.MyProject.Forms.リスト内検索
        ' Opening the search from a row fills the opcode field with that row's bytes.
        Assert.Equal("CD 93 00", search.TextBox_OPOR.Text)
        search.TextBox_MNEM1.Text = "call"
        ' Lower-case "call" still finds both CALL rows, so mnemonic matching ignores case.
        search.Button_検索.PerformClick()
        Assert.Equal({"000012|CALL", "000025|CALL"}, Results(f))
        search.Close()
    End Sub

    <Fact>
    Public Sub RedisassemblyTurnsBytesIntoDataAndDecodesOn()
        Dim f = Disassembled()
        Pick(f, 0, "4012")
        ' Re-disassembly turns CD at 4012 into a DB byte and decodes onward from 4013. 93 becomes
        ' SUB E, 00 becomes NOP, and decoding is back in step at 4015.
        UI.WithModal(Sub() f.ToolStripMenuItem_再逆アセ1.PerformClick(), Sub(d) CType(d, 再逆アセ).Button1.PerformClick())
        Dim list = f.ListView_リスト1_アセンブラ表示
        Dim at = list.FindItemWithText("4012").Index
        Assert.Equal({"4012|CD|DB||", "4013|93|SUB|E|", "4014|00|NOP||", "4015|D3 98|OUT|(#$98),A|VDP_V", "4017|32 00 70|LD|($7000),A|BANK"},
                     Enumerable.Range(at, 5).Select(Function(i) Cells(list.Items(i))))
    End Sub

    <Fact>
    Public Sub LineEditReplacesAndDeleteRemoves()
        Dim f = Disassembled()
        Dim list = f.ListView_リスト1_アセンブラ表示
        Pick(f, 0, "4020")
        Dim opened = UI.WithModal(Sub() f.ToolStripMenuItem_行挿入.PerformClick(), Sub(d) d.Close())
        Assert.StartsWith("挿入/編集/削除:", opened.Single())
        ' A fresh 行編集 is opened by hand after the menu's copy was closed. Its fields come from the
        ' row still selected in list 1.
        Dim edit As New 行編集
        edit.Show()
        Assert.Equal({"4020", "18", "FE", "JR", "$4020"}, {edit.TxtBox_add.Text, edit.TxtBox_OPC.Text, edit.TxtBox_OPR1.Text, edit.TxtBox_mne1.Text, edit.TxtBox_mne2.Text})
        edit.TxtBox_OPC.Text = "C3"
        edit.TxtBox_OPR1.Text = "15"
        edit.TxtBox_OPR2.Text = "40"
        UI.WithModal(Sub() edit.Btn_編集.PerformClick(), Sub(box) UI.Answer(box, DialogResult.Yes))
        edit.Close()
        ' Operand bytes 15 40, low byte first, make JP $4015. The edited row gets no note.
        Assert.Equal("4020|C3 15 40|JP|$4015|", Row(list, "4020"))

        Pick(f, 0, "4020")
        UI.WithModal(Sub() f.行削除ToolStripMenuItem.PerformClick(), Sub(d) UI.Answer(d, DialogResult.Yes))
        ' Deleting a row selects the row that moves into its place, here 4022.
        Assert.Equal("4022", Selected(list))
        Assert.Null(list.FindItemWithText("4020"))
        ' Deleting the row before the last selects the last row, which moved up into its place.
        Dim last = list.Items(list.Items.Count - 1).Text
        list.Items(list.Items.Count - 2).Selected = True
        UI.WithModal(Sub() f.行削除ToolStripMenuItem.PerformClick(), Sub(d) UI.Answer(d, DialogResult.Yes))
        Assert.Equal(last, Selected(list))
    End Sub

    <Fact>
    Public Sub CopyPutsLinesOnTheClipboard()
        Dim f = Disassembled()
        Pick(f, 0, "4015")
        f.行ToolStripMenuItem.PerformClick()
        ' The copied line is the address, " :", tab, the bytes, two tabs, the mnemonic, tab, the
        ' operand, tab, "; " with the note, then CRLF.
        Assert.Equal("4015 :" & vbTab & "D3 98" & vbTab & vbTab & "OUT" & vbTab & "(#$98),A" & vbTab & "; VDP_V" & vbCrLf, Clipboard.GetText())
        ' The dialog's default count copies two lines from the selection, 4015 and 4017, and
        ' leaves the selection on 4015.
        UI.WithModal(Sub() f.行数指定ToolStripMenuItem.PerformClick(), Sub(d) CType(d, コピー行数指定).Button1.PerformClick())
        Assert.Equal(2, Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
        Assert.StartsWith("4017 :" & vbTab & "32 00 70", Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None)(1))
        Assert.Equal("4015", Selected(f.ListView_リスト1_アセンブラ表示))
        f.選択リストコピーToolStripMenuItem.PerformClick()
        ' Copying the whole list gives one non-empty line per row.
        Assert.Equal(f.ListView_リスト1_アセンブラ表示.Items.Count, Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
    End Sub

    <Fact>
    Public Sub MnemonicDetailExplainsTheLine()
        Dim f = Disassembled()
        Pick(f, 0, "4015")
        f.ニーモニック詳細ToolStripMenuItem.PerformClick()
        ' The detail window is the default instance, so the second request updates the same text
        ' box.
        Dim detail = Global.WindowsApplication1.My.MyProject.Forms.ニーモニック詳細
        Assert.StartsWith("■OUT (#$98),A", detail.Txt_ニーモニック詳細.Text)
        Assert.Contains("ポート$98", detail.Txt_ニーモニック詳細.Text)
        Pick(f, 0, "401A")
        f.ニーモニック詳細ToolStripMenuItem.PerformClick()
        Assert.Contains("「Aレジスタ」に「(IXレジスタ±符号付値)のメモリ」を転送します。", detail.Txt_ニーモニック詳細.Text)
        detail.Close()
    End Sub

    <Fact>
    Public Sub ColourMarksSetAndClearTheBackground()
        Dim f = Disassembled()
        Pick(f, 0, "4017")
        f.ToolStripMenuItem_チェック赤.PerformClick()
        Assert.Equal(Color.Pink, f.ListView_リスト1_アセンブラ表示.SelectedItems(0).BackColor)
        f.ToolStripMenuItem_チェック緑.PerformClick()
        Assert.Equal(Color.LimeGreen, f.ListView_リスト1_アセンブラ表示.SelectedItems(0).BackColor)
        f.ToolStripMenuItem_チェック外す.PerformClick()
        ' Clearing the mark restores SystemColors.Window, not a fixed colour.
        Assert.Equal(SystemColors.Window, f.ListView_リスト1_アセンブラ表示.SelectedItems(0).BackColor)
        ' With no row selected, a colour or the M1 marker does nothing.
        Dim marked = f.TextBox_リスト1_マーキング1.Text
        f.ListView_リスト1_アセンブラ表示.SelectedItems.Clear()
        f.ToolStripMenuItem_チェック赤.PerformClick()
        f.ToolStripMenuItem_M1.PerformClick()
        Assert.Equal(marked, f.TextBox_リスト1_マーキング1.Text)
    End Sub

    <Fact>
    Public Sub LowerCaseAppliesToTheNextDisassembly()
        Dim f = Load(Rom())
        ' The case choice is stored in MySettings and only shows up on the next disassembly.
        ' 大小文字(0) records the case that list 1 was built with.
        f.ToolStripMenuItem_小文字.PerformClick()
        Try
            Assert.False(Global.WindowsApplication1.My.MySettings.Default.文字_大小)
            f.Button_アセンブラ表示.PerformClick()
            ' Only the mnemonic turns lower case. The operand and the note keep their case.
            Assert.Equal("4012|CD 93 00|call|$0093|BIOS_WRTPSG", Row(f.ListView_リスト1_アセンブラ表示, "4012"))
            Assert.False(f.大小文字(0))
        Finally
            ' Switching back to upper case in Finally keeps later tests, which expect "CALL",
            ' unaffected even if an assertion fails.
            f.ToolStripMenuItem_大文字.PerformClick()
        End Try
        Assert.True(Global.WindowsApplication1.My.MySettings.Default.文字_大小)
    End Sub

    <Fact>
    Public Sub SaveWritesTheListingAsText()
        Dim f = Disassembled()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "t008.txt")
        IO.File.Delete(path)
        ' The first save dialog is only checked for its title and closed. A new 保存 instance then
        ' does the real export.
        Dim opened = UI.WithModal(Sub() f.MenuItem_保存.PerformClick(), Sub(d) d.Close())
        Assert.StartsWith("保存:", opened.Single())
        Dim save As New 保存
        save.Show()
        save.RB_TXT形式.Checked = True
        save.CkBox_出力_リスト2.Checked = False
        save.CkBox_出力_リスト3.Checked = False
        UI.WithModal(Sub() save.Btn_保存.PerformClick(), Sub(d) UI.ChooseFile(d, path))
        save.Close()
        ' The file is read with code page 932, the encoding the saved text is expected in. With
        ' lists 2 and 3 unticked, the line count equals list 1's row count.
        Dim lines = IO.File.ReadAllLines(path, System.Text.Encoding.GetEncoding(932))
        Assert.Equal(f.ListView_リスト1_アセンブラ表示.Items.Count, lines.Length)
        Assert.Contains("4012 :" & vbTab & "CD 93 00" & vbTab & "CALL" & vbTab & "$0093" & vbTab & vbTab & "; BIOS_WRTPSG", lines)
    End Sub

    <Fact>
    Public Sub FileSettingRereadsTheRomBeforeDisassembly()
        Dim image = Rom()
        Dim f = Load(image)
        UI.WithModal(Sub() f.TMI_ファイル設定.PerformClick(),
                     Sub(d)
                         ' RB_file_R turns on rereading the file from disk before each
                         ' disassembly.
                         CType(d, ファイル).RB_file_R.Checked = True
                         CType(d, ファイル).Button_close.PerformClick()
                     End Sub)
        Try
            Assert.True(Global.WindowsApplication1.My.MySettings.Default.ファイル読込設定)
            Put(image, &H10, &HC9)
            ' Rewriting t008.rom changes the file under the open window. Only the reread setting
            ' makes 4010 turn into RET.
            Write(image)
            f.Button_アセンブラ表示.PerformClick()
            Assert.Equal("4010|C9|RET||", Row(f.ListView_リスト1_アセンブラ表示, "4010"))

            IO.File.Delete(IO.Path.Combine(IO.Path.GetTempPath(), "t008.rom"))
            ' With the file gone, the program reports it, turns the reread setting off and keeps
            ' the listing built from the last bytes it had.
            Dim seen = UI.WithModal(Sub() f.Button_アセンブラ表示.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK))
            Assert.Contains("ファイルがありません。", seen.Single())
            Assert.False(Global.WindowsApplication1.My.MySettings.Default.ファイル読込設定)
            Assert.Equal("4010|C9|RET||", Row(f.ListView_リスト1_アセンブラ表示, "4010"))
        Finally
            ' The setting is persisted, so it is reset here whatever happens above.
            Global.WindowsApplication1.My.MySettings.Default.ファイル読込設定 = False
        End Try
    End Sub

    <Fact>
    Public Sub ReferenceShowsTablesAndFindsTitles()
        Dim f = Load(Rom())
        f.MenuItem_オペコード表.PerformClick()
        Dim reference = Global.WindowsApplication1.My.MyProject.Forms.参考資料
        ' The table has one row per opcode byte, 256 in all, so row &HD3 is the OUT (n),A entry.
        Assert.Equal(256, reference.LV_00_FF.Items.Count)
        Assert.StartsWith("D3|xx|||OUT|(#$xx)，A|", Cells(reference.LV_00_FF.Items(&HD3)))
        Assert.Equal("MSX|WRTPSG|0093|PSGレジスタ書込み",
                     Cells(reference.ListView_MSX_BIOS.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(2).Text = "0093")))
        Assert.Contains("98|VDP_V|VDP VRAMデータ", reference.ListView_IO.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)))
        Assert.StartsWith("PSG (AY-3-8910)", reference.RTxtBox_MSX_PSG.Text)
        ' Typing a title filters the mapper list, and the match comes first.
        reference.TextBox_タイトル入力.Text = "サンプル4"
        Assert.Equal("サンプル4 (sample row)", reference.LV_タイトルマッパー.TopItem.SubItems(1).Text)
        reference.Close()
    End Sub

    <Fact>
    Public Sub LogicCalculatorGivesResultAndFlags()
        Dim f = Load(Rom())
        f.MenuItem_論理演算.PerformClick()
        Dim calc = Global.WindowsApplication1.My.MyProject.Forms.論理演算
        calc.RB_AND.Checked = True
        calc.Txt_入力1.Text = "F0"
        calc.Txt_入力2.Text = "0F"
        calc.Btn_計算.PerformClick()
        ' F0 AND 0F = 00, which gives S 0, Z 1, H 1, P/V 1 (parity of 00 is even), N 0 and C 0.
        Assert.Equal({"00", "0", "1", "1", "1", "0", "0"},
                     {calc.Txt_結果.Text, calc.Txt_7BIT_S.Text, calc.Txt_6BIT_Z.Text, calc.Txt_4BIT_H.Text, calc.Txt_2BIT_P.Text, calc.Txt_1BIT_N.Text, calc.Txt_0BIT_C.Text})
        ' P/V is the signed overflow: 80 + 80 and 7F - FF overflow.
        For Each c In {({"80", "80", "00"}, calc.RB_ADD), ({"7F", "FF", "80"}, calc.RB_SUB)}
            c.Item2.Checked = True
            calc.Txt_入力1.Text = c.Item1(0)
            calc.Txt_入力2.Text = c.Item1(1)
            calc.Btn_計算.PerformClick()
            Assert.Equal({c.Item1(2), "1"}, {calc.Txt_結果.Text, calc.Txt_2BIT_P.Text})
        Next
        calc.Close()
    End Sub

    <Fact>
    Public Sub MemoryMapCountsBankWritesPerMapper()
        ' The 128 KB image has room for sixteen 8 KB banks, so banks 5 and 6 exist.
        Dim image(&H1FFFF) As Byte
        Put(image, &H100, &H3E, 2, &H32, 0, &H60,     ' ASCII 16K: bank 2 to 4000-7FFF
                          &H3E, 3, &H32, 0, &H70,     ' ASCII 8K/16K: bank 3 to 8000
                          &H3E, 5, &H32, 0, &H80,     ' Konami 8K: bank 5 to 8000-9FFF
                          &H3E, 6, &H32, 0, &H90)     ' Konami SCC: bank 6 to 8000-9FFF
        Dim f = Load(image)
        f.MenuItem_メモリパップ推測.PerformClick()
        Dim map = Global.WindowsApplication1.My.MyProject.Forms.メモリマップ解析
        ' Each call picks a mapper, reruns the analysis and returns that mapper's rows.
        Dim rows = Function(choice As RadioButton)
                       choice.Checked = True
                       map.Button1.PerformClick()
                       Return map.ListView_メモリマップ.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)).ToArray()
                   End Function
        ' ASCII 16K maps the $6000 write to 4000-7FFF and the $7000 write to 8000-BFFF. Bank 2
        ' lies at 2 × &H4000 = 08000 and bank 3 at 0C000. The exact match shows the $8000 and
        ' $9000 writes add no rows.
        Assert.Equal({"4000-7FFF|[02] $08000-0BFFF|1", "8000-BFFF|[03] $0C000-0FFFF|1"}, rows(map.RB_ASC_16K))
        ' In 8 KB mappers a bank n lies at n × &H2000. Bank 3 is at 06000, bank 5 at 0A000 and
        ' bank 6 at 0C000, each written once.
        Assert.Contains("8000-9FFF|[03] $06000-07FFF|1", rows(map.RB_ASC_8K))
        Assert.Contains("8000-9FFF|[05] $0A000-0BFFF|1", rows(map.RB_KONAMI_8K))
        Assert.Contains("8000-9FFF|[06] $0C000-0DFFF|1", rows(map.RB_KONAMI_SCC_8K))
        map.Close()
    End Sub

End Class
