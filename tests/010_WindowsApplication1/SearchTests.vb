Imports Xunit
Imports WindowsApplication1

''' <summary>
''' Every test here drives the one Form1 instance that Main returns, so a control value set in one
''' test stays set until another test changes it.
''' </summary>
Public Class SearchTests

    Private Shared Function Opened() As Form1
        Main.Show()
        UI.Drop(Main, Write("search.pce", Image()))
        Return Main
    End Function

    ''' <summary>
    ''' The clear button is clicked before the search so that Found() reads only this search's rows.
    ''' The mode is checked after the clear, so the search runs in that mode.
    ''' </summary>
    Private Shared Function Search(mode As RadioButton) As List(Of String)
        Main.Button_ROM検索_クリア.PerformClick()
        mode.Checked = True
        Main.Button_ROM検索.PerformClick()
        Return Found()
    End Function

    ''' <summary>
    ''' This clears the results in the same way, but the menu item starts the search itself and
    ''' takes its address from the row picked beforehand.
    ''' </summary>
    Private Shared Function Sources(item As ToolStripMenuItem) As List(Of String)
        Main.Button_ROM検索_クリア.PerformClick()
        item.PerformClick()
        Return Found()
    End Function

    <Fact>
    Public Sub RegisterSearchFindsAbsoluteIndexedAndTstAccesses()
        Dim f = Opened()
        f.ComboBox_PSG等.SelectedIndex = 24
        Assert.Equal({"00024|$1000", "02021|$1000"}, Search(f.RadioButton_PSG等))
        f.ComboBox_PSG等.SelectedIndex = 10
        Assert.Equal({"00020|$0800", "02007|$0800"}, Search(f.RadioButton_PSG等))
        ' An "ALL" entry takes every register of its device.
        f.ComboBox_PSG等.SelectedIndex = 9
        Assert.Equal({"0000E|$0402", "0200E|$0402"}, Search(f.RadioButton_PSG等))
        ' Index 5 yields exactly the rows of the ALL entry at index 9.
        f.ComboBox_PSG等.SelectedIndex = 5
        Assert.Equal({"0000E|$0402", "0200E|$0402"}, Search(f.RadioButton_PSG等))
        ' With no match the list is not left empty: it gets one なし row labelled with what was
        ' searched for, here A-CARD.
        f.ComboBox_PSG等.SelectedIndex = 29
        Assert.Equal({"なし|A-CARD"}, Search(f.RadioButton_PSG等))
    End Sub

    <Fact>
    Public Sub BankSwitchSearchTakesOneMprAndDirection()
        Dim f = Opened()
        ' MPR entries come in write/read pairs, with index = 2 × MPR for a write and 2 × MPR + 1
        ' for a read. So 0 is MPR0-W, 4 is MPR2-W, and 15 = 2 × 7 + 1 is MPR7-R.
        f.CmbBox_MPR.SelectedIndex = 0
        Assert.Equal({"00003|MPR0-W"}, Search(f.RadioButton_MPR))
        f.CmbBox_MPR.SelectedIndex = 15
        Assert.Equal({"0203F|MPR7-R"}, Search(f.RadioButton_MPR))
        f.CmbBox_MPR.SelectedIndex = 4
        Assert.Equal({"02052|MPR2-W"}, Search(f.RadioButton_MPR))
    End Sub

    <Fact>
    Public Sub OpcodePatternSearchCountsTheGaps()
        Dim f = Opened()
        f.TextBox_コード3行_1行.Text = "A9"
        f.TextBox_コード3行_2行.Text = "53"
        f.TextBox_コード3行_3行.Text = ""
        ' The gap is the distance from the first byte to the second. A9 at offset 1 matches
        ' because offset 1 + 2 = 3 holds the 53 of the 53 01 row. The empty third box drops the
        ' third byte from the pattern.
        f.NumericUpDown_コード3行_1行.Value = 2
        Assert.Equal({"000001|OPcode3行", "002050|OPcode3行", "002054|OPcode3行"}, Search(f.RadioButton_コード3行))
        ' The third byte is counted from the second.
        f.TextBox_コード3行_3行.Text = "1A"
        ' With both gaps at 2, the pattern is A9 at n, 53 at n + 2 and 1A at n + 4.
        f.NumericUpDown_コード3行_2行.Value = 2
        Assert.Equal({"002054|OPcode3行"}, Search(f.RadioButton_コード3行))
    End Sub

    <Fact>
    Public Sub CallSearchListsTargetsInOne4KbBlock()
        Dim f = Opened()
        f.ComboBox_CALL別1000単位.SelectedIndex = 1
        f.NumericUpDown_CALL別1000単位.Value = 0
        Assert.Equal({"000017|E000"}, Search(f.RadioButton_CALL別1000単位))
        f.NumericUpDown_CALL別1000単位.Value = 2
        ' Block 2 holds no JMP target, so the single なし row names the instruction searched for.
        Assert.Equal({"なし|JMP"}, Search(f.RadioButton_CALL別1000単位))
        ' Each target once: $0000 is no repeat of the one found at offset 000000.
        Dim b = Banks(1)
        ' These bytes are two JSRs: 20 34 12 at offset 0 and 20 00 00 at offset 3. Their operands
        ' are read low byte first, giving targets $1234 and $0000.
        b(0) = &H20 : b(1) = &H34 : b(2) = &H12 : b(3) = &H20 : b(4) = 0 : b(5) = 0
        UI.Drop(f, Write("targets.pce", b))
        f.ComboBox_CALL別1000単位.SelectedIndex = 0
        f.NumericUpDown_CALL別1000単位.Value = 0
        Assert.Equal({"000000|1234", "000003|0000"}, Search(f.RadioButton_CALL別1000単位))
    End Sub

    <Fact>
    Public Sub OpcodeAndOperandSearchMatchesTheBytes()
        Dim f = Opened()
        f.TextBox_オペコード.Text = "8D"
        f.TextBox_オペランド.Text = "0402"
        Assert.Equal({"00000E|8D:0402"}, Search(f.RadioButton_コードランド))
        f.TextBox_オペコード.Text = "53"
        ' A one-digit operand is compared as the byte 01, which the 53 01 row at 000003 holds.
        f.TextBox_オペランド.Text = "1"
        Assert.Equal({"000003|53:01"}, Search(f.RadioButton_コードランド))
        ' An empty operand stops the search with an input-error message instead of running it.
        f.TextBox_オペランド.Text = ""
        Dim seen = Modal(Sub() Search(f.RadioButton_コードランド), Sub(d) UI.Answer(d, DialogResult.OK))
        Assert.StartsWith("入力エラー:オペランドを入力してください。", seen.Single())
    End Sub

    <Fact>
    Public Sub DoubleClickOnAResultJumpsToItsLine()
        ' A result maps to the first list whose bank holds it, so every list is built.
        Dim f = Listed(all:=True)
        f.ComboBox_PSG等.SelectedIndex = 24
        Search(f.RadioButton_PSG等)
        ' List 6 shows offset $00000 as $E000, so hit 00024 appears there as $E024. Switching to
        ' that list has to be confirmed.
        f.ListView_ROMアドレス検索.Items(0).Selected = True
        Dim seen = Modal(Sub() UI.Raise(f.ListView_ROMアドレス検索, "DoubleClick", EventArgs.Empty), Sub(d) UI.Answer(d, DialogResult.Yes))
        Assert.StartsWith("リスト切替:リスト6にジャンプ先の「$E024」があります。", seen.Single())
        Assert.Equal("E024", f.ListView_リスト6_アセンブラ表示.SelectedItems(0).Text)
        ' A result inside the current list needs no question.
        f.TabControl1.SelectedIndex = 0
        f.ListView_ROMアドレス検索.SelectedItems.Clear()
        f.ListView_ROMアドレス検索.Items(1).Selected = True
        UI.Raise(f.ListView_ROMアドレス検索, "DoubleClick", EventArgs.Empty)
        Assert.Equal("4021", f.ListView_リスト1_アセンブラ表示.SelectedItems(0).Text)
    End Sub

    <Fact>
    Public Sub SourceSearchFindsCallsJumpsAndBranchesToTheLine()
        Dim f = Listed()
        ' E020 is the target of the JSR at offset 000014, and the hit names the kind of
        ' instruction and the target.
        Pick("E020")
        Assert.Equal({"000014|JSR:E020"}, Sources(f.ToolStripMenuItem_JSR_1))
        Pick("E000")
        Assert.Equal({"000017|JMP:E000"}, Sources(f.ToolStripMenuItem_JMP_1))
        Pick("E017")
        ' Every byte is tried as an opcode, so operand bytes that read as a branch count too.
        Assert.Equal({"000011|分岐:E017", "000012|分岐:E017"}, Sources(f.ToolStripMenuItem_分岐_1))
        ' In list 1 the line's address maps to the ROM through that list's bank ($4037 is $2037).
        Pick("4037", 0)
        Assert.Equal({"002035|分岐:4037", "002037|分岐:4037"}, Sources(f.ToolStripMenuItem_分岐_1))
        ' +n searches for the address n bytes into the line, offered only within it.
        Pick("E005")
        Assert.Equal("＋6 [E00B]", f.ToolStripMenuItem_JSR_7.Text)
        Assert.Equal({"000028|JSR:E00B"}, Sources(f.ToolStripMenuItem_JSR_7))
        ' E003 is the two-byte 53 01 row, so +2 would fall past it and that item is disabled.
        ' Meanwhile +1 searches $E004 and finds nothing.
        Pick("E003")
        Assert.False(f.ToolStripMenuItem_JSR_3.Enabled)
        Dim seen = Modal(Sub() Sources(f.ToolStripMenuItem_JMP_2), Sub(d) UI.Answer(d, DialogResult.OK))
        Assert.StartsWith("JMP元検索:「$E004」のJMP元はありません。", seen.Single())
    End Sub

    <Fact>
    Public Sub ListSearchFindsExactColumnText()
        Dim f = Listed()
        Pick("E001")
        f.TSM_リスト内検索.PerformClick()
        ' リスト内検索 is the My.Forms default instance, so this reads the window that the menu click
        ' opened. The Close at the end lets the next access create a new one.
        Dim search = Global.WindowsApplication1.My.MyProject.Forms.リスト内検索
        Assert.Equal("A9 FF", search.TextBox_OPOR.Text)
        f.Button_ROM検索_クリア.PerformClick()
        search.RB_MNEM1.Checked = True
        search.Button_検索.PerformClick()
        Assert.Equal({"000001|LDA", "000024|LDA"}, Found())
        f.Button_ROM検索_クリア.PerformClick()
        ' The bytes column is matched as the exact text 53 01.
        search.TextBox_OPOR.Text = "53 01"
        search.Button_検索.PerformClick()
        Assert.Equal({"000003|53 01"}, Found())
        search.Close()
    End Sub

End Class
