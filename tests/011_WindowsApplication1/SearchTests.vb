Imports Xunit

''' <summary>
''' Results are read as offset|label rows. Tests that search more than once tick CheckBox_検索毎にクリア so
''' that each read holds one search.
''' </summary>
Public Class SearchTests

    Private Shared Function Hits(form As WindowsApplication1.Form1) As List(Of String)
        Return Rows(form.ListView_ROMアドレス検索)
    End Function

    <Fact>
    Public Sub RomSearchFindsPortsBankWritesTargetsCodesAndPatterns()
        Dim form = Listed(Save(Image(8192, 0, Program), "search.sms"))
        form.CheckBox_検索毎にクリア.Checked = True

        ' I/O port: "BE :VDP-DATA".
        form.RadioButton_レジスタ.Checked = True
        ' Only the write at 000008, OUT (#$BE),A, matches; the IN at 000A reads another port.
        form.ComboBox_レジスタ.SelectedIndex = 9
        form.Button_ROM検索.PerformClick()
        Assert.Equal({"000008|$BE-W"}, Hits(form))
        ' OTIR, by its Z80 name.
        form.ComboBox_レジスタ.SelectedIndex = 55
        Assert.Equal("OTIR", form.ComboBox_レジスタ.Text)
        ' OTIR is found by its bytes ED B3 at 000024 and reported by its second byte.
        form.Button_ROM検索.PerformClick()
        Assert.Equal({"000024|$B3"}, Hits(form))

        ' Bank register writes and reads.
        form.RadioButton_セガバンク.Checked = True
        form.ComboBox_セガバンク.SelectedIndex = 0
        form.Button_ROM検索.PerformClick()
        ' The write to $FFFF at 000002 is the hit for index 0. Index 2 finds nothing in Program,
        ' so the なし row carries its label.
        Assert.Equal({"000002|B-8000-W"}, Hits(form))
        form.ComboBox_セガバンク.SelectedIndex = 2
        form.Button_ROM検索.PerformClick()
        Assert.Equal({"なし|B-4000-W"}, Hits(form))

        ' CALL targets in the 4K block 0.
        form.RadioButton_CALL別1000単位.Checked = True
        form.ComboBox_CALL別1000単位.SelectedIndex = 0
        form.NumericUpDown_CALL別1000単位.Value = 0
        form.Button_ROM検索.PerformClick()
        ' Only CALL counts here: JP PE and JR at 000F and 0012 also target 0030 but are not
        ' listed.
        Assert.Equal({"00000C|CALL 0030"}, Hits(form))

        ' Opcode with a 16-bit operand, and a single byte.
        form.RadioButton_コードデータ.Checked = True
        form.CheckBox_コードデータ_ALL.Checked = True
        form.TextBox_コードデータ_OP.Text = "EA"
        ' The operand 0030 is matched low byte first against the 30 00 that follows EA at 00000F.
        form.TextBox_コードデータ_DATA.Text = "0030"
        form.Button_ROM検索.PerformClick()
        Assert.Equal({"00000F|EA:0030"}, Hits(form))
        form.TextBox_コードデータ_OP.Text = ""
        form.TextBox_コードデータ_DATA.Text = "C9"
        ' With no opcode, the search asks before going on. After Yes, the single byte C9 is found
        ' at 000030.
        UI.WithModal(Sub() form.Button_ROM検索.PerformClick(), Sub(f) UI.Answer(f, DialogResult.Yes))
        Assert.Equal({"000030|C9"}, Hits(form))

        ' Pattern: ED, then B3 one byte on.
        form.RadioButton_コード3行.Checked = True
        form.TextBox_コード3行_1行.Text = "ED"
        form.TextBox_コード3行_2行.Text = "B3"
        form.NumericUpDown_コード3行_1行.Value = 1
        ' ED at n with B3 at n + 1 matches only OTIR at 000024. The ED 78 and ED 43 at 0026 and
        ' 0028 fail on the second byte.
        form.Button_ROM検索.PerformClick()
        Assert.Equal({"000024|OPcode3行"}, Hits(form))

        form.Button_ROM検索_クリア.PerformClick()
        Assert.Empty(Hits(form))
        form.Close()
    End Sub

    <Fact>
    Public Sub CallSearchWithoutDuplicatesListsATargetOnce()
        ' This adds a second CALL $0030 at $40. With the duplicate box ticked, only the first, at
        ' 00000C, is listed.
        Dim form = Listed(Save(Image(8192, 0, Program, &H40, New Byte() {&HCD, &H30, 0}), "twice.sms"))
        form.CheckBox_検索毎にクリア.Checked = True
        form.RadioButton_CALL別1000単位.Checked = True
        form.ComboBox_CALL別1000単位.SelectedIndex = 0
        form.NumericUpDown_CALL別1000単位.Value = 0
        form.CheckBox_CALL別1000単位_重複.Checked = True
        form.Button_ROM検索.PerformClick()
        Assert.Equal({"00000C|CALL 0030"}, Hits(form))
        form.Close()
    End Sub

    <Fact>
    Public Sub CodeSearchWithoutAnOperandOnlyWarns()
        Dim form = Listed(Save(Image(8192, 0, Program), "search.sms"))
        form.RadioButton_コードデータ.Checked = True
        form.TextBox_コードデータ_DATA.Text = ""
        ' An empty operand only warns; the shown text takes the form title:message|buttons.
        Dim shown = UI.WithModal(Sub() form.Button_ROM検索.PerformClick(), Sub(f) UI.Answer(f, DialogResult.OK))
        Assert.Equal({"入力エラー:オペランドを入力してください。|OK"}, shown)
        form.Close()
    End Sub

    <Fact>
    Public Sub DoubleClickedHitJumpsToTheListHoldingIt()
        Dim form = WindowsApplication1.My.MyProject.Forms.Form1
        form.Show()
        ' This is a 64 KB .sg image with 3E 07 at $8010. The hit is found in list 3, tab index 2,
        ' which shows the offset as $8010.
        UI.Drop(form, Save(Image(65536, &H8010, New Byte() {&H3E, 7}), "jump.sg"))
        form.Button_アセンブラ表示.PerformClick()
        form.RadioButton_コードデータ.Checked = True
        form.TextBox_コードデータ_OP.Text = "3E"
        form.TextBox_コードデータ_DATA.Text = "07"
        form.Button_ROM検索.PerformClick()
        Assert.Equal({"008010|3E:07"}, Hits(form))

        form.ListView_ROMアドレス検索.Items(0).Selected = True
        Dim shown = UI.WithModal(Sub() UI.Raise(form.ListView_ROMアドレス検索, "DoubleClick", EventArgs.Empty), Sub(f) UI.Answer(f, DialogResult.Yes))
        Assert.Equal("リスト切替:リスト3にジャンプ先の「$8010」があります。" & vbCr & "リスト3に切り替えますか？", shown.Single().Split("|"c)(0))
        Assert.Equal(2, form.TabControl1.SelectedIndex)
        Assert.Equal("8010", form.ListView_リスト3_アセンブラ表示.SelectedItems(0).Text)
        form.Close()
    End Sub

    <Fact>
    Public Sub SourceSearchesFindTheCallJpAndJrToARow()
        Dim form = Listed(Save(Image(8192, 0, Program), "sources.sms"))
        form.CheckBox_検索毎にクリア.Checked = True
        Dim list = form.ListView_リスト1_アセンブラ表示
        Pick(list, "0030")

        form.ToolStripMenuItem_JSR_1.PerformClick()
        Assert.Equal({"00000C|CALL:0030"}, Hits(form))
        ' JP PE,$0030 is a JP source too.
        form.ToolStripMenuItem_JMP_1.PerformClick()
        Assert.Equal({"00000F|JP:0030"}, Hits(form))
        form.ToolStripMenuItem_分岐_1.PerformClick()
        ' JR $0030 at 000012 counts as a branch source.
        Assert.Equal({"000012|JR:0030"}, Hits(form))
        ' A source search leaves the results panel open, with its button reading <<< 検索.
        Assert.Equal("<<< 検索", form.Button_検索表示非表示.Text)

        Pick(list, "0014")
        form.ToolStripMenuItem_分岐_1.PerformClick()
        ' JR NZ,$0014 jumps to itself, so the row is its own source.
        Assert.Equal({"000014|JR:0014"}, Hits(form))
        Pick(list, "0000")
        ' No CALL targets 0000, so a message is shown in place of hits.
        Dim shown = UI.WithModal(Sub() form.ToolStripMenuItem_JSR_1.PerformClick(), Sub(f) UI.Answer(f, DialogResult.OK))
        Assert.Equal({"CALL元検索:「$0000」のCALL元はありません。|OK"}, shown)
        form.Close()
    End Sub

End Class
