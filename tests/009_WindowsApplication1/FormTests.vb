Imports System.IO
Imports Xunit

Public Class FormTests

    <Fact>
    Public Sub ReferenceTablesListOpcodesAndIoRegisters()
        Dim f = Main()
        f.MenuItem_オペコード表.PerformClick()
        Dim r = Global.WindowsApplication1.My.MyProject.Forms.参考資料
        ' There are 151 rows, one for each documented 6502 opcode. Row 69 is ADC immediate, with
        ' its flag columns in N V R B D I Z C order.
        Assert.Equal(151, r.ListView_コード表.Items.Count)
        Assert.Equal("69|nn||ADC|#$nn|A+(M)+C>A|*|*|-|-|-|-|*|*|Immediate", Cells(r.ListView_コード表.FindItemWithText("69")))
        ' Only the first four columns of the I/O table's first row, register $2000, are compared.
        Assert.Equal("$2000|PPU_CONTROL1|PPUコントロールレジスタ1|W", String.Join("|", Cells(r.ListView_nes_io.Items(0)).Split("|"c).Take(4)))
        ' A column click sorts by that column's text, a second click reverses it.
        UI.Raise(r.ListView_コード表, "ColumnClick", New ColumnClickEventArgs(3))
        ' Column 3 holds the mnemonic, so ascending order starts with ADC and the reversed order
        ' with TYA.
        Assert.Equal("ADC", r.ListView_コード表.Items(0).SubItems(3).Text)
        UI.Raise(r.ListView_コード表, "ColumnClick", New ColumnClickEventArgs(3))
        Assert.Equal("TYA", r.ListView_コード表.Items(0).SubItems(3).Text)
        r.Close()
    End Sub

    <Fact>
    Public Sub OpcodeDataAgreesWithTheDisassemblersTable()
        Dim f = Main()
        ' Each resource line after the header is split on ASCII commas. Column 0 is the hex
        ' opcode, 3 the mnemonic and 14 the mode name, which is why the mode names here use
        ' full-width commas.
        Dim rows = Global.WindowsApplication1.My.Resources.NES_6502OP.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(1).Select(Function(l) l.Split(","c)).ToList()
        Dim modes = {"Implied", "Accumulator", "Immediate", "Zero Page", "Zero Page，X", "Zero Page，Y", "(Indirect，X)", "(Indirect)，Y",
                     "Absolute", "Absolute，X", "Absolute，Y", "Indirect", "Relative"}
        ' All 256 opcodes are checked. One the disassembler lists as DB must have no resource row.
        ' Any other must match both its mnemonic and the mode that f.opcode(op, 2) indexes into
        ' modes.
        For op = 0 To 255
            Dim r = rows.FirstOrDefault(Function(x) Convert.ToInt32(x(0), 16) = op)
            If f.opcode(op, 0) = "DB" Then
                Assert.Null(r)
            Else
                Assert.Equal({f.opcode(op, 0), modes(CInt(f.opcode(op, 2)))}, {r(3), r(14)})
            End If
        Next
    End Sub

    <Fact>
    Public Sub CalculatorWorksOutResultAndFlags()
        Dim f = Main()
        f.MenuItem_論理演算計算.PerformClick()
        Dim c = Global.WindowsApplication1.My.MyProject.Forms.論理演算
        Dim Flags = Function() String.Join("", {c.Txt_N.Text, c.Txt_V.Text, c.Txt_Z.Text, c.Txt_C.Text})
        c.RB_AND.Checked = True
        c.Txt_入力1.Text = "F0" : c.Txt_入力2.Text = "3C"
        c.Btn_計算.PerformClick()
        ' F0 AND 3C = 30, which is 00110000 in binary.
        Assert.Equal({"30", "00110000"}, {c.Txt_結果.Text, c.Txt_表示3_2進.Text})
        ' ADC and SBC set V when the signed result leaves -128..127.
        c.RB_ADC.Checked = True
        ' Flags reads N V Z C. 50+50 = A0, and +80 + +80 = +160 is past 127, so N and V are set.
        ' 50+90 = E0 is +80 - 112 = -32, so only N is set. 80+80 = 100h: the byte 00 sets Z, the
        ' ninth bit sets C, and -128 + -128 sets V.
        For Each t In {("50", "50", "A0", "1100"), ("50", "90", "E0", "1000"), ("80", "80", "00", "0111")}
            c.Txt_入力1.Text = t.Item1 : c.Txt_入力2.Text = t.Item2
            c.Btn_計算.PerformClick()
            Assert.Equal({t.Item3, t.Item4}, {c.Txt_結果.Text, Flags()})
        Next
        c.RB_SBC.Checked = True
        c.RB_キャリーあり.Checked = True
        ' With carry set, SBC subtracts with no borrow. 50-B0 = A0 is +80 - (-80) = +160, so N and
        ' V are set and C is cleared for the borrow. D0-70 = 60 is -48 - 112 = -160, so V and C
        ' are set. 50-30 = 20 sets only C.
        For Each t In {("50", "B0", "A0", "1100"), ("D0", "70", "60", "0101"), ("50", "30", "20", "0001")}
            c.Txt_入力1.Text = t.Item1 : c.Txt_入力2.Text = t.Item2
            c.Btn_計算.PerformClick()
            Assert.Equal({t.Item3, t.Item4}, {c.Txt_結果.Text, Flags()})
        Next
        c.Close()
    End Sub

    <Fact>
    Public Sub MemoryMapGuessNamesTheWindowsABankCalls()
        Dim f = Main()
        ' This test drops its own file, so setting Dirty makes the next Loaded() reload mmc3.nes.
        Dirty = True
        Dim p = Prg()
        ' Two JSR $C000 and one JSR $E010 go at PRG offset 6040h (8 KB bank 3) and at 40h (bank
        ' 0). Banks 1 and 2 call nothing.
        Put(p, &H6040, "20 00 C0 20 00 C0 20 10 E0")
        Put(p, &H40, "20 00 C0 20 00 C0 20 10 E0")
        UI.Drop(f, Nes("guess.nes", 4, p))
        f.MenuItem_メモリマップ推測.PerformClick()
        Dim g = Global.WindowsApplication1.My.MyProject.Forms.メモリマップ推測
        g.Btn_推測開始.PerformClick()
        ' A bank that calls nothing names no second window, whatever the bank before it named.
        Assert.Equal("$02000-03FFF|?|", Cells(g.ListView_メモリマップ.Items(1)))
        ' 32 KB in 8 KB banks gives four rows. Bank 3 calls $C000 and $E010, so its row names both
        ' $C000-DFFF and $E000-FFFF.
        Assert.Equal({"$06000-07FFF|$C000-DFFF|$E000-FFFF"}, g.ListView_メモリマップ.Items.Cast(Of ListViewItem).Skip(3).Select(Function(i) Cells(i)))
        g.RB_16K.Checked = True
        g.Btn_推測開始.PerformClick()
        ' With 16 KB banks the same PRG gives two rows. The second row holds offset 6040h and is
        ' placed at $C000-FFFF.
        Assert.Equal(2, g.ListView_メモリマップ.Items.Count)
        Assert.StartsWith("$04000-07FFF|$C000-FFFF|", Cells(g.ListView_メモリマップ.Items(1)))
        g.Close()
    End Sub

    <Fact>
    Public Sub ReadSettingRereadsTheFileUntilItsSizeChanges()
        Dim f = Main()
        Dirty = True
        ' Dirty is set because this test drops its own file and rewrites it on disk.
        Dim path = Nes("reread.nes", 4, Prg())
        UI.Drop(f, path)
        Newest(Sub() f.TMI_ファイル設定.PerformClick(),
               Sub(d)
                   Dim s = DirectCast(d, Global.WindowsApplication1.ファイル)
                   Assert.True(s.RB_mem_R.Checked)
                   ' The dialog opens on the memory option. Choosing the file option is expected
                   ' to turn on the ファイル読込設定 setting.
                   s.RB_file_R.Checked = True
                   s.Button_close.PerformClick()
               End Sub)
        Assert.True(Global.WindowsApplication1.My.Settings.ファイル読込設定)
        Dim bytes = File.ReadAllBytes(path)
        ' The file has a 16-byte header, so 16 + 4002h is the operand of ADC #$7F at $C001 (PRG
        ' 4000h is CLC, 4001h is 69, 4002h is 7F). The next listing shows #$11 only if it reads
        ' the file again.
        bytes(16 + &H4002) = &H11
        File.WriteAllBytes(path, bytes)
        f.Button_アセンブラ表示.PerformClick()
        Assert.Equal("C001|69 11|ADC|#$11|", Row(f.ListView_リスト3_アセンブラ表示, "C001"))
        ' Cutting 2000h bytes removes the single 8 KB CHR block, so the size no longer matches and
        ' the program asks. Answering Yes is expected to turn the setting off, while the listing
        ' keeps #$11.
        File.WriteAllBytes(path, bytes.Take(bytes.Length - &H2000).ToArray())
        Dim seen = UI.WithModal(Sub() f.Button_アセンブラ表示.PerformClick(), AddressOf Yes)
        Assert.StartsWith("サイズ変更:ファイルサイズが変更されました。", seen(0))
        Assert.False(Global.WindowsApplication1.My.Settings.ファイル読込設定)
        Assert.Equal("C001|69 11|ADC|#$11|", Row(f.ListView_リスト3_アセンブラ表示, "C001"))
    End Sub

    <Fact>
    Public Sub ListSearchFindsRowsByMnemonic()
        Dim f = Loaded()
        f.CheckBox_検索毎にクリア.Checked = True
        ' E007 holds STA $2000 (8D 00 20), so the search dialog opens filled from that row.
        Pick(f, 3, "E007")
        f.TSM_リスト内検索.PerformClick()
        Dim s = Global.WindowsApplication1.My.MyProject.Forms.リスト内検索
        Assert.Equal({"8D 00 20", "STA", "$2000"}, {s.TextBox_OPOR.Text, s.TextBox_MNEM1.Text, s.TextBox_MNEM2.Text})
        s.RB_MNEM1.Checked = True
        s.Button_検索.PerformClick()
        ' Results are given as PRG offsets. E007 and E00D are 6007h and 600Dh, the STA $2000 and
        ' STA $8000 of the reset code.
        Assert.Equal({"006007|STA", "00600D|STA"}, f.ListView_ROMアドレス検索.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)))
        s.TextBox_MNEM1.Text = "bit"
        ' The typed "bit" is reported upper-cased, and the PRG holds no BIT.
        Assert.StartsWith("リスト内検索:リスト内 [Mne1] に [BIT] はありません。", UI.WithModal(Sub() s.Button_検索.PerformClick(), AddressOf Yes).Single())
        s.Close()
    End Sub

    <Fact>
    Public Sub DebuggerStepsFromTheResetVector()
        Dim f = Loaded()
        f.ToolStripMenuItem_デバッグ.PerformClick()
        Dim d = Global.WindowsApplication1.My.MyProject.Forms.デバッグ
        d.ComboBox_デバッグ.SelectedIndex = 1
        d.Button_デバグ.PerformClick()
        ' The run starts at the reset vector $E000, which is in list 4 on tab index 3.
        Assert.Equal(3, f.TabControl1.SelectedIndex)
        Assert.Equal("E000", Selected(f.ListView_リスト4_アセンブラ表示))
        Dim Flags = Function() String.Join("", {d.CBox_N_flag, d.CBox_V_flag, d.CBox_I_flag, d.CBox_Z_flag, d.CBox_C_flag}.Select(Function(c) c.SelectedIndex))
        ' SEI CLD LDX #$FF TXS LDA #$80 STA $2000 JSR $C000, then in list 3 CLC ADC #$7F
        d.TextBox_ステップ.Text = "9"
        Assert.Empty(UI.WithModal(Sub() d.Button_ステップ.PerformClick(), AddressOf Yes))
        Assert.Equal("C003", Selected(f.ListView_リスト3_アセンブラ表示))
        Assert.Equal({"FF", "FF", "00", "NVIZC:10100"}, {d.TextBox_A_reg.Text, d.TextBox_X_reg.Text, d.TextBox_Y_reg.Text, "NVIZC:" & Flags()})
        ' BEQ is not taken, LDY #$01, RTS returns to list 4.
        d.TextBox_ステップ.Text = "3"
        Assert.Empty(UI.WithModal(Sub() d.Button_ステップ.PerformClick(), AddressOf Yes))
        ' BEQ falls through because Z is clear. LDY #$01 clears N and Z, and RTS returns to $E00D,
        ' the row after the three-byte JSR at $E00A.
        Assert.Equal("E00D", Selected(f.ListView_リスト4_アセンブラ表示))
        Assert.Equal({"01", "NVIZC:00100"}, {d.TextBox_Y_reg.Text, "NVIZC:" & Flags()})
        Dim seen As List(Of String)
        ' A store into the cartridge's ROM space is refused.
        seen = UI.WithModal(Sub() d.Button_ステップ.PerformClick(), AddressOf Yes)
        Assert.StartsWith("転送エラー:データを転送することはできません。", seen.Single())
        d.Button_終了.PerformClick()
        d.Close()
    End Sub

    <Fact>
    Public Sub EndMenuEndsTheProgram()
        ' The end menu ends the whole process. In the test process this test therefore only asks
        ' UI.EndsInChild to run it again in a child, and the click happens there.
        If UI.InChild Then
            Main().MenuItem_終了.PerformClick()
            Return
        End If
        Assert.True(UI.EndsInChild(GetType(FormTests), NameOf(EndMenuEndsTheProgram)))
    End Sub

End Class
