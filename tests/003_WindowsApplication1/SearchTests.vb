Imports Xunit

Public Class SearchTests

    ''' <summary>
    ''' Found reads the result list as "address|label" rows for comparing with the expected arrays.
    ''' </summary>
    Private Shared Function Found(f As Global.WindowsApplication1.Form1) As List(Of String)
        Return Rows(f.ListView_ROMアドレス検索)
    End Function

    <Fact>
    Public Sub RomSearchFindsPortsCodesCallsAndOperands()
        Dim f = Listed()
        f.RadioButton_IOポート.Checked = True
        f.ComboBox_io.SelectedIndex = 8
        f.Button_ROM検索.PerformClick()
        ' Listed checks CheckBox_検索毎にクリア, so each search replaces the rows rather than adding to
        ' them.
        Assert.Equal({"000200|F4-W", "000219|F4-W", "000225|F4-W"}, Found(f))
        f.ComboBox_io.SelectedIndex = 9
        f.Button_ROM検索.PerformClick()
        Assert.Equal({"000203|F4-R"}, Found(f))

        f.RadioButton_コード3行.Checked = True
        f.TextBox_コード3行_1行.Text = "8F"
        f.TextBox_コード3行_2行.Text = "F4"
        f.NumericUpDown_コード3行_1行.Value = 2
        f.Button_ROM検索.PerformClick()
        ' In the demo memory 8F occurs only at $0200, the MOV $F4,#$AA whose third byte is F4, so
        ' that is the single hit.
        Assert.Equal({"000200|OPcode3行"}, Found(f))

        f.RadioButton_CALL別1000単位.Checked = True
        f.ComboBox_CALL別1000単位.SelectedIndex = 0
        f.NumericUpDown_CALL別1000単位.Value = 0
        f.CheckBox_CALL別1000単位_重複.Checked = True
        f.Button_ROM検索.PerformClick()
        ' With 重複 checked a repeated target is listed once: the CALL $0210 at $0300 drops out
        ' after the one at $0205, while $0FFD, the last CALL that fits block 0, still appears.
        Assert.Equal({"000205|CALL $0210", "000FFD|CALL $0200"}, Found(f))

        f.RadioButton_コードランド.Checked = True
        f.CheckBox_コードランド_ALL.Checked = True
        f.TextBox_オペコード.Text = "3F"
        f.TextBox_オペランド.Text = "0210"
        f.Button_ROM検索.PerformClick()
        Assert.Equal({"000205|3F:0210", "000300|3F:0210"}, Found(f))
    End Sub

    <Fact>
    Public Sub RomSearchRules()
        Dim f = Listed()
        ' Without de-duplication every CALL of the block is listed; JMP covers both opcodes.
        f.RadioButton_CALL別1000単位.Checked = True
        f.ComboBox_CALL別1000単位.SelectedIndex = 0
        f.NumericUpDown_CALL別1000単位.Value = 0
        f.CheckBox_CALL別1000単位_重複.Checked = False
        f.Button_ROM検索.PerformClick()
        ' Block 0 here ends at $0FFF, so the CALL opcode that Dump leaves at $FFFE is never
        ' listed.
        Assert.Equal({"000205|CALL $0210", "000300|CALL $0210", "000FFD|CALL $0200"}, Found(f))
        f.ComboBox_CALL別1000単位.SelectedIndex = 1
        f.Button_ROM検索.PerformClick()
        ' The JMP $0200 at $020D and the indexed JMP [$1234+X] at $0220 are both listed, the
        ' second under its base address.
        Assert.Equal({"00020D|JMP $0200", "000220|JMP $1234"}, Found(f))
        f.NumericUpDown_CALL別1000単位.Value = 1
        f.Button_ROM検索.PerformClick()
        ' Block 1 holds no JMP, and an empty search gives one なし row naming the kind searched.
        Assert.Equal({"なし|JMP"}, Found(f))

        ' Ports that are never read give the empty result; a lone byte is looked up in one block.
        f.RadioButton_IOポート.Checked = True
        f.ComboBox_io.SelectedIndex = 3
        f.Button_ROM検索.PerformClick()
        Assert.Equal({"なし|F1-R"}, Found(f))
        f.RadioButton_コードランド.Checked = True
        f.CheckBox_コードランド_1000h.Checked = True
        f.NumericUpDown_コードランド_1000h.Value = 0
        f.TextBox_オペコード.Text = ""
        f.TextBox_オペランド.Text = "A0"
        f.Button_ROM検索.PerformClick()
        ' A0 is the high operand byte of both MOV1 instructions at $0228 and $022B, so the hits
        ' fall two bytes into each, at $022A and $022D.
        Assert.Equal({"00022A|A0", "00022D|A0"}, Found(f))

        ' Missing input is reported.
        f.RadioButton_コード3行.Checked = True
        f.TextBox_コード3行_2行.Text = ""
        Dim seen = UI.WithModal(Sub() f.Button_ROM検索.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK))
        ' Only the part before the first "|" of each captured message is compared.
        Assert.Equal({"入力エラー:1行目または2行目のオペコードを入力してください。"}, seen.Select(Function(s) s.Split("|"c)(0)))
    End Sub

    <Fact>
    Public Sub ResultJumpsClearsAndPanelToggles()
        Dim f = Listed()
        f.RadioButton_コードランド.Checked = True
        f.CheckBox_コードランド_ALL.Checked = True
        f.TextBox_オペコード.Text = "3F"
        f.TextBox_オペランド.Text = "0210"
        f.Button_ROM検索.PerformClick()
        f.ListView_ROMアドレス検索.Items(1).Selected = True
        UI.Raise(f.ListView_ROMアドレス検索, "DoubleClick", EventArgs.Empty)
        ' Item 1 is the hit at $0300, so the double click moves the selection in list 1 to that
        ' row.
        Assert.Equal("0300", f.ListView_リスト1_アセンブラ表示.SelectedItems(0).Text)

        f.Button_ROM検索_クリア.PerformClick()
        Assert.Empty(Found(f))

        ' The form is shared between tests, so the panel may start open or closed; the expected
        ' text and widths follow from the state read here.
        Dim wide = f.Button_検索表示非表示.Text = "<< 検索"
        f.Button_検索表示非表示.PerformClick()
        Assert.Equal(If(wide, "検索 >>", "<< 検索"), f.Button_検索表示非表示.Text)
        Assert.Equal(If(wide, 450, 630), f.Width)
        f.Button_検索表示非表示.PerformClick()
        Assert.Equal(If(wide, 630, 450), f.Width)
    End Sub

    <Fact>
    Public Sub ContextFindsCallJumpAndBranchSources()
        Dim f = Listed()
        Pick(f, "0210")
        f.ToolStripMenuItem_JSR_1.PerformClick()
        ' Both CALL $0210 sites are found from the context menu, as by the block search without
        ' 重複.
        Assert.Equal({"000205|CALL $0210", "000300|CALL $0210"}, Found(f))
        Assert.Equal("<< 検索", f.Button_検索表示非表示.Text)

        Pick(f, "0200")
        f.ToolStripMenuItem_JMP_1.PerformClick()
        Assert.Equal({"00020D|JMP $0200"}, Found(f))
        f.ToolStripMenuItem_分岐_1.PerformClick()
        ' The CBNE at $020A branches to $0200: its next address $020D plus the offset F3 (-13)
        ' gives $0200.
        Assert.Equal({"00020A|分岐:0200"}, Found(f))
    End Sub

    <Fact>
    Public Sub BranchSourceSearchCoversEveryRelativeForm()
        Dim f = Listed()
        Pick(f, "0208")
        f.ToolStripMenuItem_分岐_1.PerformClick()
        ' The DBNZ at $0208 has offset FE (-2), so from its next address $020A it loops back to
        ' itself.
        Assert.Equal({"000208|分岐:0208"}, Found(f))
        Pick(f, "0228")
        f.ToolStripMenuItem_分岐_1.PerformClick()
        ' The BRA at $0223 has offset 03, added to its next address $0225.
        Assert.Equal({"000223|分岐:0228"}, Found(f))
        Pick(f, "022E")
        f.ToolStripMenuItem_分岐_1.PerformClick()
        ' The three-byte BBS at $0225 has offset 06, added to its next address $0228.
        Assert.Equal({"000225|分岐:022E"}, Found(f))

        Pick(f, "0217")
        ' MOV A,#$12 at $0217 is never called, so a message box is raised instead of result rows.
        Dim seen = UI.WithModal(Sub() f.ToolStripMenuItem_JSR_1.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK))
        Assert.Equal({"CALL元検索:「$0217」のCALL元はありません。"}, seen.Select(Function(s) s.Split("|"c)(0)))
    End Sub

End Class
