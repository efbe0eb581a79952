Imports Xunit

Public Class SearchTests

    Private Shared Function Hits(f As Global.WindowsApplication1.Form1) As String()
        ' Hits are compared as "ROM offset|item" strings, with なし in place of the offset when
        ' nothing matched.
        Return f.ListView_ROMアドレス検索.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)).ToArray()
    End Function

    Private Shared Function Search(f As Global.WindowsApplication1.Form1, mode As RadioButton) As String()
        mode.Checked = True
        ' Clearing per search makes each call return only its own hits rather than rows kept from
        ' an earlier search.
        f.CheckBox_検索毎にクリア.Checked = True
        f.Button_ROM検索.PerformClick()
        Return Hits(f)
    End Function

    <Fact>
    Public Sub IoRegisterSearchFindsTheStores()
        Dim f = Loaded()
        f.ComboBox_io.SelectedIndex = 0
        ' Entry 0 is $2000. Its one store sits at offset 6007, which the double-click test maps to
        ' $E007.
        Assert.Equal({"006007|$2000"}, Search(f, f.RadioButton_IOポート))
        f.ComboBox_io.SelectedIndex = 38
        Assert.Equal({"なし|SND-ALL"}, Search(f, f.RadioButton_IOポート))
    End Sub

    <Fact>
    Public Sub BankRegisterSearchReadsTheMappersList()
        Dim f = Loaded()
        Assert.Equal("$8000:BANK CONTROL", f.CmbBox_BANK.Text)
        Assert.Equal({"00600D|$8000", "007FF9|$8000"}, Search(f, f.RadioButton_バンクアドレス))
        f.CmbBox_BANK.SelectedIndex = 6
        Assert.Equal({"なし|$E000:IRQ CONTROL"}, Search(f, f.RadioButton_バンクアドレス))
    End Sub

    <Fact>
    Public Sub BankEntriesNameOneAddressARangeAWindowOrALastDigit()
        Dim f = Main()
        Dirty = True
        Dim p = Prg()
        ' Writes stores to $8001, $9FFF, $A000 and $8002 at offsets 6020, 6023, 6026 and 6029,
        ' after two EA bytes at 601E-601F.
        Put(p, &H601E, "EA EA 8D 01 80 8D FF 9F 8D 00 A0 8D 02 80")
        ' Each mapper's first entry matches differently. "/01" adds $8001 only, "-" takes every
        ' address from $8000 up to $9FFF but not $A000, and "***0" takes any address whose last
        ' hex digit is 0.
        For Each c In {(18, "$8000/01:BK P-8000", {"00600D|$8000", "006020|$8001", "007FF9|$8000"}),
                       (1, "$8000-:BANK CONTROL", {"00600D|$8000", "006020|$8001", "006023|$9FFF", "006029|$8002", "007FF9|$8000"}),
                       (16, "$***0:BANK CHR-0000", {"001FFF|$AD40", "006007|$2000", "00600D|$8000", "006026|$A000", "007FF9|$8000"})}
            UI.Drop(f, Nes("bank.nes", c.Item1, p))
            Assert.Equal(c.Item2, f.CmbBox_BANK.Text)
            Assert.Equal(c.Item3, Search(f, f.RadioButton_バンクアドレス))
        Next
        ' A mapper without a list takes the range from the two boxes.
        UI.Drop(f, Nes("bank.nes", 0, p))
        Assert.False(f.CmbBox_BANK.Visible)
        f.TextBox_バンクアドレス_開.Text = "2000"
        f.TextBox_バンクアドレス_終.Text = "2007"
        Assert.Equal({"006007|$2000"}, Search(f, f.RadioButton_バンクアドレス))
    End Sub

    <Fact>
    Public Sub OpcodePatternSearchMatchesBytesAtTheGivenGaps()
        Dim f = Loaded()
        f.TextBox_コード3行_1行.Text = "A9"
        f.TextBox_コード3行_2行.Text = "8D"
        ' Each gap counts bytes from the previous pattern byte: A9 at 6005, 8D two later at 6007,
        ' and 20 three after that at 600A.
        f.NumericUpDown_コード3行_1行.Value = 2
        f.TextBox_コード3行_3行.Text = "20"
        f.NumericUpDown_コード3行_2行.Value = 3
        Assert.Equal({"006005|OPcode3行"}, Search(f, f.RadioButton_コード3行))
        ' Without a third byte the first two alone are matched.
        f.TextBox_コード3行_3行.Text = ""
        Assert.Equal({"006005|OPcode3行"}, Search(f, f.RadioButton_コード3行))
        f.TextBox_コード3行_2行.Text = ""
        ' UI.WithModal returns one string per window seen; only the text before the first | is
        ' compared.
        Assert.Equal({"入力エラー:1行目または2行目のオペコードを入力してください。"},
                     UI.WithModal(Sub() f.Button_ROM検索.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK)).Select(Function(s) s.Split("|"c)(0)))
    End Sub

    <Fact>
    Public Sub CallSearchListsJsrAndJmpTargetsPer4KBlock()
        Dim f = Main()
        Dirty = True
        Dim p = Prg()
        ' A second JSR C000 at offset 6030 makes the target appear twice for the duplicate check.
        Put(p, &H6030, "20 00 C0")
        UI.Drop(f, Nes("calls.nes", 4, p))
        f.NumericUpDown_CALL別1000単位.Value = 6
        f.ComboBox_CALL別1000単位.SelectedIndex = 0
        f.CheckBox_CALL別1000単位_重複.Checked = False
        ' Every byte is scanned, not just instruction starts. The 20 at 6009 is the high operand
        ' byte of STA $2000 at 6007, and it is read with 20 00 as target 0020.
        Assert.Equal({"006009|0020", "00600A|C000", "006030|C000"}, Search(f, f.RadioButton_CALL別1000単位))
        ' Each target once.
        f.CheckBox_CALL別1000単位_重複.Checked = True
        Assert.Equal({"006009|0020", "00600A|C000"}, Search(f, f.RadioButton_CALL別1000単位))
        ' Index 1 finds the JMP at 6010 to E010. Block 5 holds no JMP, hence なし.
        f.ComboBox_CALL別1000単位.SelectedIndex = 1
        Assert.Equal({"006010|E010"}, Search(f, f.RadioButton_CALL別1000単位))
        f.NumericUpDown_CALL別1000単位.Value = 5
        Assert.Equal({"なし|JMP"}, Search(f, f.RadioButton_CALL別1000単位))
    End Sub

    <Fact>
    Public Sub OpcodeOperandSearchInABlockOrEverywhere()
        Dim f = Loaded()
        f.TextBox_オペコード.Text = "8D"
        f.TextBox_オペランド.Text = "2000"
        f.CheckBox_コードランド_ALL.Checked = True
        Assert.Equal({"006007|8D:2000"}, Search(f, f.RadioButton_コードランド))
        ' Limiting the search to block 5 loses the $2000 store, which lies at 6007 in block 6.
        f.CheckBox_コードランド_1000h.Checked = True
        f.NumericUpDown_コードランド_1000h.Value = 5
        Assert.Equal({"なし|8D:2000"}, Search(f, f.RadioButton_コードランド))
        ' An operand alone of three or more digits is an address, low byte first.
        f.NumericUpDown_コードランド_1000h.Value = 6
        f.TextBox_オペコード.Text = ""
        ' C000 is looked for as 00 C0 and found at 600B, the operand of the JSR at 600A.
        f.TextBox_オペランド.Text = "C000"
        Assert.Equal({"00600B|C000"}, Search(f, f.RadioButton_コードランド))
        ' An opcode with one operand byte.
        f.TextBox_オペコード.Text = "A2"
        f.TextBox_オペランド.Text = "FF"
        Assert.Equal({"006002|A2:FF"}, Search(f, f.RadioButton_コードランド))
    End Sub

    <Fact>
    Public Sub DoubleClickedHitJumpsToItsCpuAddress()
        Dim f = Loaded()
        f.ComboBox_io.SelectedIndex = 0
        Search(f, f.RadioButton_IOポート)
        f.TabControl1.SelectedIndex = 0
        f.ListView_ROMアドレス検索.Items(0).Selected = True
        ' Yes answers the jump prompt. The first line of its text names list 4 and $E007.
        Dim seen = UI.WithModal(Sub() UI.Raise(f.ListView_ROMアドレス検索, "DoubleClick", EventArgs.Empty), AddressOf Yes)
        Assert.Equal("リスト切替:リスト4にジャンプ先の「$E007」があります。", seen.Single().Split(ChrW(13))(0))
        Assert.Equal(3, f.TabControl1.SelectedIndex)
        Assert.Equal("E007", Selected(f.ListView_リスト4_アセンブラ表示))
    End Sub

End Class
