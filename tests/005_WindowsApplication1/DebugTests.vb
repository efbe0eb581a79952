Imports System.IO
Imports System.Text
Imports Xunit
Imports WindowsApplication1

Public Class DebugTests

    ''' <summary>The debugger window, cleared, over disk.fds with DEBUG ($9000) loaded into list 2.</summary>
    Private Shared Function Debugger(Optional withDebugFile As Boolean = False) As デバッグ
        Dim f = Disk()
        If withDebugFile Then
            ' Loading ROM entry 7 into the listing replaces it, so Dirty makes the next Listed
            ' rebuild the demo.
            Dirty = True
            f.CmbBox_ROM.SelectedIndex = 7
            f.Button_アセンブラ表示.PerformClick()
        End If
        f.ToolStripMenuItem_デバッグ.PerformClick()
        Dim d = Global.WindowsApplication1.My.MyProject.Forms.デバッグ
        ' The デバッグ window is a shared default instance, so each test starts it from a cleared
        ' state.
        ClearAll(d)
        Return d
    End Function

    ''' <summary>Clicks 全クリア in one list update: Mono lays the memory list out again at each of
    ''' its 1536 rows, which took some 20 seconds a click.</summary>
    Private Shared Sub ClearAll(d As デバッグ)
        d.ListView_memory.BeginUpdate()
        d.ToolStripMenuItem_全クリア.PerformClick()
        d.ListView_memory.EndUpdate()
    End Sub

    ''' <summary>Next row, A, X, Y, S and P.</summary>
    Private Shared Function State(d As デバッグ) As String
        Dim f = Main()
        ' The selected row of the active list is the instruction about to run, so State reads as
        ' PC followed by A, X, Y, S and P.
        Return String.Join(" ", Selected(f.リスト(f.TabControl1.SelectedIndex)), d.TextBox_A_reg.Text, d.TextBox_X_reg.Text,
                           d.TextBox_Y_reg.Text, d.TextBox_STACK.Text, d.TextBox_P_reg.Text)
    End Function

    Private Shared Function Memory(d As デバッグ, address As Integer) As String
        ' Each memory row holds 16 bytes after its address column: $1FF is row 31, subitem 16.
        Return d.ListView_memory.Items(address \ 16).SubItems(address Mod 16 + 1).Text
    End Function

    Private Shared Sub Steps(d As デバッグ, count As String)
        d.TextBox_ステップ.Text = count
        d.Button_ステップ.PerformClick()
    End Sub

    <Fact>
    Public Sub StepsFromTheResetVectorThroughJsrAndTheBios()
        Dim d = Debugger()
        Dim f = Main()
        d.ComboBox_デバッグ.SelectedIndex = 1
        d.Button_デバグ.PerformClick()
        Assert.Equal("6000 00 00 00 FF 24", State(d))
        Assert.True(d.Button_ステップ.Enabled)

        Steps(d, "16")
        Assert.Equal("6012 00 FF 00 FF 26", State(d))
        ' Sixteen steps reach $6012, and the byte at $0001 now holds 90.
        Assert.Equal("90", Memory(d, 1))
        Dim log = Rows(d.ListView_デバッグログ)
        Assert.Equal("6000|SEI |I = 1|00|00|00|FF|00100100[24]", log(0))
        Assert.Equal("6004|STA $2000|$10 -> $2000|10|00|00|FF|00100100[24]", log(3))
        ' A store to $2000 adds a note row after the instruction, with - in every other column; it
        ' counts among the log rows.
        Assert.Equal("-|-|b7-0:VBL On NMI dis|-|-|-|-|-", log(4))
        ' JSR pushes two bytes, so S falls from FF to FD; the RTS at E1FA brings it back to FF.
        Assert.Equal("600A|JSR $6020|$6020|10|FF|00|FD|10100100[A4]", log(13))
        Assert.Equal("600D|JSR $E1F8|$E1F8|90|FF|00|FD|10100100[A4]", log(18))
        Assert.Equal("E1FA|RTS ||00|FF|00|FF|00100110[26]", log(20))

        ' At most 100 steps run per click.
        Steps(d, "150")
        ' A count over 100 is cut to 100 and written back to the box.
        Assert.Equal("100", d.TextBox_ステップ.Text)
        Assert.Equal(log.Count + 100, d.ListView_デバッグログ.Items.Count)

        ' With no row selected, step, skip and NMI do nothing.
        f.ListView_リスト2_アセンブラ表示.SelectedItems.Clear()
        d.ComboBox_割込み.SelectedIndex = 1
        For Each b In {d.Button_ステップ, d.Button_スキップ, d.Button_割込み}
            b.PerformClick()
        Next
        ' No row was added for any of the three buttons.
        Assert.Equal(log.Count + 100, d.ListView_デバッグログ.Items.Count)
        d.Button_終了.PerformClick()
        ' 終了 ends the session and disables stepping.
        Assert.False(d.Button_ステップ.Enabled)
    End Sub

    <Fact>
    Public Sub EachInstructionGroupSetsRegistersFlagsAndMemory()
        Dim d = Debugger(True)
        Dim f = Main()
        Pick(f, "9000")
        d.ComboBox_デバッグ.SelectedIndex = 0
        d.Button_デバグ.PerformClick()
        ' Each entry is the state after one step; for example A = 80 sets N, turning P 20 into A0,
        ' and A = 00 with carry gives P 23 (Z and C).
        Dim expected = {
            "9001 00 00 00 FF 20", "9003 80 00 00 FF A0", "9004 00 00 00 FF 23", "9005 80 00 00 FF A0", "9006 80 00 00 FF A1",
            "9008 80 00 00 FF 23", "900A 80 00 00 FF A1", "900B 80 00 00 00 A1", "900C 80 00 00 00 23", "900E 80 FF 00 00 A1",
            "900F 80 FF 00 FF A1", "9011 50 FF 00 FF 21", "9013 E1 FF 00 FF A0", "9014 E1 FF 00 FF A1", "9016 50 FF 00 FF 21",
            "9018 A0 FF 00 FF E0", "901A A0 FF 00 FF 63", "901C A0 FF 00 FF 63", "901E A0 FF 00 FF E1", "9020 A1 FF 00 FF E1",
            "9023 A1 FF 00 FF E1", "9025 A1 FF 02 FF 61", "9028 A1 FF 02 FF E1", "902A A1 01 02 FF 61", "902C A1 01 02 FF E1",
            "902E 00 01 02 FF 63", "9030 00 01 02 FF 63", "9032 03 01 02 FF 61", "9034 03 01 02 FF 61", "9036 A1 01 02 FF E1",
            "9038 55 01 02 FF 61", "903A 55 01 01 FF 61", "903C 55 01 01 FF 61", "903D 55 01 01 FE 61", "903F 00 01 01 FE 63",
            "9040 55 01 01 FF 61", "9041 55 01 01 FE 61", "9042 55 01 01 FF 61", "9044 55 01 01 FF 61", "9048 55 01 01 FF 61",
            "9050 55 01 01 FD 61", "9051 55 02 01 FD 61", "904B 55 02 01 FF 61", "9058 55 02 01 FF 61", "9060 55 02 01 FF 61",
            "6020 55 02 01 FD 71"}
        Dim seen As New List(Of String)
        For i = 1 To expected.Length
            Steps(d, "1")
            seen.Add(State(d))
        Next
        Assert.Equal(expected, seen)
        Assert.Equal({"A1", "A1", "00", "03", "A1", "55"}, {Memory(d, &H10), Memory(d, &H300), Memory(d, &H20), Memory(d, &H21), Memory(d, &H300), Memory(d, &H301)})
        ' The last two review entries hold the return address 9061, high byte at $01FF and low at
        ' $01FE, which the later RTI returns to.
        Assert.Equal({"$01FF:90/PHB_H", "$01FE:61/PHB_L"}, d.ListBox_STACK_レビュー.Items.Cast(Of String).Skip(3))

        ' RTI after BRK returns to the byte after it.
        Pick(f, "6030")
        ' The selected row is moved to $6030 by hand, so the next step runs from there.
        Steps(d, "1")
        Assert.Equal("9061 55 02 01 FF 71", State(d))

        ' A store into ROM space stops the run with a message.
        Steps(d, "1")
        ' The store to ROM space stops the five-step run, and its message is answered Yes.
        Dim said = UI.WithModal(Sub() Steps(d, "5"), AddressOf Yes)
        Assert.Equal("転送エラー:データを転送することはできません。" & vbCrLf & "右クリックの「挿入/編集」で編集して下さい。" & vbCrLf & "アドレス：$6000 ← データ： $55", said.Single().Split("|"c)(0))
        ' The refused store is still logged, as the last row.
        Assert.Equal("9062|STA $6000|$55 -> $6000|55|02|01|FF|01110001[71]", Cells(d.ListView_デバッグログ.Items(d.ListView_デバッグログ.Items.Count - 1)))
    End Sub

    <Fact>
    Public Sub NmiInjectionPushesTheFrameAndRtiPullsIt()
        Dim d = Debugger()
        Dim f = Main()
        Pick(f, "6002")
        d.ComboBox_デバッグ.SelectedIndex = 0
        d.Button_デバグ.PerformClick()
        d.ComboBox_割込み.SelectedIndex = 1
        d.Button_割込み.PerformClick()
        ' NMI pushes PC high 60 and low 02, then P = 20, so S goes FF → FC; P gains I (24) and PC
        ' moves to $6030.
        Assert.Equal("6030 00 00 00 FC 24", State(d))
        Assert.Equal({"60", "02", "20"}, {Memory(d, &H1FF), Memory(d, &H1FE), Memory(d, &H1FD)})
        Steps(d, "1")
        ' One step runs the RTI, which pulls P and PC back: $6002, S = FF, P = 20.
        Assert.Equal("6002 00 00 00 FF 20", State(d))

        ' IRQ is refused while I is set.
        d.CBox_I_flag.SelectedIndex = 1
        d.ComboBox_割込み.SelectedIndex = 2
        Dim said = UI.WithModal(Sub() d.Button_割込み.PerformClick(), AddressOf Yes)
        Assert.Equal("IRQエラー:Iフラグが1なので割込みできません。", said.Single().Split("|"c)(0))
    End Sub

    <Fact>
    Public Sub MemoryEditWritesOneByteOrARangeAndChecksTheAddress()
        Dim d = Debugger()
        d.ComboBox_メモリ_ニーモック.SelectedIndex = 0
        d.TextBox_adrres1.Text = "12"
        d.TextBox_data.Text = "7F"
        d.Button_データ入力.PerformClick()
        Assert.Equal("7F", Memory(d, &H12))
        ' A short address is written back padded to four digits.
        Assert.Equal("0012", d.TextBox_adrres1.Text)

        d.CBox_連続.Checked = True
        d.TextBox_adrres1.Text = "00FE"
        d.TextBox_adrres2.Text = "0101"
        d.TextBox_data.Text = "AA"
        d.Button_データ入力.PerformClick()
        ' The range is inclusive: $FE, $FF, $100 and $101 get AA, while $FD and $102 stay 00.
        Assert.Equal({"00", "AA", "AA", "AA", "AA", "00"}, Enumerable.Range(&HFD, 6).Select(Function(a) Memory(d, a)))

        ' A range past $5FFF or running backwards writes nothing.
        d.TextBox_adrres1.Text = "5FFF"
        d.TextBox_adrres2.Text = "6000"
        d.Button_データ入力.PerformClick()
        d.TextBox_adrres1.Text = "0201"
        d.TextBox_adrres2.Text = "0200"
        d.Button_データ入力.PerformClick()
        ' Neither refused write touched its first address.
        Assert.Equal({"00", "00"}, {Memory(d, &H5FFF), Memory(d, &H200)})

        ' LDA from memory and ASL on memory.
        d.ComboBox_メモリ_ニーモック.SelectedIndex = 2
        d.TextBox_adrres1.Text = "0012"
        d.Button_データ入力.PerformClick()
        Assert.Equal("7F", d.TextBox_A_reg.Text)
        d.ComboBox_メモリ_ニーモック.SelectedIndex = 20
        d.TextBox_adrres1.Text = "0012"
        d.Button_データ入力.PerformClick()
        ' ASL on 7F gives FE with bit 7 set, so N becomes 1.
        Assert.Equal("FE", Memory(d, &H12))
        Assert.Equal(1, d.CBox_N_flag.SelectedIndex)
    End Sub

    <Fact>
    Public Sub StackPushAndPullMoveSAndTheBytes()
        Dim d = Debugger()
        d.TextBox_A_reg.Text = "12"
        d.ComboBox_スタック.SelectedIndex = 0
        d.Button_スタック入力.PerformClick()
        ' PHA writes to $01FF, then S drops to FE.
        Assert.Equal({"FE", "12"}, {d.TextBox_STACK.Text, Memory(d, &H1FF)})
        d.TextBox_P_reg.Text = "A3"
        d.ComboBox_スタック.SelectedIndex = 1
        d.Button_スタック入力.PerformClick()
        Assert.Equal({"FD", "A3"}, {d.TextBox_STACK.Text, Memory(d, &H1FE)})

        d.TextBox_A_reg.Text = "00"
        d.ComboBox_スタック.SelectedIndex = 7
        ' Choosing the pull shows the byte at the top of the stack, A3 at $01FE, before the click.
        Assert.Equal("A3", d.TextBox_STACK_DATA.Text)
        d.Button_スタック入力.PerformClick()
        Assert.Equal({"FE", "A3"}, {d.TextBox_STACK.Text, d.TextBox_P_reg.Text})
        ' PLA sets N and Z from the byte pulled.
        d.ComboBox_スタック.SelectedIndex = 6
        d.Button_スタック入力.PerformClick()
        ' PLA loads 12 and recomputes N and Z: A3 (N, bit 5, Z and C set) becomes 21 as N and Z
        ' clear for 12.
        Assert.Equal({"FF", "12", "21"}, {d.TextBox_STACK.Text, d.TextBox_A_reg.Text, d.TextBox_P_reg.Text})
        Assert.Equal({"$01FF:12/PHA", "$01FE:A3/PHP", "$01FE:A3/PLP", "$01FF:12/PLA"}, d.ListBox_STACK_レビュー.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub TraceIsExportedAsText()
        Dim d = Debugger()
        Pick(Main(), "6000")
        d.ComboBox_デバッグ.SelectedIndex = 0
        d.Button_デバグ.PerformClick()
        Steps(d, "3")
        Dim target = Path.Combine(Images.Folder, "trace.txt")
        File.Delete(target)
        UI.WithModal(Sub() d.ToolStripMenuItem_ログ出力.PerformClick(), Sub(w) UI.ChooseFile(w, target))
        Dim lines = File.ReadAllLines(target, Encoding.GetEncoding(932))
        ' The header line plus one line per logged step: three steps give four lines.
        Assert.Equal(4, lines.Length)
        Assert.StartsWith("ADDR" & vbTab & "NEM1", lines(0))
        ' lines(3) is the third step, LDA #$10 at $6002; the empty fourth column leaves two tabs
        ' in a row.
        Assert.Equal("6002" & vbTab & "LDA #$10" & vbTab & "$10 -> A" & vbTab & vbTab & "10" & vbTab & "00" & vbTab & "00" & vbTab & "FF" & vbTab & "00100100[24]", lines(3))
    End Sub

    <Fact>
    Public Sub StateSavesAndLoadsBackAndRejectsOtherFiles()
        Dim d = Debugger()
        d.TextBox_A_reg.Text = "12"
        d.TextBox_X_reg.Text = "34"
        d.TextBox_Y_reg.Text = "56"
        d.TextBox_STACK.Text = "F0"
        d.TextBox_P_reg.Text = "A5"
        d.TextBox_PC.Text = "6012"
        d.ComboBox_メモリ_ニーモック.SelectedIndex = 0
        d.TextBox_adrres1.Text = "5FFF"
        d.TextBox_data.Text = "99"
        d.Button_データ入力.PerformClick()
        Dim target = Path.Combine(Images.Folder, "state.bin")
        File.Delete(target)
        UI.WithModal(Sub() d.保存ToolStripMenuItem.PerformClick(), Sub(w) UI.ChooseFile(w, target))
        Dim saved = File.ReadAllBytes(target)
        ' 24592 = 16 header bytes + 24576 (&H6000) bytes of memory $0000-$5FFF.
        Assert.Equal(24592, saved.Length)
        ' After the six signature bytes and a 1 come A, X, Y, S and P, then PC 6012 stored as 12
        ' 60.
        Assert.Equal(New Byte() {&H4D, &H52, &H44, &H46, &H44, &H53, 1, &H12, &H34, &H56, &HF0, &HA5, &H12, &H60}, saved.Take(14))
        ' Memory starts at offset 16, so $5FFF is the last byte of the file.
        Assert.Equal(&H99, saved(16 + &H5FFF))

        ' Clearing first shows that the values below come from the file.
        ClearAll(d)
        UI.WithModal(Sub() d.読み込みToolStripMenuItem.PerformClick(), Sub(w) UI.ChooseFile(w, target))
        Assert.Equal({"12", "34", "56", "F0", "A5", "6012", "99"},
                     {d.TextBox_A_reg.Text, d.TextBox_X_reg.Text, d.TextBox_Y_reg.Text, d.TextBox_STACK.Text, d.TextBox_P_reg.Text, d.TextBox_PC.Text, Memory(d, &H5FFF)})

        Dim other = Path.Combine(Images.Folder, "other.bin")
        ' A file cut to the first 100 bytes, signature included, is refused.
        File.WriteAllBytes(other, saved.Take(100).ToArray())
        Dim said = UI.WithModal(Sub() d.読み込みToolStripMenuItem.PerformClick(), Sub(w) If w.Text = "ファイルエラー" Then Yes(w) Else UI.ChooseFile(w, other))
        Assert.Contains("ファイルエラー:ファイル名：other.bin" & vbCrLf & "このファイルは、「FDS6502 デバッグ用ファイル」ではありません。", said.Select(Function(s) s.Split("|"c)(0)))
        ' A stays 12, so the refused file changed no register.
        Assert.Equal("12", d.TextBox_A_reg.Text)
    End Sub

End Class
