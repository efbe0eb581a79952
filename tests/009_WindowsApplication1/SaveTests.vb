Imports System.IO
Imports Xunit

Public Class SaveTests

    ''' <summary>Opens 保存 from the menu, lets setup choose the format, saves to path, closes it.</summary>
    Private Shared Sub SaveAs(f As Global.WindowsApplication1.Form1, setup As Action(Of Global.WindowsApplication1.保存), path As String)
        ' Any earlier file is removed first, so the reads below can only see what this save
        ' writes.
        If File.Exists(path) Then File.Delete(path)
        ' The second action sees each window that opens: the 保存 window is set up and pressed, and
        ' any other window is treated as the file prompt and given path.
        Newest(Sub() f.MenuItem_保存.PerformClick(),
               Sub(d)
                   Dim s = TryCast(d, Global.WindowsApplication1.保存)
                   If s Is Nothing Then UI.ChooseFile(d, path) : Return
                   setup(s)
                   ' Btn_出力 is pressed while s is still open, so the prompt it raises reaches the
                   ' other branch. Only afterwards is s closed with Cancel.
                   s.Btn_出力.PerformClick()
                   UI.Answer(s, DialogResult.Cancel)
               End Sub)
    End Sub

    Private Shared Function Lines(path As String) As String()
        Return File.ReadAllLines(path, Text.Encoding.GetEncoding(932))
    End Function

    <Fact>
    Public Sub TxtSavesTheChosenListsRowByRow()
        Dim f = Loaded()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "part009", "list4.txt")
        ' With リスト1 to リスト3 unticked, only list 4 is written, one line per row.
        SaveAs(f, Sub(s)
                      s.CkBox_出力_リスト1.Checked = False
                      s.CkBox_出力_リスト2.Checked = False
                      s.CkBox_出力_リスト3.Checked = False
                  End Sub, path)
        Dim t = Lines(path)
        Assert.Equal(f.ListView_リスト4_アセンブラ表示.Items.Count, t.Length)
        ' Fields are tab separated. The one-byte SEI gets two tabs after its bytes where the
        ' three-byte STA gets one, and "; " is written even without a note.
        Assert.Equal("E000 :" & vbTab & "78" & vbTab & vbTab & "SEI" & vbTab & vbTab & "; ", t(0))
        Assert.Equal("E007 :" & vbTab & "8D 00 20" & vbTab & "STA" & vbTab & "$2000" & vbTab & "; PPU_CONTROL1", t(5))
    End Sub

    <Fact>
    Public Sub AssemblerSourceLabelsJumpTargetsAndVectors()
        Dim f = Loaded()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "part009", "asm.txt")
        SaveAs(f, Sub(s)
                      s.RB_アセンブル形式.Checked = True
                      s.CkBox_other.Checked = True
                  End Sub, path)
        Dim t = Lines(path).ToList()
        Dim T2 = vbTab & vbTab
        ' Each jump or branch target gets an "L_" label line, and operands aiming at it use that
        ' label. Vector targets add the vector name, as in L_NMI_8000.
        Assert.Equal({"L_NMI_8000:", T2 & "RTI " & vbTab}, t.Take(2))
        Dim c = t.IndexOf("L_C000:")
        Assert.Equal({"L_C000:", T2 & "CLC " & vbTab, T2 & "ADC " & vbTab & "#$7F", T2 & "BEQ " & vbTab & "L_C007", T2 & "LDY " & vbTab & "#$01", "L_C007:", T2 & "RTS " & vbTab},
                     t.Skip(c).Take(7))
        Dim e = t.IndexOf("L_RST_E000:")
        ' Six lines past L_RST_E000 is the store at E007: the label line, then five instructions
        ' from E000.
        Assert.Equal({T2 & "STA " & vbTab & "$2000" & T2 & "; PPU_CONTROL1", T2 & "JSR " & vbTab & "L_C000", T2 & "STA " & vbTab & "$8000" & T2 & "; BANK-CONTROL", "L_E010:", T2 & "JMP " & vbTab & "L_E010"},
                     t.Skip(e + 6).Take(5))
        Assert.Contains("L_IRQ_A000:", t)
    End Sub

    <Fact>
    Public Sub BinJoinsTheListedBanksAndNsfPutsAHeaderInFront()
        Dim f = Loaded()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "part009", "prg.bin")
        SaveAs(f, Sub(s) s.RB_BIN形式.Checked = True, path)
        Assert.Equal(Prg(), File.ReadAllBytes(path))
        path = IO.Path.Combine(IO.Path.GetTempPath(), "part009", "prg.nsf")
        SaveAs(f, Sub(s)
                      s.RB_BIN形式.Checked = True
                      s.CB_ヘッダあり.Checked = True
                      ' The count 3 lands at header offset 6, and INIT E000 lands at offsets 10-11
                      ' as 00 E0, low byte first.
                      s.TextBox_曲数.Text = "3"
                      s.TextBox_INIT.Text = "E000"
                  End Sub, path)
        Dim nsf = File.ReadAllBytes(path)
        Assert.Equal(New Byte() {&H4E, &H45, &H53, &H4D, &H1A, 1, 3, 1, 0, &H80, 0, &HE0, 0, &H80}, nsf.Take(14))
        Assert.Equal(New Byte() {&H1A, &H41}, nsf.Skip(110).Take(2))
        Assert.Equal(Prg(), nsf.Skip(128))
    End Sub

    <Fact>
    Public Sub MemoryMapChangeWritesTheBinAndItsLogsBesideIt()
        Dim f = Loaded()
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "part009", "map")
        Directory.CreateDirectory(dir)
        Dim path = IO.Path.Combine(dir, "moved.bin")
        For Each log In {"moved1.txt", "moved2.txt"} : File.Delete(IO.Path.Combine(dir, log)) : Next
        ' 8000 -> 6000: every absolute operand from $8000 up moves down by $2000.
        SaveAs(f, Sub(s)
                      s.RB_メモリマプA000.Checked = True
                      s.CkBox_86.Checked = True
                  End Sub, path)
        Dim bin = File.ReadAllBytes(path)
        ' File offset 600A is E00A, as the moved1 log shows. There JSR C000 now reads 20 00 A0 and
        ' JMP E010 reads 4C 10 C0, each operand $2000 lower.
        Assert.Equal(New Byte() {&H20, 0, &HA0, &H8D, 0, &H80, &H4C, &H10, &HC0}, bin.Skip(&H600A).Take(9))
        Assert.Equal(New Byte() {&HAD, &HAD, &H8D}, bin.Skip(1).Take(3))
        Assert.Contains("E00A(600A) : 20 00 C0 -> 20 00 A0", Lines(IO.Path.Combine(dir, "moved1.txt")))
        Assert.Equal("8001 : ADAD", Lines(IO.Path.Combine(dir, "moved2.txt"))(0))
    End Sub

End Class
