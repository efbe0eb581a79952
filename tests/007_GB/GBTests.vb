Imports Xunit
Imports GB逆アセンブラ

''' <summary>
''' Drives the Game Boy disassembler through its default forms using ROM images built in memory. It
''' covers listing bank 0 and a chosen bank, opcode lengths and CB decoding, header parsing, the
''' mnemonic help window, reference tables, the flag calculator, saving as text, binary and GBS,
''' memory map analysis, row copying and exit. Rom makes a zero-filled image of whole 16K banks with
''' the cartridge type and RAM code at 147h and 149h, and Poke patches bytes into it. SampleRom
''' places one instruction per operand form so the listing and help tests can address rows by index.
''' Listed and MemoryMap show Form1, drop a file written by TempFile and press the buttons each test
''' needs.
''' </summary>
Public Class GBTests

    ''' <summary>
    ''' Shorthand for the project's My.Forms default instances, so windows opened by menus and
    ''' buttons are the objects the asserts read.
    ''' </summary>
    Private Shared ReadOnly Forms As Global.GB逆アセンブラ.My.MyProject.MyForms = Global.GB逆アセンブラ.My.MyProject.Forms

    Private Shared Function TempFile(name As String, data As Byte()) As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "part007")
        IO.Directory.CreateDirectory(dir)
        Dim path = IO.Path.Combine(dir, name)
        IO.File.WriteAllBytes(path, data)
        Return path
    End Function

    ''' <summary>A ROM of the given number of 16K banks, cartridge type and RAM size code.</summary>
    Private Shared Function Rom(banks As Integer, type As Byte, ram As Byte) As Byte()
        ' The bound banks × 4000h − 1 gives exactly banks × 16K bytes; e.g. Rom(4, ...) is 65536
        ' bytes, all zero except the two header bytes.
        Dim data(banks * &H4000 - 1) As Byte
        data(&H147) = type
        data(&H149) = ram
        Return data
    End Function

    Private Shared Sub Poke(data As Byte(), address As Integer, ParamArray bytes As Integer())
        For i = 0 To bytes.Length - 1
            ' CByte throws OverflowException outside 0–255, so every poked value must fit in a
            ' byte.
            data(address + i) = CByte(bytes(i))
        Next
    End Sub

    ''' <summary>Bank 0 holds one instruction of each operand form; bank 2 CB codes and a JR back.</summary>
    Private Shared Function SampleRom() As Byte()
        Dim data = Rom(4, &H1, &H2)
        ' The listing assertions below address this run by row index, 27 rows from 0000 to 0032.
        Poke(data, 0, &H0, &H1, &H34, &H12, &H6, &H7F, &H8, &H0, &HC0, &H18, &HFE, &H20, &H2, &H22, &H41, &H70,
             &H10, &H0, &HC6, &H12, &HC2, &H0, &H40, &HCD, &H50, &H1, &HE0, &H44, &HF0, &H0, &HE2, &HE8, &HF8,
             &HF8, &H2, &HEA, &H0, &H20, &HFA, &HFF, &HFF, &HE9, &HFF, &HCB, &H37, &HCB, &H7E, &HD3, &HE0, &H90)
        ' C3 at 3FFE needs three bytes, but only two remain in bank 0.
        Poke(data, &H3FFE, &HC3)
        ' Bank 2 starts at file offset 8000 and is listed at 4000.
        Poke(data, &H8000, &HCB, &H30, &HCB, &HC6, &H38, &HFA)
        ' A lone CB at BFFF, the last byte of bank 2, is cut off by the bank's end in the same
        ' way.
        Poke(data, &HBFFF, &HCB)
        Return data
    End Function

    ''' <summary>Shows the main window with the ROM dropped on it and both lists made (list 2 from bank).</summary>
    Private Shared Function Listed(data As Byte(), Optional bank As Integer = 2) As Form1
        Dim main = Forms.Form1
        main.Show()
        UI.Drop(main, TempFile("sample.gb", data))
        ' The combo lists banks 1 to 3 from index 0, so bank 2 is index 1.
        main.CmbBox_リスト2_ROM.SelectedIndex = bank - 1
        main.Button_アセンブラ表示.PerformClick()
        Return main
    End Function

    <Fact>
    Public Sub OpenedRomListsBank0AndTheChosenBank()
        Dim main = Forms.Form1
        main.Show()
        Dim path = TempFile("open.gb", SampleRom())
        ' The open dialog is answered with the full path; the name box then shows only the file
        ' name.
        UI.WithModal(Sub() main.MenuItem_ファイルを開く.PerformClick(), Sub(f) UI.ChooseFile(f, path))
        Assert.Equal("open.gb", main.TextBox_ファイル名.Text)
        ' Four banks give three switchable entries, each with its file offset.
        Assert.Equal({"01:04000-", "02:08000-", "03:0C000-"}, main.CmbBox_リスト2_ROM.Items.Cast(Of String))
        main.CmbBox_リスト2_ROM.SelectedIndex = 1
        main.Button_アセンブラ表示.PerformClick()

        ' Relative jumps add the signed offset to the next address: 18 FE at 0009 gives 000B − 2 =
        ' 0009, and 20 02 at 000B gives 000D + 2 = 000F. The last column names known I/O
        ' addresses, such as LY for FF44.
        Assert.Equal({"0000|00|NOP||", "0001|01 34 12|LD|BC,#$1234|", "0004|06 7F|LD|B,#$7F|",
                      "0006|08 00 C0|LD|($C000),SP|", "0009|18 FE|JR|$0009|", "000B|20 02|JR|NZ,$000F|",
                      "000D|22|LDI|(HL),A|", "000E|41|LD|B,C|", "000F|70|LD|(HL),B|", "0010|10 00|STOP||",
                      "0012|C6 12|ADD|#$12|", "0014|C2 00 40|JP|NZ,$4000|", "0017|CD 50 01|CALL|$0150|",
                      "001A|E0 44|LDH|($FF44),A|LY", "001C|F0 00|LDH|A,($FF00)|P1", "001E|E2|LDH|($FF00+C),A|",
                      "001F|E8 F8|ADD|SP,#$F8|", "0021|F8 02|LDHL|SP,#$02|", "0023|EA 00 20|LD|($2000),A|",
                      "0026|FA FF FF|LD|A,($FFFF)|IE", "0029|E9|JP|(HL)|", "002A|FF|RST|$0038|",
                      "002B|CB 37|SWAP|A|", "002D|CB 7E|BIT|7,(HL)|", "002F|D3|DB||", "0030|E0 90|LDH|($FF90),A|HRAM",
                      "0032|00|NOP||"}, Rows(main.ListView_リスト1_アセンブラ表示).Take(27))
        ' An instruction that would run past the bank's end is listed as one DB byte.
        Assert.Equal({"3FFE|C3|DB||", "3FFF|00|NOP||"}, Rows(main.ListView_リスト1_アセンブラ表示).Skip(main.ListView_リスト1_アセンブラ表示.Items.Count - 2))
        Dim list2 = Rows(main.ListView_リスト2_アセンブラ表示)
        Assert.Equal({"4000|CB 30|SWAP|B|", "4002|CB C6|SET|0,(HL)|", "4004|38 FA|JR|C,$4000|", "4006|00|NOP||"}, list2.Take(4))
        Assert.Equal("7FFF|CB|DB||", list2.Last())
        ' List 1 starts at file offset 0 and list 2 at 8000, each 4000h bytes long.
        Assert.Equal({0, &H8000}, main.ROMアドレス_リスト別)
        Assert.Equal({&H4000, &H4000}, main.レングス_リスト別)
        Assert.Equal("MAP : 4000 - 7FFF [02]", main.TabPage_リスト2.Text)
        ' Once a listing exists, saving is enabled.
        Assert.True(main.MenuItem_保存.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub EveryOpcodeTakesItsGbLength()
        ' Lengths of 00-FF on the GB CPU; CB codes all take 2 bytes.
        Const lengths = "1311112131111121" & "2311112121111121" & "2311112121111121" & "2311112121111121" &
                        "1111111111111111111111111111111111111111111111111111111111111111" &
                        "1111111111111111111111111111111111111111111111111111111111111111" &
                        "1133312111323321" & "1131312111313121" & "2111112121311121" & "2111112121311121"
        ' Digit op of lengths is the byte count of opcode op, 16 digits per row of the opcode
        ' table.
        Dim data = Rom(4, 0, 0)
        For op = 0 To 255
            ' Opcodes sit 4 bytes apart, more than the longest 3-byte form. The zeros behind each
            ' one fill its operands and decode as NOP, so every opcode starts its own row at 4000
            ' + op × 4.
            data(&H8000 + op * 4) = CByte(op)
            ' CB pairs start at 8400, past the last plain slot at 83FC, and are two bytes apart.
            Poke(data, &H8400 + op * 2, &HCB, op)
        Next
        Dim list = Listed(data).ListView_リスト2_アセンブラ表示
        ' Rows are keyed by address text. Hex gives four uppercase digits here because every
        ' address is at least 4000.
        Dim byAddress = list.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text)
        For op = 0 To 255
            Dim bytes = byAddress(Hex(&H4000 + op * 4)).SubItems(1).Text
            ' The byte column holds one hex pair per byte, so its split count is the instruction
            ' length.
            Assert.True(bytes.Split(" "c).Length = Val(lengths(op)), Hex(op) & ": " & bytes)
        Next
        Dim shifts = {"RLC", "RRC", "RL", "RR", "SLA", "SRA", "SWAP", "SRL"}
        Dim regs = {"B", "C", "D", "E", "H", "L", "(HL)", "A"}
        Dim groups = {"", "BIT", "RES", "SET"}
        For op = 0 To 255
            Dim item = byAddress(Hex(&H4400 + op * 2))
            ' Below 40h, bits 5–3 pick the shift. Above it, bits 7–6 pick BIT, RES or SET. E.g.
            ' 7E: 7E >> 6 = 1 gives BIT, (7E >> 3) And 7 = 7 the bit, and 7E And 7 = 6 the
            ' register (HL), so BIT 7,(HL).
            Dim name = If(op < &H40, shifts(op >> 3), groups(op >> 6))
            Dim operand = If(op < &H40, "", ((op >> 3) And 7) & ",") & regs(op And 7)
            ' Substring drops the address with its separator, 5 characters, and the final
            ' character, leaving bytes, mnemonic and operand.
            Assert.Equal("CB " & Hex(op).PadLeft(2, "0"c) & "|" & name & "|" & operand, Cells(item).Substring(5, Cells(item).Length - 6))
        Next
        Forms.Form1.Close()
    End Sub

    <Fact>
    Public Sub HeaderGivesMapperAndSramSizeAndBadFilesAreRefused()
        Dim main = Forms.Form1
        main.Show()
        ' Each case is the type and RAM code written to the header, followed by the expected
        ' mapper name and SRAM size in KB. Type 00 is shown as TYPE $00 with 0 KB.
        For Each c In {({&H3, &H3}, "MBC1", 32), ({&H1B, &H4}, "MBC5", 128), ({&H13, &H5}, "MBC3", 64),
                       ({&H6, &H1}, "MBC2", 2), ({&H0, &H0}, "TYPE $00", 0)}
            Dim header = CType(c.Item1, Integer())
            UI.Drop(main, TempFile("h.gbc", Rom(2, CByte(header(0)), CByte(header(1)))))
            Assert.Equal({CStr(c.Item2), CStr(c.Item3)}, {main.MAP_chip, CStr(main.SRAM_size)})
            Assert.Equal("MAP:" & c.Item2 & "  SRAM:" & c.Item3 & "KB", main.Label_MAP.Text)
        Next
        ' The last valid drop in the loop has enabled disassembly.
        Assert.True(main.Button_アセンブラ表示.Enabled)
        ' Another extension is ignored; a size that is no whole number of 16K banks, or one bank, is refused.
        UI.Drop(main, TempFile("h.bin", Rom(4, 1, 0)))
        Assert.Equal("h.gbc", main.TextBox_ファイル名.Text)
        ' 8001h is two banks plus one byte, and 4000h is a single bank.
        For Each size In {&H8001, &H4000}
            Dim seen = UI.WithModal(Sub() UI.Drop(main, TempFile("bad.gb", New Byte(size - 1) {})), Sub(f) UI.Answer(f, DialogResult.OK))
            Assert.Equal({"未対応:このファイルサイズは対応していません。"}, seen.Select(Function(s) s.Split("|"c)(0)))
            Assert.Equal("", main.TextBox_ファイル名.Text)
            ' A refused file also disables disassembly and memory map estimation.
            Assert.False(main.Button_アセンブラ表示.Enabled OrElse main.MenuItem_メモリパップ推測.Enabled)
        Next
        main.Close()
    End Sub

    <Fact>
    Public Sub MnemonicDetailStepsThroughTheListAndOpensItsTools()
        Dim main = Listed(SampleRom())
        Dim list = main.ListView_リスト1_アセンブラ表示
        list.Items(1).Selected = True
        main.ニーモニック詳細ToolStripMenuItem.PerformClick()
        Dim detail = Forms.ニーモニック詳細
        Assert.True(detail.Visible)
        ' The detail title carries the selected row's bytes.
        Assert.Equal("ニーモニック詳細 (CODE/RAND：01 34 12)", detail.Text)
        Assert.StartsWith("■LD BC,#$1234" & vbCrLf & "「BCレジスタ」に「即値1234」を転送します。", detail.Txt_ニーモニック詳細.Text)
        ' Button3 steps to the next row and Button4 to the previous one, selecting it in the list
        ' and refreshing the text. From row 2, two steps back reach row 0.
        detail.Button3.PerformClick()
        Assert.Equal(2, list.SelectedItems(0).Index)
        Assert.StartsWith("■LD B,#$7F", detail.Txt_ニーモニック詳細.Text)
        detail.Button4.PerformClick()
        detail.Button4.PerformClick()
        Assert.Equal(0, list.SelectedItems(0).Index)
        Assert.StartsWith("■NOP", detail.Txt_ニーモニック詳細.Text)
        ' 表示 refreshes from a selection made in the list.
        list.Items(4).Selected = True
        ' Button5 rereads the current selection, here row 4, JR $0009.
        detail.Button5.PerformClick()
        Assert.StartsWith("■JR $0009" & vbCrLf & "「$0009」にジャンプします。", detail.Txt_ニーモニック詳細.Text)
        ' With no line selected, ↓ ↑ and 表示 leave the text as it is.
        list.SelectedItems.Clear()
        For Each b In {detail.Button3, detail.Button4, detail.Button5}
            b.PerformClick()
        Next
        Assert.StartsWith("■JR $0009", detail.Txt_ニーモニック詳細.Text)
        ' Button1 and Button2 open the calculator and the reference windows.
        detail.Button1.PerformClick()
        detail.Button2.PerformClick()
        Assert.True(Forms.論理演算.Visible AndAlso Forms.参考資料.Visible)
        For Each f In {CType(Forms.論理演算, Form), Forms.参考資料, detail, main}
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub MnemonicDetailReadsEachOperandFormTheListingWrites()
        Dim main = Listed(SampleRom())
        Dim list = main.ListView_リスト1_アセンブラ表示
        ' Selects a row and reopens the help. Indices follow SampleRom's listing; e.g. 5 is JR
        ' NZ,$000F and 22 is SWAP A.
        Dim help = Function(index As Integer) As String
                       list.Items(index).Selected = True
                       main.ニーモニック詳細ToolStripMenuItem.PerformClick()
                       Return Forms.ニーモニック詳細.Txt_ニーモニック詳細.Text
                   End Function
        Assert.Contains("「$000F」にジャンプします。", help(5))
        Assert.Contains("「Bレジスタ」に「Cレジスタ」を転送します。", help(7))
        Assert.Contains("「HLレジスタのメモリ」に「Bレジスタ」を転送します。", help(8))
        Assert.Contains("「Aレジスタ」に「即値12」を加算します。", help(10))
        Assert.Contains("「$FF44のメモリ」に「Aレジスタ」を代入します。", help(13))
        Assert.Contains("「Aレジスタ」に「$FF00のメモリ」を代入します。", help(14))
        ' Row 16, ADD SP,#$F8, explains how its operand is read as signed.
        Assert.Contains("#$80からFF は符号付で -80から-01 となります", help(16))
        Assert.Contains("「HLレジスタのメモリのbit7」が、", help(23))
        ' SWAP sets Z from the result and clears N, H and Cy.
        Dim swap = help(22)
        ' The flag row gives Z as *, and H, N and Cy as 0.
        Assert.Contains("S：Z：-：H：-：P/V：N：Cy：" & vbCrLf & "-：*：-：0：-： - ：0： 0：", swap)
        Assert.DoesNotContain("変化なし", swap)
        Forms.ニーモニック詳細.Close()
        main.Close()
    End Sub

    <Fact>
    Public Sub ReferenceShowsTheTablesAndSortsByColumn()
        Dim reference = Forms.参考資料
        reference.Show()
        ' There is one row per opcode, so row E0h is opcode E0.
        Assert.Equal(256, reference.LV_00_FF.Items.Count)
        Assert.Equal("E0|xx|||LDH|($FFxx)，A|(FFxx) ← A|-|-|-|-|-|-|-|-", Cells(reference.LV_00_FF.Items(&HE0)))
        Assert.Equal("CB|37|||SWAP|A|Aの上位4bitと下位4bitを交換|-|*|-|0|-|-|0|0", Cells(reference.LV_CB_ED.Items(&H37)))
        Assert.Equal("FF44|LY|LCD Y座標 (読出し専用)", Cells(reference.LV_IOレジスタ.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "FF44")))
        ' I/O registers run from FF00 to FFFF.
        Assert.Equal({"FF00", "FFFF"}, {reference.LV_IOレジスタ.Items(0).Text, reference.LV_IOレジスタ.Items(reference.LV_IOレジスタ.Items.Count - 1).Text})
        ' Column 4 is the mnemonic. The first click sorts ascending and the second descending.
        UI.Raise(reference.LV_00_FF, "ColumnClick", New ColumnClickEventArgs(4))
        Assert.Equal({"ADC", "XOR"}, {reference.LV_00_FF.Items(0).SubItems(4).Text, reference.LV_00_FF.Items(255).SubItems(4).Text})
        UI.Raise(reference.LV_00_FF, "ColumnClick", New ColumnClickEventArgs(4))
        Assert.Equal("XOR", reference.LV_00_FF.Items(0).SubItems(4).Text)
        reference.TabControl2.SelectedIndex = 1
        ' Two clicks on column 1 of the CB table give descending order, so FF comes first.
        UI.Raise(reference.LV_CB_ED, "ColumnClick", New ColumnClickEventArgs(1))
        UI.Raise(reference.LV_CB_ED, "ColumnClick", New ColumnClickEventArgs(1))
        Assert.Equal("FF", reference.LV_CB_ED.Items(0).SubItems(1).Text)
        reference.Close()
    End Sub

    <Fact>
    Public Sub CalculatorGivesResultAndFlags()
        Dim calc = Forms.論理演算
        calc.Show()
        ' result, then the flag boxes S Z H P N C
        Dim run = Function(op As RadioButton, a As String, b As String) As String
                      op.Checked = True
                      calc.Txt_入力1.Text = a
                      calc.Txt_入力2.Text = b
                      calc.Btn_計算.PerformClick()
                      Return String.Join(" ", calc.Txt_結果.Text, calc.Txt_7BIT_S.Text, calc.Txt_6BIT_Z.Text, calc.Txt_4BIT_H.Text,
                                         calc.Txt_2BIT_P.Text, calc.Txt_1BIT_N.Text, calc.Txt_0BIT_C.Text)
                  End Function
        ' AND F0,3C = 30 with H set. P is 1 for an even count of set bits: 30 has two, and CC has
        ' four.
        Assert.Equal("30 0 0 1 1 0 0", run(calc.RB_AND, "F0", "3C"))
        Assert.Equal("CC 1 0 0 1 0 0", run(calc.RB_XOR, "F0", "3C"))
        ' SLA 81 shifts bit 7 into C and gives 02. RLC 81 also feeds bit 7 into bit 0, giving 03.
        Assert.Equal("02", run(calc.RB_SLA, "81", "").Split(" "c)(0))
        Assert.Equal("1", run(calc.RB_SLA, "81", "").Split(" "c)(6))
        Assert.Equal("03", run(calc.RB_RLC, "81", "").Split(" "c)(0))
        ' FF + 01 = 100h: the kept byte is 00, so Z=1; C=1 from the carry out; H=1 from F + 1 in
        ' the low nibble.
        Assert.Equal("00 0 1 1 0 0 1", run(calc.RB_ADD, "FF", "01"))
        ' 10 − 20 borrows, giving F0 with S=1, N=1 for a subtraction, and C=1.
        Assert.Equal("F0 1 0 0 0 1 1", run(calc.RB_SUB, "10", "20"))
        ' V is the signed overflow: 80 + 80 and 7F - FF overflow.
        Assert.Equal("00 0 1 0 1 0 1", run(calc.RB_ADD, "80", "80"))
        Assert.Equal("80 1 0 0 1 1 1", run(calc.RB_SUB, "7F", "FF"))
        ' SWAP: Z from the result, N H C cleared; S and P do not exist for it.
        Assert.Equal("0F - 0 0 - 0 0", run(calc.RB_SWAP, "F0", ""))
        Assert.Equal("00 - 1 0 - 0 0", run(calc.RB_SWAP, "00", ""))
        calc.Close()
    End Sub

    ''' <summary>Opens 保存 from the menu, sets it up, saves to path and closes it.</summary>
    Private Shared Function Save(main As Form1, path As String, setUp As Action(Of 保存)) As List(Of String)
        ' The handler may run more than once while 保存 stays open. started makes the setup and the
        ' click happen only the first time.
        Dim started = False
        Return UI.WithModal(Sub() main.MenuItem_保存.PerformClick(),
                            Sub(f)
                                Dim window = TryCast(f, 保存)
                                ' Any other window here is the file dialog that 保存 opens, and it
                                ' gets the target path.
                                If window Is Nothing Then
                                    UI.ChooseFile(f, path)
                                ElseIf Not started Then
                                    started = True
                                    setUp(window)
                                    ' BeginInvoke lets the handler return before 保存 is pressed, so
                                    ' the file dialog the click opens reaches this handler as a
                                    ' separate window.
                                    window.BeginInvoke(New Action(Sub()
                                                                      window.Btn_保存.PerformClick()
                                                                      window.Close()
                                                                  End Sub))
                                End If
                            End Sub)
    End Function

    <Fact>
    Public Sub SaveWritesTheListingAsShiftJisText()
        Dim main = Listed(SampleRom())
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "part007", "listing.txt")
        IO.File.Delete(path)
        Save(main, path, Sub(w) w.RB_TXT形式.Checked = True)
        Dim lines = IO.File.ReadAllLines(path, Text.Encoding.GetEncoding(932))
        ' There is one text line per listed row of both lists, list 1 first.
        Assert.Equal(main.ListView_リスト1_アセンブラ表示.Items.Count + main.ListView_リスト2_アセンブラ表示.Items.Count, lines.Length)
        Dim tab = vbTab
        ' Fields are tab-separated, with extra tabs after short fields to keep the columns
        ' aligned.
        Assert.Equal({"0000 :" & tab & "00" & tab & tab & "NOP" & tab & tab & tab & "; ",
                      "0001 :" & tab & "01 34 12" & tab & "LD" & tab & "BC,#$1234" & tab & "; ",
                      "0004 :" & tab & "06 7F" & tab & tab & "LD" & tab & "B,#$7F" & tab & tab & "; "}, lines.Take(3))
        ' Row 13, 001A, carries its I/O name after "; ".
        Assert.Equal("001A :" & tab & "E0 44" & tab & tab & "LDH" & tab & "($FF44),A" & tab & "; LY", lines(13))
        ' List 2 begins right after list 1's rows.
        Assert.Equal("4000 :" & tab & "CB 30" & tab & tab & "SWAP" & tab & "B" & tab & tab & "; ", lines(main.ListView_リスト1_アセンブラ表示.Items.Count))
        main.Close()
    End Sub

    <Fact>
    Public Sub SaveWritesBothBanksAsBinaryAndAsGbsWithHeader()
        Dim data = SampleRom()
        ' This uses bank 3, so list 2 covers file offsets C000–FFFF.
        Dim main = Listed(data, 3)
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "part007")
        Dim bin = IO.Path.Combine(dir, "banks.bin")
        IO.File.Delete(bin)
        Save(main, bin, Sub(w) w.RB_BIN形式.Checked = True)
        ' The binary is bank 0 followed by bank 3, 4000h bytes each.
        Dim banks = data.Take(&H4000).Concat(data.Skip(&HC000).Take(&H4000)).ToArray()
        Assert.Equal(banks, IO.File.ReadAllBytes(bin))
        Dim gbs = IO.Path.Combine(dir, "banks.gbs")
        IO.File.Delete(gbs)
        Save(main, gbs, Sub(w)
                            w.RB_BIN形式.Checked = True
                            w.CB_ヘッダあり.Checked = True
                            w.TextBox_曲数.Text = "0C"
                            w.TextBox_LOAD.Text = "400"
                            w.TextBox_INIT.Text = "4000"
                            w.TextBox_PLAY.Text = "4123"
                            w.TextBox_STACK.Text = "DFFF"
                            w.TextBox_TAM.Text = "C0"
                            w.TextBox_TMC.Text = "04"
                        End Sub)
        Dim written = IO.File.ReadAllBytes(gbs)
        ' The song count 0C sits at offset 4. The addresses follow low byte first: LOAD 400 as 00
        ' 04, INIT 4000 as 00 40, PLAY 4123 as 23 41, STACK DFFF as FF DF. TAM C0 and TMC 04 come
        ' last.
        Assert.Equal(New Byte() {&H47, &H42, &H53, 1, &HC, 0, 0, 4, 0, &H40, &H23, &H41, &HFF, &HDF, &HC0, 4}, written.Take(16))
        ' 96 zero bytes pad the header to 112 bytes before the banks.
        Assert.Equal(New Byte(95) {}, written.Skip(16).Take(96))
        Assert.Equal(banks, written.Skip(112))
        main.Close()
    End Sub

    Private Shared Function MemoryMap(data As Byte()) As List(Of String)
        Dim main = Forms.Form1
        main.Show()
        UI.Drop(main, TempFile("map.gb", data))
        ' Estimation is opened from the menu and run by Button1. Both windows are closed before
        ' returning, so the next call starts fresh.
        main.MenuItem_メモリパップ推測.PerformClick()
        Dim map = Forms.メモリマップ解析
        map.Button1.PerformClick()
        Dim result = Rows(map.ListView_メモリマップ)
        map.Close()
        main.Close()
        Return result
    End Function

    <Fact>
    Public Sub MemoryMapCountsBankWritesPerMapper()
        ' LD A,n then LD ($2000-5FFF),A, or XOR A before the store.
        Dim mbc1 = Rom(8, &H1, &H2)
        Poke(mbc1, &H200, &H3E, 5, &HEA, 0, &H20)
        Poke(mbc1, &H210, &HAF, &HEA, 0, &H21)
        Poke(mbc1, &H220, &H3E, 2, &HEA, 0, &H40)
        ' Stores of 5 and 0 into 2000–3FFF count under (1), and the store into 4000 under (2).
        ' Each is seen once.
        Assert.Equal({"ROM  4000-7FFF(1)|[00] |1", "ROM  4000-7FFF(1)|[05] |1", "ROM  4000-7FFF(2)|[02] |1"}, MemoryMap(mbc1))
        Dim mbc5 = Rom(8, &H19, &H3)
        Poke(mbc5, &H200, &H3E, &H85, &HEA, 0, &H20)
        Poke(mbc5, &H210, &H3E, 1, &HEA, 0, &H30)
        Poke(mbc5, &H220, &H3E, 2, &HEA, 0, &H40)
        ' For this type a store to 3000 is (2), and 4000 selects a RAM bank: bank 2 × 2000h gives
        ' file range 04000–05FFF.
        Assert.Equal({"ROM  4000-7FFF(1)|[85] |1", "ROM  4000-7FFF(2)|[01] |1", "RAM  A000-BFFF|[02] 04000-05FFF|1"}, MemoryMap(mbc5))
        Dim mbc3 = Rom(8, &H13, &H2)
        Poke(mbc3, &H200, &H3E, 3, &HEA, 0, &H20)
        Poke(mbc3, &H210, &H3E, 0, &HEA, 0, &H40)
        ' Here the ROM bank store names its range, 3 × 4000h = 0C000–0FFFF, and RAM bank 0 covers
        ' 00000–01FFF.
        Assert.Equal({"ROM  4000-7FFF|[03] 0C000-0FFFF|1", "RAM  A000-BFFF|[00] 00000-01FFF|1"}, MemoryMap(mbc3))
        ' A 2 KB RAM is one bank.
        Dim ram2k = Rom(8, &H19, &H1)
        Poke(ram2k, &H200, &H3E, 3, &HEA, 0, &H20)
        Poke(ram2k, &H210, &HAF, &HEA, 0, &H40)
        Assert.Equal({"ROM  4000-7FFF(1)|[03] |1", "RAM  A000-BFFF|[00] 00000-01FFF|1"}, MemoryMap(ram2k))
        ' Four banks are too few to analyse.
        Assert.Equal({"なし"}, MemoryMap(Rom(4, &H1, 0)))
    End Sub

    <Fact>
    Public Sub MemoryMapReadsToTheLastByteAndFoldsTheTwoStoreSramBank()
        For Each type In {&H1, &H19, &H13}
            ' The same A stored twice: the SRAM bank value folds to its low two bits, as in the one-store form.
            Dim data = Rom(8, CByte(type), &H3)
            ' LD A,5 then stores the same A to 6000 and 4000.
            Poke(data, &H200, &H3E, 5, &HEA, 0, &H60, &HEA, 0, &H40)
            ' Two store opcodes end the image, so the scan reaches the last byte with the operand
            ' missing.
            Poke(data, data.Length - 2, &HEA, &HEA)
            Dim result = MemoryMap(data)
            If type = &H19 Then
                ' 5 folds to 5 And 3 = 1, and bank 1 × 2000h gives 02000–03FFF.
                Assert.Equal({"RAM  A000-BFFF|[01] 02000-03FFF|1"}, result)
            Else
                ' The other two types only have to give some result.
                Assert.NotEmpty(result)
            End If
        Next
    End Sub

    <Fact>
    Public Sub CopiesTheChosenNumberOfRows()
        Dim main = Listed(SampleRom())
        main.ListView_リスト1_アセンブラ表示.Items(1).Selected = True
        Dim seen = UI.WithModal(Sub() main.行数指定ToolStripMenuItem.PerformClick(),
                                Sub(f)
                                    Dim d = CType(f, コピー行数指定)
                                    ' Three rows starting at the selected one are copied, and a
                                    ' message naming the start address $0001 is shown.
                                    d.NumericUpDown_コピー行数.Value = 3
                                    d.Button1.PerformClick()
                                End Sub)
        Assert.Contains("$0001 -", seen.Single())
        Dim tab = vbTab
        Assert.Equal("0001 :" & tab & "01 34 12" & tab & "LD" & tab & "BC,#$1234" & tab & "; " & vbCrLf &
                     "0004 :" & tab & "06 7F" & tab & tab & "LD" & tab & "B,#$7F" & tab & tab & "; " & vbCrLf &
                     "0006 :" & tab & "08 00 C0" & tab & "LD" & tab & "($C000),SP" & tab & "; " & vbCrLf, Clipboard.GetText())
        ' Copying leaves the selection on row 1.
        Assert.Equal(1, main.ListView_リスト1_アセンブラ表示.SelectedItems(0).Index)
        ' Cancel leaves 行数 at 0, so nothing is copied.
        Clipboard.SetText("x")
        UI.WithModal(Sub() main.行数指定ToolStripMenuItem.PerformClick(), Sub(f) CType(f, コピー行数指定).Button2.PerformClick())
        Assert.Equal("x", Clipboard.GetText())
        main.Close()
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Dim main = Forms.Form1
        main.Show()
        main.MenuItem_終了.PerformClick()
        ' Closing disposes the main window while the test process keeps running.
        Assert.True(main.IsDisposed)
    End Sub

End Class
