Imports System.IO
Imports Xunit
Imports WindowsApplication1

''' <summary>
''' Covers the tool windows reached from the main menu: the opcode and I/O reference tables, the
''' arithmetic calculator, and the read setting that makes each disassembly take bytes from the file
''' on disk instead of memory. The setting test drops its own header-less image, so it sets Dirty to
''' make the next Disk() load the standard images again. It also turns the setting off in Finally so
''' later tests read from memory.
''' </summary>
Public Class ToolTests

    <Fact>
    Public Sub ReferenceShowsTheOpcodeAndIoTables()
        Dim f = Main()
        f.MenuItem_オペコード表.PerformClick()
        Dim refs = Global.WindowsApplication1.My.MyProject.Forms.参考資料
        Dim codes = Rows(refs.ListView_コード表)
        ' The opcode table has 151 rows.
        Assert.Equal(151, codes.Count)
        Assert.Contains("8D|ll|hh|STA|$hhll|A>(M)|-|-|-|-|-|-|-|-|Absolute", codes)
        Assert.StartsWith("$2000|PPU_CONTROL1|", Rows(refs.ListView_nes_io)(0))
        ' Column 3 is the mnemonic, so sorting on it brings ADC to the top.
        UI.Raise(refs.ListView_コード表, "ColumnClick", New ColumnClickEventArgs(3))
        Assert.Equal("ADC", refs.ListView_コード表.Items(0).SubItems(3).Text)
        refs.Close()
    End Sub

    <Fact>
    Public Sub CalculatorWorks6502Arithmetic()
        Dim f = Main()
        f.MenuItem_論理演算計算.PerformClick()
        Dim calc = Global.WindowsApplication1.My.MyProject.Forms.論理演算
        Dim run = Function(op As RadioButton, a As String, m As String) As String
                      calc.RB_入力_16進数.Checked = True
                      op.Checked = True
                      calc.RB_キャリーなし.Checked = True
                      calc.Txt_入力1.Text = a
                      calc.Txt_入力2.Text = m
                      calc.Btn_計算.PerformClick()
                      Return String.Join(" ", calc.Txt_結果.Text, calc.Txt_N.Text, calc.Txt_V.Text, calc.Txt_Z.Text, calc.Txt_C.Text)
                  End Function
        ' With carry cleared, 50 + 50 = A0: two positives give a negative, so N=1 and V=1 while Z
        ' and C stay 0. 50 + 90 = E0 mixes signs, so V stays 0.
        Assert.Equal("A0 1 1 0 0", run(calc.RB_ADC, "50", "50"))
        Assert.Equal("E0 1 0 0 0", run(calc.RB_ADC, "50", "90"))
        Assert.StartsWith("30", run(calc.RB_AND, "F0", "3C"))
        calc.Close()
    End Sub

    <Fact>
    Public Sub ReadSettingReReadsTheFileBeforeEachDisassembly()
        Dim f = Main()
        ' This test replaces the dropped image, so the listings cached for Disk() are marked
        ' stale.
        Dirty = True
        Dim bare = Images.Fds("reread.fds", False)
        UI.Drop(f, bare)
        Try
            UI.WithModal(Sub() f.TMI_ファイル設定.PerformClick(),
                         Sub(d)
                             Dim s = DirectCast(d, ファイル)
                             ' The dialog opens with memory reading chosen. Picking file reading
                             ' and closing stores True in the setting.
                             Assert.True(s.RB_mem_R.Checked)
                             s.RB_file_R.Checked = True
                             s.Button_close.PerformClick()
                         End Sub)
            Assert.True(Global.WindowsApplication1.My.Settings.ファイル読込設定)

            ' The header-less file on disk now holds DEC $0300 in SUB-PRG; it is read again.
            Dim data = File.ReadAllBytes(bare)
            ' Finds the first EE 00 03 run. Changing its first byte to CE shows in the listing
            ' only if the file is read again.
            Dim at = Enumerable.Range(0, data.Length).First(Function(i) data(i) = &HEE AndAlso data(i + 1) = 0 AndAlso data(i + 2) = 3)
            data(at) = &HCE
            File.WriteAllBytes(bare, data)
            f.CmbBox_ROM.SelectedIndex = 4
            Dim said = UI.WithModal(Sub() f.Button_アセンブラ表示.PerformClick(), AddressOf Yes)
            ' While the file exists, no message is shown.
            Assert.Empty(said)
            Assert.Equal("7000|CE 00 03|DEC|$0300|VRAM_BUFFER", Row(f.ListView_リスト2_アセンブラ表示, "7000"))
            Assert.True(Global.WindowsApplication1.My.Settings.ファイル読込設定)

            ' A file that is gone falls back to memory and switches the setting off.
            File.Delete(bare)
            said = UI.WithModal(Sub() f.Button_アセンブラ表示.PerformClick(), AddressOf Yes)
            Assert.Equal("ファイル:" & bare & vbCrLf & vbCrLf & "ファイルがありません。" & vbCrLf & "メモリから読込みます。" & vbCrLf & "また「読込み設定」も変更します。", said.Single().Split("|"c)(0))
            Assert.False(Global.WindowsApplication1.My.Settings.ファイル読込設定)
            ' The row still shows CE after the fallback, so the bytes read from the file earlier
            ' remain in memory.
            Assert.Equal("7000|CE 00 03|DEC|$0300|VRAM_BUFFER", Row(f.ListView_リスト2_アセンブラ表示, "7000"))
        Finally
            Global.WindowsApplication1.My.Settings.ファイル読込設定 = False
        End Try
    End Sub

End Class
