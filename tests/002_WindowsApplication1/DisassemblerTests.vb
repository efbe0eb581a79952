Imports Xunit
Imports WindowsApplication1

''' <summary>Drives the program's own main window (the default instance) as a user does.</summary>
Public Class DisassemblerTests
    Implements IDisposable

    ''' <summary>
    ''' Main is the program's default Form1 instance as returned by UI.NoProgress. xUnit builds a
    ''' new DisassemblerTests for each test, and Dispose closes every open form. So each test reads
    ''' My.MyProject.Forms.Form1 after the previous window has closed, and
    ''' LetterCaseIsKeptInTheSettings relies on that property returning a fresh window after Close.
    ''' </summary>
    Private ReadOnly Main As Form1 = UI.NoProgress(Global.WindowsApplication1.My.MyProject.Forms.Form1)

    ''' <summary>The code of Images.Code as the listing shows it: bytes, mnemonic, operand, remark.</summary>
    Private Shared ReadOnly Decoded As String() = {
        "78|SEI||", "C2 30|REP|#$30|AXY:16", "A9 34 12|LDA|#$1234|", "A2 00 01|LDX|#$0100|",
        "E2 20|SEP|#$20|A:8", "A9 12|LDA|#$12|", "8D 00 21|STA|$2100|PPU INIDISP", "20 18 80|JSR|$8018|",
        "4C 18 80|JMP|$8018|"}

    ''' <summary>
    ''' The window is shown before any test body runs. The tests click buttons and read list rows on
    ''' Main directly, so they expect a shown window, not one that is only constructed.
    ''' </summary>
    Public Sub New()
        Main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies OpenForms first, because closing a form takes it out of
        ' Application.OpenForms. Enumerating the live collection while closing would change it in
        ' the middle of the loop.
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Close()
        Next
    End Sub

    ''' <summary>Runs act and returns "caption:message" of each message box it opened, answering Yes/OK.</summary>
    Private Shared Function Messages(act As Action) As String()
        ' Each window gets Yes if any of its buttons has text containing "Yes", and OK otherwise.
        ' Only the text before the first "|" of each entry from Modal is kept, which gives the
        ' "caption:message" strings the tests compare.
        Return Modal(act, Sub(f) UI.Answer(f, If(f.Controls.OfType(Of Button).Any(Function(b) b.Text.Contains("Yes")), DialogResult.Yes, DialogResult.OK))) _
            .Select(Function(s) s.Split("|"c)(0)).ToArray()
    End Function

    ''' <summary>UI.WithModal, then every window answered is disposed: the program never disposes
    ''' the dialogs it shows with New, and Mono cannot finalize one once its owner has closed.</summary>
    Private Shared Function Modal(act As Action, answer As Action(Of Form)) As List(Of String)
        ' This is a set, so a window recorded both as f and as Top() is disposed only once. Both
        ' are added because the callback's window and the newest visible modal window are looked
        ' up separately.
        Dim shown As New HashSet(Of Form)
        Dim seen = UI.WithModal(act, Sub(f)
                                         shown.Add(f)
                                         shown.Add(Top())
                                         answer(f)
                                     End Sub)
        ' Disposal runs only after UI.WithModal has returned, so no answered window is disposed
        ' while it is still in use.
        For Each f In shown
            f.Dispose()
        Next
        Return seen
    End Function

    ''' <summary>The newest modal window. A step that opens another modal window runs through
    ''' BeginInvoke and closes its own window itself: the timer of UI.WithModal does not tick inside
    ''' its own tick, nor in a window's loop once a window opened inside it has closed.</summary>
    Private Shared Function Top() As Form
        ' Last with a predicate throws if no form is both modal and visible. Top is only called
        ' inside an answer callback, while a modal window is open.
        Return Application.OpenForms.Cast(Of Form).Last(Function(f) f.Modal AndAlso f.Visible)
    End Function

    Private Sub Open(name As String, image As Byte())
        ' Images.Save returns a path; the same value is passed to UI.ChooseFile elsewhere. That
        ' path and Main go to UI.Drop.
        UI.Drop(Main, Images.Save(name, image))
    End Sub

    ''' <summary>Opens the LoROM image and lists bank 00:8000-FFFF in list 1; returns list 1.</summary>
    Private Function Listed() As ListView
        ' Throughout these tests Images.Image takes the image size, the header offset and the
        ' map-mode byte. The MODE labels bear this out: &H20 gives MODE:20 and &H21 gives MODE:21.
        Open("lorom.sfc", Images.Image(&H40000, &H7FC0, &H20))
        Main.Button_アセンブラ表示_LOROM.PerformClick()
        ' Index 0 of リストビュー is list 1, the tab that the LoROM button fills in
        ' EachDisassembleButtonListsItsFirstBank.
        Return Main.リストビュー(0)
    End Function

    ''' <summary>Selects the row of address in list (as a click does) and returns it.</summary>
    Private Shared Function Pick(list As ListView, address As String) As ListViewItem
        ' FindItemWithText does a prefix search and returns the first match. Every address has the
        ' fixed "BB:AAAA" form, so the full address finds its own row. An address with no row
        ' gives Nothing, and the next line then throws.
        Dim item = list.FindItemWithText(address)
        item.Selected = True
        ' Setting Selected from code does not raise the list's Click event, so it is raised by
        ' hand. The context-menu texts checked in CallerSearchesFindJsrJmpAndBranchSources change
        ' only after this.
        UI.Raise(list, "Click", EventArgs.Empty)
        Return item
    End Function

    Private Function Results() As List(Of String)
        ' Each result row comes back as "address|text", for example "00:800D|$2100".
        Return Rows(Main.ListView_ROMアドレス検索)
    End Function

    ' ---- Opening an image ----

    <Fact>
    Public Sub OpenByMenuOrDropShowsModeSizesAndVectors()
        ' New Byte(511) has 512 elements, because VB gives the upper bound. The file is therefore
        ' &H40200 bytes: a 512-byte zero block ahead of the same LoROM image that Listed opens.
        Dim smc = Images.Save("copier.smc", New Byte(511) {}.Concat(Images.Image(&H40000, &H7FC0, &H20)).ToArray())
        ' The menu item opens a file dialog. UI.ChooseFile answers it with the saved path.
        Modal(Sub() Main.ファイルを開くToolStripMenuItem.PerformClick(), Sub(f) UI.ChooseFile(f, smc))
        ' The 512-byte copier header is dropped, so the header is found at $7FC0.
        Assert.Equal({"copier.smc", "MODE:20[SLOW LoROM]", "ROM:02M SRAM:008KB", "N 00:8010", "R 00:8000", "I 00:8021"},
                     {Main.TxtBox_NESファイル.Text, Main.Lbl_MODE.Text, Main.Lbl_ROM.Text, Main.LinkLabel_NMI_N.Text, Main.LinkLabel_RST_V.Text, Main.LinkLabel_IRQ_V.Text})
        ' Both group boxes are enabled once an image is accepted. OtherFilesAreRefused checks that
        ' they are still disabled after a refusal.
        Assert.True(Main.GroupBox_アセンブラ.Enabled AndAlso Main.GroupBox_ROM検索.Enabled)

        ' A HiROM image keeps its header at $FFC0 and uses mode byte &H21. Loading it replaces the
        ' copier image's name and mode.
        Open("hirom.sfc", Images.Image(&H40000, &HFFC0, &H21))
        Assert.Equal({"hirom.sfc", "MODE:21[SLOW HiROM]"}, {Main.TxtBox_NESファイル.Text, Main.Lbl_MODE.Text})
    End Sub

    <Fact>
    Public Sub OtherFilesAreRefusedAndA40MbitHeaderIsFound()
        ' Refused before any image has filled the bank lists.
        Assert.Equal({"未対応:8000Hで割り切れるファイルサイズでないため対応していません。"}, Messages(Sub() Open("odd.sfc", New Byte(&H8100 - 1) {})))
        ' &H8100 bytes is not a whole multiple of &H8000: 33024 / 32768 is about 1.008. That is
        ' why the first message is shown, and the group box stays disabled because nothing was
        ' loaded.
        Assert.False(Main.GroupBox_アセンブラ.Enabled)
        ' Only .smc and .sfc load; anything else is ignored.
        Open("lorom.bin", Images.Image(&H40000, &H7FC0, &H20))
        ' The .bin file is dropped without any message, so the file name box keeps its startup
        ' text.
        Assert.Equal("", Main.TxtBox_NESファイル.Text)
        ' A 40 Mbit image has its header at $40FFC0.
        Open("exhirom.sfc", Images.Image(&H500000, &H40FFC0, &H35))
        ' &H500000 bytes is 40 Mbit. The header sits at &H40FFC0, and the tabs are relabelled
        ' 40-4F through C0-CF for this mode.
        Assert.Equal({"MODE:35[S/F HiROM]", "R 00:8000", "40-4F", "C0-CF"},
                     {Main.Lbl_MODE.Text, Main.LinkLabel_RST_V.Text, Main.TabPage_リスト1.Text, Main.TabPage_リスト5.Text})
        ' An image with no header is refused after a good one, not mapped in its mode.
        Open("lorom.sfc", Images.Image(&H40000, &H7FC0, &H20))
        ' The blank image has 8 × &H8000 bytes, so it passes the size rule and is refused for
        ' having no header. The second message is shown instead.
        Assert.Equal({"未対応:対応していません。"}, Messages(Sub() Open("blank.sfc", New Byte(&H40000 - 1) {})))
        ' The refusal also disables the group box even though a good image was open just before.
        ' The earlier image is not kept.
        Assert.False(Main.GroupBox_アセンブラ.Enabled)
    End Sub

    ' ---- Map mode and disassembly ----

    <Fact>
    Public Sub MapModeRadiosRebuildBanksAndTabs()
        Dim list = Listed()
        Main.RB_LOROM_FAST.Checked = True
        ' Checking the FAST LoROM radio relabels tab 1 and the first bank entry as 80-8F, and tab
        ' 9 as 00-00.
        Assert.Equal({"80-8F", "00-00", "80-8F"}, {Main.TabPage_リスト1.Text, Main.TabPage_リスト9.Text, CStr(Main.CmbBox_バンク設定_LOROM.Items(0))})
        Assert.True(Main.Button_B00_逆アセ_LOROM.Enabled)
        ' The radio change empties list 1. Rows only come back after the display button is clicked
        ' again, and then they start at bank 80.
        Assert.Empty(list.Items)
        Main.Button_アセンブラ表示_LOROM.PerformClick()
        Assert.Equal("80:8000|78|SEI||", Cells(list.Items(0)))

        Open("sa1.sfc", Images.Image(&H40000, &H7FC0, &H23))
        Main.RB_SA1_FAST.Checked = True
        ' Under SA-1 FAST the tabs start at C0-CF, the label reads LINEAR and the address list
        ' begins at 00:0000.
        Assert.Equal({"C0-CF", "00-00", "LINEAR", "00:0000"},
                     {Main.TabPage_リスト1.Text, Main.TabPage_リスト9.Text, Main.Label_SA1.Text, CStr(Main.CmbBox_アドレス設定_SA1.Items(0))})
    End Sub

    <Fact>
    Public Sub EachDisassembleButtonListsItsFirstBank()
        ' Each tuple holds the header offset, the mode byte, the display button, the list index it
        ' fills and the address of the list's first row.
        Dim cases = {(&H7FC0, &H20, Main.Button_アセンブラ表示_LOROM, 0, "00:8000"),
                     (&HFFC0, &H21, Main.Button_アセンブラ表示_HIROM, 4, "40:0000"),
                     (&H7FC0, &H23, Main.Button_アセンブラ表示_SA1, 0, "00:8000"),
                     (&H7FC0, &H32, Main.Button_アセンブラ表示_SDD1, 0, "C0:0000"),
                     (&HFFC0, &H3A, Main.Button_アセンブラ表示_SPC, 4, "C0:0000"),
                     (&H40FFC0, &H35, Main.Button_アセンブラ表示_特殊, 4, "C0:0000")}
        For Each c In cases
            ' Only the ExHiROM case has a header offset above &HFFFF, so only it gets the 40 Mbit
            ' (&H500000) image. The other cases get &H40000 bytes.
            Open("mode.sfc", Images.Image(If(c.Item1 > &HFFFF, &H500000, &H40000), c.Item1, CByte(c.Item2)))
            c.Item3.PerformClick()
            Dim list = Main.リストビュー(c.Item4)
            ' Each button also switches the tab control to the list it filled: index 0 for the
            ' first bank group and index 4 for the banks starting at 40 or C0.
            Assert.Equal(c.Item4, Main.タブリスト.SelectedIndex)
            Assert.Equal(c.Item5 & "|78|SEI||", Cells(list.Items(0)))
            ' A, X and Y are 16-bit after REP #$30 and A is 8-bit again after SEP #$20.
            Assert.Equal(Decoded, list.Items.Cast(Of ListViewItem).Take(9).Select(Function(i) Cells(i).Substring(8)))
            ' The save menu item is enabled once a listing exists.
            Assert.True(Main.MenuItem_保存.Enabled)
        Next
    End Sub

    <Fact>
    Public Sub Bank00ButtonListsBank00InList9()
        Open("fast.sfc", Images.Image(&H40000, &H7FC0, &H30))
        Main.Button_B00_逆アセ_LOROM.PerformClick()
        ' The bank 00 button always fills list 9, which is tab index 8, and switches to it.
        Assert.Equal(8, Main.タブリスト.SelectedIndex)
        Assert.Equal({"00:8000|78|SEI||", "00:8001|C2 30|REP|#$30|AXY:16"}, Rows(Main.リストビュー(8)).Take(2))
        ' S-DD1 reads bank 00 from offset 0 as well.
        Open("sdd1.sfc", Images.Image(&H40000, &H7FC0, &H32))
        Main.Button_アセンブラ表示_SDD1.PerformClick()
        Main.Button_B00_逆アセ_SDD1.PerformClick()
        ' The S-DD1 bank 00 button also starts at image offset 0, so 00:8000 is SEI.
        Assert.Equal("00:8000|78|SEI||", Cells(Main.リストビュー(8).Items(0)))
    End Sub

    <Fact>
    Public Sub WidthRadiosFixImmediateSizes()
        Dim list = Listed()
        Main.RadioButton_8bit.Checked = True
        Main.Button_アセンブラ表示_LOROM.PerformClick()
        ' With 8 bits forced, A9 34 is a two-byte LDA. The 12 left over is then read as an opcode
        ' and decoded as ORA ($A2).
        Assert.Equal({"00:8003|A9 34|LDA|#$34|", "00:8005|12 A2|ORA|($A2)|"}, Rows(list).Take(4).Skip(2))
        Main.RadioButton_16bit.Checked = True
        Main.Button_アセンブラ表示_LOROM.PerformClick()
        ' With 16 bits forced, the SEP #$20 at 8009 is ignored. A9 12 8D is read as LDA, and the
        ' operand is little-endian, so bytes 12 8D give #$8D12.
        Assert.Equal("00:800B|A9 12 8D|LDA|#$8D12|", Cells(list.Items(5)))
    End Sub

    <Fact>
    Public Sub EachAddressingModeDecodes()
        Dim image = Images.Image(&H40000, &H7FC0, &H20)
        Dim code As Byte() = {&HC2, &H30, &HA9, &H34, &H12, &HE2, &H10, &HA2, &H12, &HA5, &H12, &HB5, &H12, &HA1, &H12, &HB1, &H12,
                              &HA7, &H12, &HB7, &H12, &HA3, &H12, &HB3, &H12, &HAD, &H34, &H12, &HBD, &H34, &H12, &HAF, &H56, &H34, &H12,
                              &HBF, &H56, &H34, &H12, &H6C, &H34, &H12, &H7C, &H34, &H12, &HDC, &H34, &H12, &H54, &H1, &H2, &HA,
                              &H90, &H2, &H82, &HFD, &HFF, &H80, &HF9}
        ' Offset 0 of a LoROM image is 00:8000, so the code replaces the start of the listing.
        code.CopyTo(image, 0)
        ' 22 is JSL, which needs four bytes. Placed at offset &H7FFF's neighbour &H7FFE (00:FFFE),
        ' it would run past 00:FFFF.
        image(&H7FFE) = &H22
        image(&H7FFF) = &H0
        Open("modes.sfc", image)
        Main.Button_アセンブラ表示_LOROM.PerformClick()
        Dim list = Main.リストビュー(0)
        ' After SEP #$10, X and Y are 8-bit (#$10, then LDX #$12) while A stays 16-bit (#$1234).
        ' The three branch operands work as follows. BCC 02 at 8034 goes to 8036+2 = 8038. BRL
        ' FFFD at 8036 goes to 8039-3 = 8036. BRA F9 at 8039 goes to 803B-7 = 8034.
        Assert.Equal({"#$30", "#$1234", "#$10", "#$12", "$12", "$12,X", "($12,X)", "($12),Y", "[$12]", "[$12],Y", "$12,S", "($12,S),Y",
                      "$1234", "$1234,X", "$12:3456", "$12:3456,X", "($1234)", "($1234,X)", "[$1234]", "$01,$02", "A",
                      "$8038", "$8036", "$8034"}, list.Items.Cast(Of ListViewItem).Take(24).Select(Function(i) i.SubItems(3).Text))
        ' An instruction that would run past the range is listed byte by byte as DATA.
        Assert.Equal({"00:FFFE|22|DATA||", "00:FFFF|00|DATA||"}, Rows(list).Skip(list.Items.Count - 2))
    End Sub

    <Fact>
    Public Sub Sa1FastRangeStartsAtTheChosenAddress()
        Open("sa1.sfc", Images.Image(&H40000, &H7FC0, &H23))
        Main.RB_SA1_FAST.Checked = True
        ' Entry 1 of the address list is C1:0000. Under SA-1 FAST this maps to image offset
        ' $10000, where the image holds only 5C bytes, so the first row is a JML built from them.
        Main.CmbBox_アドレス設定_SA1.SelectedIndex = 1
        Main.Button_アセンブラ表示_SA1.PerformClick()
        ' C1:0000 is image offset $10000 (filler), not the code at offset 0.
        Assert.Equal("C1:0000|5C 5C 5C 5C|JML|$5C:5C5C|", Cells(Main.リストビュー(0).Items(0)))
    End Sub

    <Fact>
    Public Sub RamBanksAreNotDisassembled()
        Open("lorom.sfc", Images.Image(&H40000, &H7FC0, &H20))
        Main.CmbBox_バンク設定_LOROM.SelectedIndex = 7
        Main.CmbBox_アドレス設定_LOROM.SelectedIndex = 14
        ' Bank entry 7 together with address entry 14 falls in a RAM range. The button then shows
        ' only this message and leaves list 8 (index 7) empty.
        Assert.Equal({"RAM領域:RAM領域のため逆アセンブルはできません。"}, Messages(Sub() Main.Button_アセンブラ表示_LOROM.PerformClick()))
        Assert.Empty(Main.リストビュー(7).Items)
    End Sub

    ' ---- Saving ----

    <Fact>
    Public Sub SaveWritesOneShiftJisFilePerCheckedList()
        ' The save lets the window repaint after every line, so the listing is cut to 16 rows first.
        Dim list = Listed()
        ' BeginUpdate and EndUpdate hold off repainting while rows are removed. The loop runs from
        ' the end down to index 16, so the 16 rows kept (indexes 0-15) never shift.
        list.BeginUpdate()
        For i = list.Items.Count - 1 To 16 Step -1
            list.Items.RemoveAt(i)
        Next
        list.EndUpdate()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "part002", "save")
        ' The directory is emptied first, so GetFiles below sees only this run's output.
        If IO.Directory.Exists(dir) Then IO.Directory.Delete(dir, True)
        IO.Directory.CreateDirectory(dir)
        ' Two values are captured inside the callback: whether the output button was already
        ' pressed, and the state of CB_LIST2 before output.
        Dim clicked = False, list2Enabled = True
        Modal(Sub() Main.MenuItem_保存.PerformClick(),
              Sub(f)
                  Dim save = TryCast(Top(), 保存)
                  ' When the newest modal window is not 保存, it is the file dialog opened by the
                  ' output button. It is answered with out.txt in the fresh directory.
                  If save Is Nothing Then
                      UI.ChooseFile(Top(), IO.Path.Combine(dir, "out.txt"))
                  ElseIf Not clicked Then
                      clicked = True
                      list2Enabled = save.CB_LIST2.Enabled
                      save.BeginInvoke(Sub()
                                           save.Btn_出力.PerformClick()
                                           save.Close()
                                       End Sub)
                  End If
              End Sub)
        ' The output name gets the list and bank prefix "[L1 00-0F] ". The file is read with code
        ' page 932, Shift-JIS.
        Dim lines = IO.File.ReadAllLines(IO.Path.Combine(dir, "[L1 00-0F] out.txt"), Text.Encoding.GetEncoding(932))
        Assert.Equal({"00:8000  78" & vbTab & vbTab & "SEI" & vbTab & vbTab & vbTab & "; ",
                      "00:8001  C2 30" & vbTab & vbTab & "REP" & vbTab & "#$30" & vbTab & vbTab & "; AXY:16"}, lines.Take(2))
        ' The seventh line is the STA at 00:800D. Its remark keeps the text shown in the listing,
        ' and each column is joined by tabs.
        Assert.Equal("00:800D  8D 00 21" & vbTab & "STA" & vbTab & "$2100" & vbTab & vbTab & "; PPU INIDISP", lines(6))
        ' There are 16 lines, one for each row left in the list.
        Assert.Equal(16, lines.Length)
        ' Only one file is written, and the list 2 check box was disabled.
        Assert.Single(IO.Directory.GetFiles(dir))
        Assert.False(list2Enabled)
    End Sub

    ' ---- Moving about the listing ----

    <Fact>
    Public Sub VectorLinkSelectsItsTarget()
        Dim list = Listed()
        UI.Raise(Main.LinkLabel_NMI_N, "LinkClicked", New LinkLabelLinkClickedEventArgs(Main.LinkLabel_NMI_N.Links(0)))
        ' The NMI link selects 00:8010 in list 1 and the IRQ link selects 00:8021, the vector
        ' addresses shown after loading.
        Assert.Equal("00:8010", list.SelectedItems(0).Text)
        UI.Raise(Main.LinkLabel_IRQ_V, "LinkClicked", New LinkLabelLinkClickedEventArgs(Main.LinkLabel_IRQ_V.Links(0)))
        Assert.Equal("00:8021", list.SelectedItems(0).Text)
        ' From list 2 (banks 10-1F) the target is found in list 1, which is offered and switched to.
        Main.CmbBox_バンク設定_LOROM.SelectedIndex = 1
        ' Bank entry 1 fills list 2 with banks 10-1F, so the RST target 00:8000 is not in that
        ' list.
        Main.Button_アセンブラ表示_LOROM.PerformClick()
        Assert.Equal({"リスト切替:リスト1にジャンプ先の「$00:8000」があります。" & vbCr & "リスト1に切り替えますか？"},
                     Messages(Sub() UI.Raise(Main.LinkLabel_RST_V, "LinkClicked", New LinkLabelLinkClickedEventArgs(Main.LinkLabel_RST_V.Links(0)))))
        ' Answering Yes switches to tab 0 and selects the target there.
        Assert.Equal(0, Main.タブリスト.SelectedIndex)
        Assert.Equal("00:8000", list.SelectedItems(0).Text)
    End Sub

    <Fact>
    Public Sub DoubleClickFollowsTheOperandAndMarkersStepBack()
        Dim list = Listed()
        Pick(list, "00:8010")
        ' Double-clicking the JSR at 8010 jumps to its operand, 8018, and stores the starting row
        ' in the first marking box.
        UI.Raise(list, "DoubleClick", EventArgs.Empty)
        Assert.Equal({"00:8010", "00:8018"}, {Main.TextBox_リスト1_マーキング1.Text, list.SelectedItems(0).Text})
        Pick(list, "00:8013")
        ' A second jump from the JMP at 8013 replaces the marking with 8013.
        UI.Raise(list, "DoubleClick", EventArgs.Empty)
        Assert.Equal("00:8013", Main.TextBox_リスト1_マーキング1.Text)
        ' "<<" goes to the address shown and shows the one before it.
        Main.Button_リスト1_マーキング戻る1.PerformClick()
        Assert.Equal({"00:8010", "00:8013"}, {Main.TextBox_リスト1_マーキング1.Text, list.SelectedItems(0).Text})
        Main.Button_リスト1_マーキング戻る1.PerformClick()
        ' The second "<<" selects 8010 and empties the box, because no earlier address remains.
        Assert.Equal({"", "00:8010"}, {Main.TextBox_リスト1_マーキング1.Text, list.SelectedItems(0).Text})
        ' [M2] from the context menu keeps the row in the second memory; X clears it.
        Pick(list, "00:8022")
        Main.ToolStripMenuItem_M2.PerformClick()
        Assert.True(Main.RadioButton_リスト1_マーキング2.Checked)
        Assert.Equal("00:8022", Main.TextBox_リスト1_マーキング2.Text)
        Main.ToolStripMenuItem_M1M2.PerformClick()
        Assert.True(Main.RadioButton_リスト1_マーキング1.Checked)
        Main.Buttonリスト1_マーキングクリア2.PerformClick()
        Assert.Equal("", Main.TextBox_リスト1_マーキング2.Text)
    End Sub

    <Fact>
    Public Sub AddressBoxScrollsToTheBank()
        Dim list = Listed()
        Main.TextBox_リスト1_アドレスジャンプ.Text = "00"
        ' Typing the two bank digits adds the colon by itself.
        Assert.Equal("00:", Main.TextBox_リスト1_アドレスジャンプ.Text)
        Main.TextBox_リスト1_アドレスジャンプ.Text = "00:FF"
        ' "00:FF" scrolls the list so the top row lies in 00:FF00-00:FFFF.
        Assert.StartsWith("00:FF", list.TopItem.Text)
        Main.Button_リスト1_アドレス消去.PerformClick()
        Assert.Equal("", Main.TextBox_リスト1_アドレスジャンプ.Text)
    End Sub

    <Fact>
    Public Sub BookmarksAreAddedJumpedToAndRemoved()
        Dim list = Listed()
        Main.TextBox_BM1.Text = "9000"
        ' "9000" with no bank is stored under bank 00 as "00:9000".
        Main.Button_BM1.PerformClick()
        Pick(list, "00:8022")
        Main.ToolStripMenuItem_BM.PerformClick()
        Assert.Equal({"00:9000", "00:8022"}, Main.ComboBox_BM1.Items.Cast(Of String))
        Main.ComboBox_BM1.SelectedIndex = 0
        Main.Button_JP_BM1.PerformClick()
        ' Jumping to a bookmark puts its row at the top of the list.
        Assert.Equal("00:9000", list.TopItem.Text)
        Main.Button_CL_BM1.PerformClick()
        Main.Button_TCL_BM1.PerformClick()
        Assert.Equal({"00:8022"}, Main.ComboBox_BM1.Items.Cast(Of String))
        Assert.Equal("", Main.TextBox_BM1.Text)
        ' A short offset typed after the automatic colon keeps its bank.
        Main.TextBox_BM1.Text = "00:90"
        Main.Button_BM1.PerformClick()
        ' The offset after the colon is padded to four digits, so "90" becomes 0090.
        Assert.Equal("00:0090", Main.ComboBox_BM1.SelectedItem)
    End Sub

    ' ---- Searches ----

    <Fact>
    Public Sub RomSearchByIoRegisterFindsEveryAccess()
        Listed()
        ' Entry 3 of the register list is $2100, as the result text shows.
        Main.ComboBox_io.SelectedIndex = 3
        Main.Button_ROM検索.PerformClick()
        ' STA, STY, LDA abs,Y and CMP abs,X of $2100, in each of the 16 mirrors of the 2 Mbit image.
        Assert.Equal({"00:800D|$2100", "00:8018|$2100", "00:801B|$2100", "00:801E|$2100", "08:800D|$2100"}, Results().Take(5))
        ' There are 4 accesses in each copy of the code. The 256 KB image is 8 LoROM banks, so the
        ' copies repeat every 8 banks (00, 08, ...) through 16 mirrors: 4 × 16 = 64.
        Assert.Equal(64, Results().Count)
        Main.ComboBox_io.SelectedIndex = 0
        ' Entry 0 selects no register, and the search stops with this message.
        Assert.Equal({"選択エラー:I/Oレジスタを選択してください。"}, Messages(Sub() Main.Button_ROM検索.PerformClick()))
    End Sub

    <Fact>
    Public Sub RomSearchByOpcodesAtDistances()
        Listed()
        Main.RadioButton_コード3行.Checked = True
        Main.TextBox_コード3行_1行.Text = "A9"
        Main.TextBox_コード3行_2行.Text = "A2"
        Main.NumericUpDown_コード3行_1行.Value = 3
        Main.NumericUpDown_コード3行_2行.Value = 3
        Main.TextBox_コード3行_3行.Text = "E2"
        ' The pattern is A9 at some row, A2 three bytes on, and E2 three more bytes on. That
        ' matches LDA at 8003, LDX at 8006 and SEP at 8009.
        Main.Button_ROM検索.PerformClick()
        Assert.Equal({"00:8003|OPcode3行", "08:8003|OPcode3行"}, Results().Take(2))
        Main.TextBox_コード3行_3行.Text = "E3"
        Main.CheckBox_検索毎にクリア.Checked = True
        Main.Button_ROM検索.PerformClick()
        ' With clear-each-search checked, a search that finds nothing leaves only the single "なし"
        ' row.
        Assert.Equal({"なし|OPcode3行"}, Results())
        ' Non-hex text ends the search with the error, and the button works again.
        Main.TextBox_コード3行_1行.Text = "ZZ"
        Assert.Equal({"エラー:エラーが発生したため現在の作業を中止します。[ERR40]"}, Messages(Sub() Main.Button_ROM検索.PerformClick()))
        ' The button is enabled again after the error message.
        Assert.True(Main.Button_ROM検索.Enabled)
    End Sub

    <Fact>
    Public Sub RomSearchByOpcodesNearTheImageEnd()
        ' STP in the image's last four bytes, SEI four bytes on: at the start of the next mirror,
        ' and past the end of the last one.
        Dim image = Images.Image(&H40000, &H7FC0, &H20)
        ' DB sits at &H3FFFC, and four bytes on is &H40000. There the next mirror starts again
        ' with SEI at offset 0.
        image(&H3FFFC) = &HDB
        Open("end.sfc", image)
        Main.RadioButton_コード3行.Checked = True
        Main.TextBox_コード3行_1行.Text = "DB"
        Main.TextBox_コード3行_2行.Text = "78"
        Main.NumericUpDown_コード3行_1行.Value = 4
        Assert.Empty(Messages(Sub() Main.Button_ROM検索.PerformClick()))
        ' There are 15 hits out of 16 mirrors, because the last mirror's +4 falls past the end.
        ' The search shows no message for it.
        Assert.Equal(15, Results().Count)
    End Sub

    <Fact>
    Public Sub RomSearchByOpcodeWithinABank()
        Listed()
        Main.RadioButton_JSRバンク単位.Checked = True
        ' The index &H8D matches opcode 8D, the STA of the result. Entry 0 of the second list
        ' keeps the search to one bank, so only 00:800D is found.
        Main.ComboBox_JSRバンク単位_4.SelectedIndex = &H8D
        Main.ComboBox_JSRバンク単位_2.SelectedIndex = 0
        Main.Button_ROM検索.PerformClick()
        Assert.Equal({"00:800D|STA 2100"}, Results())
    End Sub

    <Fact>
    Public Sub RomSearchByOpcodeAndOperand()
        Listed()
        Main.RadioButton_コードランド.Checked = True
        ' &H21 selects the JSR opcode 20, one past its value. Its operand 8018 matches the JSR at
        ' 8010 once in each of the 16 mirrors.
        Main.ComboBox_OPOR_ROM検索.SelectedIndex = &H20 + 1
        Main.TextBox_RAND_OPCR_9.Text = "8018"
        Main.Button_ROM検索.PerformClick()
        Assert.Equal({"00:8010|8018", "08:8010|8018"}, Results().Take(2))
        Assert.Equal(16, Results().Count)
    End Sub

    <Fact>
    Public Sub ResultDoubleClickJumpsClearEmptiesAndButtonTogglesThePanel()
        Dim list = Listed()
        Main.ComboBox_io.SelectedIndex = 3
        Main.Button_ROM検索.PerformClick()
        Main.ListView_ROMアドレス検索.Items(1).Selected = True
        ' Double-clicking result 1 (00:8018) selects that row in list 1.
        UI.Raise(Main.ListView_ROMアドレス検索, "DoubleClick", EventArgs.Empty)
        Assert.Equal("00:8018", list.SelectedItems(0).Text)
        Main.Button_ROM検索_クリア.PerformClick()
        Assert.Empty(Results())
        Main.Button_検索表示非表示.PerformClick()
        ' The panel button widens the window by 180 pixels, from 473 to 653, and narrowing it
        ' restores 473.
        Assert.Equal({"<< 検索", "653"}, {Main.Button_検索表示非表示.Text, CStr(Main.Width)})
        Main.Button_検索表示非表示.PerformClick()
        Assert.Equal({"検索 >>", "473"}, {Main.Button_検索表示非表示.Text, CStr(Main.Width)})
    End Sub

    <Fact>
    Public Sub CallerSearchesFindJsrJmpAndBranchSources()
        Dim list = Listed()
        Pick(list, "00:8018")
        ' Picking a row labels the four caller entries for offsets 0 to +3. The +3 entry has no
        ' address, because 00:801B is not a row start.
        Assert.Equal({"±0 [00:8018]", "＋1 [00:8019]", "＋2 [00:801A]", "＋3"},
                     {Main.ToolStripMenuItem_JSR_1.Text, Main.ToolStripMenuItem_JSR_2.Text, Main.ToolStripMenuItem_JSR_3.Text, Main.ToolStripMenuItem_JSR_4.Text})
        Main.ToolStripMenuItem_JSR_1.PerformClick()
        Assert.Equal({"00:8010|JSR 8018", "08:8010|JSR 8018"}, Results().Take(2))
        Main.Button_ROM検索_クリア.PerformClick()
        Main.ToolStripMenuItem_JMP_1.PerformClick()
        Assert.Equal("00:8013|JMP 8018", Results()(0))
        Main.Button_ROM検索_クリア.PerformClick()
        Main.ToolStripMenuItem_分岐_1.PerformClick()
        Assert.Equal({"00:8022|BRA 0:8018"}, Results())
        ' No JSR/JSL targets 8019, so only the message opens.
        Assert.Equal({"JSR/JSL元検索:「$00:8019」のJSR/JSL元はありません。"}, Messages(Sub() Main.ToolStripMenuItem_JSR_2.PerformClick()))

        ' BRL holds a displacement from its next line: 82 15 FF at 00:8100 goes to 8018, and
        ' 82 18 80 at 00:8200 goes to 021B.
        Dim image = Images.Image(&H40000, &H7FC0, &H20)
        ' Offset &H100 is 00:8100. Its BRL, 82 15 FF, goes to 8103 + FF15 = 8018, because FF15 is
        ' -235.
        Array.Copy(New Byte() {&H82, &H15, &HFF}, 0, image, &H100, 3)
        ' At 00:8200, 82 18 80 goes to 8203 + 8018 = 1021B, kept within the bank as 021B, so it is
        ' not a caller of 8018.
        Array.Copy(New Byte() {&H82, &H18, &H80}, 0, image, &H200, 3)
        Open("brl.sfc", image)
        Main.Button_アセンブラ表示_LOROM.PerformClick()
        Pick(Main.リストビュー(0), "00:8018")
        Main.Button_ROM検索_クリア.PerformClick()
        Main.ToolStripMenuItem_JMP_1.PerformClick()
        Assert.Equal({"00:8013|JMP 8018", "00:8100|BRL 8018", "08:8013|JMP 8018"}, Results().Take(3))
    End Sub

    <Fact>
    Public Sub SearchInListFindsRowsByColumnText()
        Dim list = Listed()
        ' With no row selected the window opens with empty boxes.
        Main.TSMenuItem_リスト内検索.PerformClick()
        ' The search window is the program's default instance, so this reads the same window the
        ' menu item opened.
        Dim search = Global.WindowsApplication1.My.MyProject.Forms.リスト内検索
        Assert.Equal("", search.TextBox_OPOR.Text)
        search.Close()
        Pick(list, "00:8018")
        Main.TSMenuItem_リスト内検索.PerformClick()
        search = Global.WindowsApplication1.My.MyProject.Forms.リスト内検索
        ' The boxes are filled from the selected row: STY $2100.
        Assert.Equal({"8C 00 21", "STY", "$2100"}, {search.TextBox_OPOR.Text, search.TextBox_MNEM1.Text, search.TextBox_MNEM2.Text})
        search.RB_MNEM2.Checked = True
        search.Button_検索.PerformClick()
        ' The operand is compared as whole column text. $2100,Y at 801B and $2100,X at 801E are
        ' not found.
        Assert.Equal({"00:800D|$2100", "00:8018|$2100"}, Results())
        search.TextBox_MNEM1.Text = "stp"
        ' The search text is shown in capitals in the message, though "stp" was typed.
        Assert.Equal({"リスト内検索:リスト内 [Mne1] に [STP] はありません。"}, Messages(Sub() search.Button_検索.PerformClick()))
    End Sub

    ' ---- Editing the listing ----

    <Fact>
    Public Sub PartialRedisassemblyRedecodesRowsWithChosenWidths()
        Dim list = Listed()
        Pick(list, "00:8003")
        Modal(Sub() Main.TSMenu_部分_0.PerformClick(),
              Sub(f)
                  Dim dialog = DirectCast(f, 部分再逆アセ)
                  dialog.NUD_行数.Value = 2
                  dialog.RB_AXY_8.Checked = True
                  dialog.Button1.PerformClick()
              End Sub)
        ' The two rows at 8003 and 8006 cover six bytes. Re-decoded at 8 bits they become three
        ' rows, and row 8009 is kept.
        Assert.Equal({"00:8001|C2 30|REP|#$30|AXY:16", "00:8003|A9 34|LDA|#$34|", "00:8005|12 A2|ORA|($A2)|",
                      "00:8007|00 01|BRK|#$01|", "00:8009|E2 20|SEP|#$20|A:8"}, Rows(list).Take(6).Skip(1))
        ' Skipping a byte (+1) lists it as DATA first.
        Pick(list, "00:8009")
        ' Entry +1 lists E2 at 8009 as DATA, then decodes from 800A. The STA at 800D lines up
        ' again.
        Modal(Sub() Main.TSMenu_部分_1.PerformClick(), Sub(f) DirectCast(f, 部分再逆アセ).Button1.PerformClick())
        Assert.Equal({"00:8009|E2|DATA||", "00:800A|20 A9 12|JSR|$12A9|", "00:800D|8D 00 21|STA|$2100|PPU INIDISP"}, Rows(list).Take(8).Skip(5))
    End Sub

    <Fact>
    Public Sub LineEditorInsertsEditsMovesAndDeletesRows()
        Dim list = Listed()
        Pick(list, "00:8000")
        Dim seen As New List(Of String)
        Modal(Sub() Main.ToolStripMenuItem_行挿入.PerformClick(),
              Sub(f)
                  ' A window other than 行編集 is a confirmation, and it is answered Yes.
                  Dim edit = TryCast(Top(), 行編集)
                  If edit Is Nothing Then
                      UI.Answer(Top(), DialogResult.Yes)
                      Return
                  ElseIf seen.Count > 0 Then
                      Return
                  End If
                  seen.Add(edit.TxtBox_add.Text & "|" & edit.TxtBox_OPC.Text & "|" & edit.TxtBox_mne1.Text)
                  edit.TxtBox_OPC.Text = "A9"
                  edit.RadioButton_8bit.Checked = True
                  edit.TxtBox_OPR1.Text = "7"
                  edit.TxtBox_other.Text = "メモ"
                  edit.Btn_OK.PerformClick()
                  edit.TxtBox_OPC.Text = "EA"
                  edit.Btn_編集.PerformClick()
                  edit.Btn_down.PerformClick()
                  seen.Add(edit.TxtBox_add.Text)
                  edit.Btn_UP.PerformClick()
                  seen.Add(edit.TxtBox_add.Text)
                  ' Delete and close are queued through BeginInvoke, because they close the editor
                  ' from inside the callback.
                  edit.BeginInvoke(Sub()
                                       edit.Btn_行削除.PerformClick()
                                       edit.Close()
                                   End Sub)
              End Sub)
        ' The row is read into the boxes; moving down and up reads the next and the previous row.
        Assert.Equal({"00:8000|78|SEI", "00:8001", "00:8000"}, seen)
        ' The row left at 00:8000 is the LDA #$07 built from A9, 8 bits and 7, with its remark.
        ' REP at 8001 follows.
        Assert.Equal({"00:8000|A9 07|LDA|#$07|メモ", "00:8001|C2 30|REP|#$30|AXY:16"}, Rows(list).Take(2))
        Pick(list, "00:8000")
        Modal(Sub() Main.行削除ToolStripMenuItem.PerformClick(), Sub(m) UI.Answer(m, DialogResult.Yes))
        Assert.Equal("00:8001", list.Items(0).Text)
        ' Deleting the first of the last two rows selects the one left.
        list.BeginUpdate()
        ' Only the rows at 8001 and 8003 are kept, at indexes 0 and 1.
        For i = list.Items.Count - 1 To 2 Step -1
            list.Items.RemoveAt(i)
        Next
        list.EndUpdate()
        Pick(list, "00:8001")
        Modal(Sub() Main.行削除ToolStripMenuItem.PerformClick(), Sub(m) UI.Answer(m, DialogResult.Yes))
        Assert.Equal("00:8003", Selected(list))
    End Sub

    <Fact>
    Public Sub LineEditorKeepsTheThirdOperandByte()
        Dim list = Listed()
        Pick(list, "00:8024")
        Modal(Sub() Main.ToolStripMenuItem_行挿入.PerformClick(),
              Sub(f)
                  Dim edit = DirectCast(f, 行編集)
                  edit.TxtBox_other.Text = "メモ"
                  edit.Btn_編集.PerformClick()
                  edit.Close()
              End Sub)
        ' Editing only the remark keeps all four bytes of the JML, including the third operand
        ' byte.
        Assert.Equal("00:8024|5C 5C 5C 5C|JML|$5C:5C5C|メモ", Row(list, "00:8024"))
    End Sub

    <Fact>
    Public Sub CopyPutsOneNOrAllLinesOnTheClipboard()
        Dim list = Listed()
        Pick(list, "00:8009")
        Main.行ToolStripMenuItem.PerformClick()
        ' One line is copied in the saved-file format, ending with CRLF.
        Assert.Equal("00:8009  E2 20" & vbTab & vbTab & "SEP" & vbTab & "#$20" & vbTab & vbTab & "; A:8" & vbCrLf, Clipboard.GetText())
        Dim labels = ""
        Modal(Sub() Main.行数指定ToolStripMenuItem.PerformClick(),
              Sub(f)
                  Dim copy = DirectCast(f, コピー行数指定)
                  copy.NumericUpDown_コピー行数.Value = 3
                  labels = copy.Label_開始アドレス.Text & copy.Label_終了アドレス.Text
                  copy.Button1.PerformClick()
              End Sub)
        ' The copy window shows the range of 3 rows from 8009, and the range ends at 800D.
        Assert.Equal("$00:8009 -$00:800D", labels)
        ' The trailing CRLF leaves an empty last part after Split.
        Assert.Equal({"00:8009  E2 20", "00:800B  A9 12", "00:800D  8D 00 21", ""},
                     Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) l.Split(vbTab(0))(0)))
        Assert.Equal("00:8009", list.SelectedItems(0).Text)
        Main.選択リストコピーToolStripMenuItem.PerformClick()
        ' The whole list gives one part per row, plus the empty part after the final CRLF.
        Assert.Equal(list.Items.Count + 1, Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None).Length)
    End Sub

    <Fact>
    Public Sub InstructionDetailsShowTheOpcodeTableRow()
        Dim list = Listed()
        Pick(list, "00:801B")
        Main.ニーモニック詳細ToolStripMenuItem.PerformClick()
        Dim details = Global.WindowsApplication1.My.MyProject.Forms.ニーモニック詳細
        Assert.True(details.Visible)
        ' The title holds the row's bytes. 801B is B9 00 21, which is LDA $2100,Y.
        Assert.Equal("ニーモニック詳細 (CODE/RAND：B9 00 21)", details.Text)
        Assert.Equal({"■LDA $2100,Y", "", "オペコード：B9", "ニーモニック：LDA", "オペランド前：$", "オペランド後：,Y", "バイト数：3", "フラグ：IO", ""},
                     details.Txt_ニーモニック詳細.Text.Split({vbCrLf}, StringSplitOptions.None))
        ' ↓ moves to the next row and shows it.
        details.Button3.PerformClick()
        ' Button3 moves to the next row: the CMP at 801E.
        Assert.Equal("ニーモニック詳細 (CODE/RAND：DD 00 21)", details.Text)
    End Sub

    <Fact>
    Public Sub ColourMarksPaintTheRow()
        Dim list = Listed()
        Dim item = Pick(list, "00:8003")
        Main.ToolStripMenuItem_チェック青.PerformClick()
        Assert.Equal(Color.SkyBlue, item.BackColor)
        Main.ToolStripMenuItem_チェック赤.PerformClick()
        Assert.Equal(Color.Pink, item.BackColor)
        Main.ToolStripMenuItem1_チェック黄.PerformClick()
        Assert.Equal(Color.Yellow, item.BackColor)
        Main.ToolStripMenuItem_チェック外す.PerformClick()
        ' Removing the mark restores SystemColors.Window.
        Assert.Equal(SystemColors.Window, item.BackColor)
        ' With no row selected, a click and the entries change nothing.
        list.SelectedIndices.Clear()
        UI.Raise(list, "Click", EventArgs.Empty)
        Main.ToolStripMenuItem_チェック青.PerformClick()
        ' With nothing selected, the colour entries change nothing.
        Assert.Equal(SystemColors.Window, item.BackColor)
    End Sub

    ' ---- Options ----

    <Fact>
    Public Sub ReferenceWindowListsOpcodesAndPorts()
        Main.MenuItem_オペコード表.PerformClick()
        Dim reference = Global.WindowsApplication1.My.MyProject.Forms.参考資料
        Assert.True(reference.Visible)
        ' There is one row for each of the 256 opcodes.
        Assert.Equal(256, reference.ListView_コード表.Items.Count)
        Assert.Equal("00|||NOP||何もしない", String.Join("|", reference.ListView_コード表.Items(0).SubItems.Cast(Of ListViewItem.ListViewSubItem).Take(6).Select(Function(s) s.Text)))
        Assert.NotEmpty(reference.ListView_nes_io.Items)
    End Sub

    <Fact>
    Public Sub LogicCalculatorComputesWithFlags()
        Main.MenuItem_論理演算計算.PerformClick()
        Dim calc = Global.WindowsApplication1.My.MyProject.Forms.論理演算
        calc.RB_AND.Checked = True
        calc.RB_8bit.Checked = True
        calc.Txt_入力1.Text = "F0"
        calc.Txt_入力2.Text = "3C"
        calc.Btn_計算.PerformClick()
        ' F0 AND 3C is 30 (00110000), which is neither negative nor zero.
        Assert.Equal({"30", "00110000", "0", "0"}, {calc.Txt_結果.Text, calc.Txt_表示3_2進.Text, calc.Txt_N.Text, calc.Txt_Z.Text})
        calc.RB_ADC.Checked = True
        calc.Txt_入力1.Text = "7F"
        calc.Txt_入力2.Text = "01"
        calc.Btn_計算.PerformClick()
        ' 7F + 01 = 80. Two positives give a negative, so N and V are set, and there is no carry
        ' out.
        Assert.Equal({"80", "1", "1", "0", "0"}, {calc.Txt_結果.Text, calc.Txt_N.Text, calc.Txt_V.Text, calc.Txt_Z.Text, calc.Txt_C.Text})
        ' Two negatives that wrap to 00 overflow too.
        calc.Txt_入力1.Text = "80"
        calc.Txt_入力2.Text = "80"
        calc.Btn_計算.PerformClick()
        ' 80 + 80 = 100. The carry sets C and the byte 00 remains, with V set.
        Assert.Equal({"00", "1", "1"}, {calc.Txt_結果.Text, calc.Txt_V.Text, calc.Txt_C.Text})
        ' SBC: a positive minus a negative that gives a negative overflows (7F - FE - 1 = 80).
        calc.RB_SBC.Checked = True
        calc.Txt_入力1.Text = "7F"
        calc.Txt_入力2.Text = "FE"
        calc.Btn_計算.PerformClick()
        Assert.Equal({"80", "1"}, {calc.Txt_結果.Text, calc.Txt_V.Text})
    End Sub

    <Fact>
    Public Sub LetterCaseIsKeptInTheSettings()
        Try
            Dim list = Listed()
            Main.ToolStripMenuItem_小文字.PerformClick()
            ' The menu item writes the setting at once.
            Assert.False(Global.WindowsApplication1.My.MySettings.Default.文字_大小)
            Main.Button_アセンブラ表示_LOROM.PerformClick()
            Assert.Equal("00:8000|78|sei||", Cells(list.Items(0)))
            ' Closing and reading Form1 again gives a new window, which reads the saved setting.
            Main.Close()
            Dim again = Global.WindowsApplication1.My.MyProject.Forms.Form1
            again.Show()
            Assert.True(again.ToolStripMenuItem_小文字.Checked AndAlso Not again.ToolStripMenuItem_大文字.Checked)
            again.ToolStripMenuItem_大文字.PerformClick()
            Assert.True(Global.WindowsApplication1.My.MySettings.Default.文字_大小)
        Finally
            ' The setting is restored to capitals even if an assertion fails. The other tests
            ' expect mnemonics such as "SEI" in capitals.
            Global.WindowsApplication1.My.MySettings.Default.文字_大小 = True
        End Try
    End Sub

    ''' <summary>終了 ends the whole process, so a second runner process takes the click.</summary>
    <Fact>
    Public Sub ExitEndsTheProgram()
        ' Inside the child run the click is made and the test ends there.
        If UI.InChild Then
            Main.MenuItem_終了.PerformClick()
            Return
        End If
        ' The parent test passes only if UI.EndsInChild returns True for this method.
        Assert.True(UI.EndsInChild(GetType(DisassemblerTests), NameOf(ExitEndsTheProgram)))
    End Sub

End Class
