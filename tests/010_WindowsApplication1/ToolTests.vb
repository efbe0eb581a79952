Imports Xunit
Imports WindowsApplication1

''' <summary>
''' Forms reached through My.MyProject.Forms are default instances, so each test closes the window
''' it opened, and later tests get new ones.
''' </summary>
Public Class ToolTests

    <Fact>
    Public Sub SaveWritesTheChosenListsAsShiftJisText()
        Dim f = Listed()
        ' The comment column is edited in the list itself, and the saved line carries it after the
        ' semicolon.
        f.ListView_リスト6_アセンブラ表示.Items(0).SubItems(4).Text = "リセット"
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "part010", "saved.txt")
        IO.File.Delete(path)
        Dim seen = Nested(Sub() f.MenuItem_保存.PerformClick(),
                          Sub(d)
                              Dim save = CType(d, 保存)
                              ' Lists 1 to 5 are unticked so that only list 6 is written. That is
                              ' why the file has exactly one line per row of that list.
                              For Each box In {save.CkBox_出力_リスト1, save.CkBox_出力_リスト2, save.CkBox_出力_リスト3, save.CkBox_出力_リスト4, save.CkBox_出力_リスト5}
                                  box.Checked = False
                              Next
                              save.Btn_保存.PerformClick()
                          End Sub,
                          Sub(d) UI.ChooseFile(d, path))
        Assert.Contains(seen, Function(s) s.Contains("[dis6280] test"))
        ' Code page 932 is Shift-JIS, and the file is read back with it.
        Dim lines = IO.File.ReadAllLines(path, Text.Encoding.GetEncoding(932))
        Assert.Equal(f.ListView_リスト6_アセンブラ表示.Items.Count, lines.Length)
        Assert.Equal({"E000 :" & vbTab & "78" & vbTab & vbTab & "SEI" & vbTab & vbTab & vbTab & "; リセット",
                      "E001 :" & vbTab & "A9 FF" & vbTab & vbTab & "LDA" & vbTab & "#$FF" & vbTab & vbTab & "; ",
                      "E003 :" & vbTab & "53 01" & vbTab & vbTab & "TAM" & vbTab & "#$01" & vbTab & vbTab & "; MPR0_$0000_W",
                      "E005 :" & vbTab & "73 00 20 10 20 10 00" & vbTab & "TII" & vbTab & "$2000,$2010,$0010" & vbTab & "; "}, lines.Take(4))
        ' The first line has 6 + 1 + 2 + 2 + 3 + 3 + 2 = 19 single-byte characters before the
        ' comment, so bytes 19 and 20 are the first character of リセット, which takes two bytes in
        ' Shift-JIS.
        Assert.Equal({&H83, &H8A}, IO.File.ReadAllBytes(path).Skip(19).Take(2).Select(Function(b) CInt(b)))
    End Sub

    <Fact>
    Public Sub ReadSettingRereadsTheFileUntilItsSizeChanges()
        Dim f = Listed()
        Dim settings = Global.WindowsApplication1.My.MySettings.Default
        Try
            Modal(Sub() f.TMI_ファイル設定.PerformClick(),
                  Sub(d)
                      ' Choosing RB_file_R turns on ファイル読込設定, which makes each listing read the
                      ' file again.
                      CType(d, ファイル).RB_file_R.Checked = True
                      CType(d, ファイル).Button_close.PerformClick()
                  End Sub)
            Assert.True(settings.ファイル読込設定)
            Dim changed = Image()
            ' Byte 1 changes from A9 to A2, so the E001 row turns into LDX #$FF only if the file
            ' is read again.
            changed(1) = &HA2
            Dim path = Write("test.pce", changed)
            f.Button_アセンブラ表示.PerformClick()
            Assert.Equal("E001|A2 FF|LDX|#$FF|", RowsFrom(f.ListView_リスト6_アセンブラ表示, "E001", 1).Single())
            ' A file of another size is not read; the image in memory is listed and the setting dropped.
            IO.File.WriteAllBytes(path, Banks(1))
            Dim seen = Modal(Sub() f.Button_アセンブラ表示.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK))
            Assert.StartsWith("サイズ変更:ファイルサイズが変更されました。", seen.Single())
            Assert.Equal("E001|A2 FF|LDX|#$FF|", RowsFrom(f.ListView_リスト6_アセンブラ表示, "E001", 1).Single())
            Assert.False(settings.ファイル読込設定)
        Finally
            ' The setting lives in My.Settings.Default, which every test shares, so it is put back
            ' even when an assertion fails.
            settings.ファイル読込設定 = False
        End Try
    End Sub

    <Fact>
    Public Sub ReferenceListsOpcodesRegistersAndBanks()
        Dim f = Main
        f.Show()
        f.MenuItem_オペコード表.PerformClick()
        Dim reference = Global.WindowsApplication1.My.MyProject.Forms.参考資料
        Dim codes = reference.ListView_コード表
        Assert.Equal("73|sl|sh|dl|dh|ll|lh|TII|$shsl，$dhdl，$lhll|(D)←(S)：S+1：D+1 をL回|-|-|0|-|-|-|-|-|Block Transfer",
                     Cells(codes.FindItemWithText("73", False, 0, False)))
        ' Every opcode the listing decodes has its row, with one operand field per operand byte.
        Dim listed = Enumerable.Range(0, 256).Where(Function(i) f.opcode(i, 0) <> "DB").ToList()
        ' Each row must show the two-digit hex opcode, the mnemonic in column 7, and 1 + its
        ' filled operand columns. For example, 73 has sl to lh filled, so 1 + 6 = 7, the length of
        ' 73 00 20 10 20 10 00.
        Assert.Equal(listed.Select(Function(i) Hex(i).PadLeft(2, "0"c) & " " & f.opcode(i, 0) & " " & f.opcode(i, 1)),
                     codes.Items.Cast(Of ListViewItem).Select(Function(r) r.Text & " " & r.SubItems(7).Text & " " &
                         (1 + Enumerable.Range(1, 6).Count(Function(k) r.SubItems(k).Text <> ""))))
        Assert.Equal("$1000|JOYPAD|ジョイパッド|R/W|D0-D3|書込みで SEL/CLR：読出しでボタンの状態",
                     Cells(reference.ListView_IO.Items.Cast(Of ListViewItem).Single(Function(r) r.SubItems(1).Text = "JOYPAD")))
        Assert.Contains(" MPR7  $E000-$FFFF", reference.RichTextBox_バンク.Text)
        ' The first click on the mnemonic column sorts ascending, with ADC first. A second click
        ' reverses the order, with TYA first.
        UI.Raise(codes, "ColumnClick", New ColumnClickEventArgs(7))
        Assert.Equal("ADC", codes.Items(0).SubItems(7).Text)
        UI.Raise(codes, "ColumnClick", New ColumnClickEventArgs(7))
        Assert.Equal("TYA", codes.Items(0).SubItems(7).Text)
        reference.Close()
    End Sub

    <Fact>
    Public Sub LogicCalculatorAddsWithCarry()
        Dim f = Main
        f.Show()
        f.MenuItem_論理演算.PerformClick()
        Dim calc = Global.WindowsApplication1.My.MyProject.Forms.論理演算
        calc.RB_ADC.Checked = True
        ' C8 + 64 + carry = 200 + 100 + 1 = 301 = $12D. That gives result $2D and carry 1; bit 7
        ' is clear, so N = 0, and V = 0 because the operands differ in sign.
        calc.RB_キャリーあり.Checked = True
        calc.Txt_入力1.Text = "C8"
        calc.Txt_入力2.Text = "64"
        calc.Btn_計算.PerformClick()
        Assert.Equal({"2D", "00101101", "0", "0", "0", "1"}, {calc.Txt_結果.Text, calc.Txt_表示3_2進.Text, calc.Txt_N.Text, calc.Txt_V.Text, calc.Txt_Z.Text, calc.Txt_C.Text})
        calc.RB_AND.Checked = True
        ' F0 AND 0F is 00, so Z = 1. C shows - because AND leaves the carry alone.
        calc.Txt_入力1.Text = "F0"
        calc.Txt_入力2.Text = "0F"
        calc.Btn_計算.PerformClick()
        Assert.Equal({"00", "0", "1", "-"}, {calc.Txt_結果.Text, calc.Txt_N.Text, calc.Txt_Z.Text, calc.Txt_C.Text})
        calc.Close()
    End Sub

    <Fact>
    Public Sub MemoryMapCountsTheBanksPutInEachMpr()
        Dim f = Main
        f.Show()
        UI.Drop(f, Write("map.pce", Image()))
        Assert.True(f.MenuItem_メモリマップ推測.Enabled)
        f.MenuItem_メモリマップ推測.PerformClick()
        Dim map = Global.WindowsApplication1.My.MyProject.Forms.メモリマップ解析
        map.Button1.PerformClick()
        ' LDA #$FF : TAM #$08 : INC A : TAM #$10 puts bank $FF in MPR3 and bank $00 in MPR4.
        Assert.Equal({"[MPR2] 4000-5FFF|[03] 06000-07FFF|1", "[MPR3] 6000-7FFF|[FF] (I/O)|1", "[MPR4] 8000-9FFF|[00] 00000-01FFF|1"},
                     Rows(map.ListView_メモリマップ))
        map.Close()
    End Sub

    <Fact>
    Public Sub EndClosesTheProgram()
        ' The click and the assertion sit on separate branches of the same method, so 終了 is never
        ' clicked on the branch that asserts.
        If UI.InChild Then
            Main.Show()
            Main.MenuItem_終了.PerformClick()
            Return
        End If
        Assert.True(UI.EndsInChild(GetType(ToolTests), NameOf(EndClosesTheProgram)))
    End Sub

End Class
