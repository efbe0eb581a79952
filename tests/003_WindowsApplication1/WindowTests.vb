Imports System.Diagnostics
Imports Xunit

Public Class WindowTests

    <Fact>
    Public Sub DspRegisterViewShowsTheDumpsRegisters()
        Dim f = Main()
        ' Dropping dsp.spc replaces the loaded file, so the next Listed starts over.
        Dirty = True
        UI.Drop(f, Dump("dsp.spc"))
        f.DSPレジスタToolStripMenuItem.PerformClick()
        Dim d = Global.WindowsApplication1.My.MyProject.Forms.DSPレジスタ
        Dim voices = Rows(d.ListView_DSP_x0_x9)
        Assert.Equal(10, voices.Count)
        ' Row x7 holds one register per voice, $07 through $77; the 05 that Dump puts at DSP byte
        ' $37 shows in the fourth column, voice 3.
        Assert.Equal("x7|GAIN|00[00000000]|00[00000000]|00[00000000]|05[00000101]|00[00000000]|00[00000000]|00[00000000]|00[00000000]", voices(7))
        Assert.Equal({"0C|MVOL-L|7F[01111111]", "1C|MVOL-R|00[00000000]"}, Rows(d.ListView_DSP_xC).Take(2))
        ' Rows of the xC list run $0C, $1C, $2C, $3C, $4C, so index 4 is the KOL byte Dump sets to
        ' 01.
        Assert.Equal("4C|KOL|01[00000001]", Rows(d.ListView_DSP_xC)(4))
        Assert.Equal(8, d.ListView_DSP_xD.Items.Count)
        Assert.Equal("7F|FIR C7|00[00000000]", Rows(d.ListView_DSP_xF).Last())
        d.Close()
    End Sub

    <Fact>
    Public Sub ReferenceListsOpcodesAndPortsAndSorts()
        Dim f = Main()
        f.MenuItem_オペコード表.PerformClick()
        Dim r = Global.WindowsApplication1.My.MyProject.Forms.参考資料
        Dim codes = Rows(r.ListView_コード表)
        Assert.Equal(256, codes.Count)
        ' Rows are in opcode order, so the row index is the opcode.
        Assert.Equal("8F|ii|dd|MOV|$dd，#$ii|$dd ← #$ii|.|.|.|.|.|.|.|.|3|5|01", codes(&H8F))
        Assert.Equal("02|dd||SET1-0|$dd.BIT0|$dd.BIT0 ← 1|.|.|.|.|.|.|.|.|2|4|11", codes(2))
        Assert.Equal(14, r.ListView_nes_io.Items.Count)
        Assert.Equal("CPUIO0|$00F4|Port-0|R/W|メイン CPU との通信ポート0 ($2140)", Rows(r.ListView_nes_io)(4))
        ' A column click sorts by its text, a second click the other way.
        UI.Raise(r.ListView_コード表, "ColumnClick", New ColumnClickEventArgs(3))
        ' Column 3 holds the mnemonic; the first click sorts ascending (ADC first), the second
        ' descending (XCN first).
        Assert.Equal("ADC", r.ListView_コード表.Items(0).SubItems(3).Text)
        UI.Raise(r.ListView_コード表, "ColumnClick", New ColumnClickEventArgs(3))
        Assert.Equal("XCN", r.ListView_コード表.Items(0).SubItems(3).Text)
        r.Close()
    End Sub

    <Fact>
    Public Sub CalculatorAndsTwoHexValues()
        Dim f = Main()
        f.MenuItem_論理演算計算.PerformClick()
        Dim c = Global.WindowsApplication1.My.MyProject.Forms.論理演算
        c.RB_AND.Checked = True
        c.RB_入力_16進数.Checked = True
        c.Txt_入力1.Text = "F0"
        c.Txt_入力2.Text = "3C"
        c.Btn_計算.PerformClick()
        ' F0 AND 3C = 30, also shown as binary 00110000.
        Assert.Equal("30", c.Txt_結果.Text)
        Assert.Equal("00110000", c.Txt_表示3_2進.Text)
        c.Close()
    End Sub

    <Fact>
    Public Sub CalculatorFlagsSignedOverflowAndWrapsProducts()
        Dim f = Main()
        f.MenuItem_論理演算計算.PerformClick()
        Dim c = Global.WindowsApplication1.My.MyProject.Forms.論理演算
        c.RB_入力_16進数.Checked = True
        c.RB_ADC.Checked = True
        c.Txt_入力1.Text = "80"
        c.Txt_入力2.Text = "80"
        c.Btn_計算.PerformClick()
        ' 80 + 80 = 100; the result keeps the low byte 00, and V is set because two negative
        ' operands gave a positive result.
        Assert.Equal({"00", "1"}, {c.Txt_結果.Text, c.Txt_V.Text})
        c.RB_SBC.Checked = True
        c.RB_キャリーあり.Checked = True
        c.Txt_入力1.Text = "7F"
        c.Txt_入力2.Text = "FF"
        c.Btn_計算.PerformClick()
        ' With carry set there is no borrow: 7F - FF = 80 in eight bits, and V is set because a
        ' positive minus a negative gave a negative.
        Assert.Equal({"80", "1"}, {c.Txt_結果.Text, c.Txt_V.Text})
        c.RB_乗算.Checked = True
        c.RB_16bit.Checked = True
        c.Txt_入力1.Text = "FFFF"
        c.Txt_入力2.Text = "FFFF"
        Assert.Empty(UI.WithModal(Sub() c.Btn_計算.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK)))
        ' FFFF × FFFF = FFFE0001, of which the 16-bit result keeps 0001; no message box is raised
        ' for the wrap.
        Assert.Equal("0001", c.Txt_結果.Text)
        c.Close()
    End Sub

    <Fact>
    Public Sub EndMenuEndsTheProgram()
        ' The 終了 click runs only when UI.InChild is true; otherwise the test passes its own type
        ' and method name to UI.EndsInChild and asserts the result.
        If UI.InChild Then
            Main().MenuItem_終了.PerformClick()
            Return
        End If
        Assert.True(UI.EndsInChild(GetType(WindowTests), NameOf(EndMenuEndsTheProgram)))
    End Sub

End Class
