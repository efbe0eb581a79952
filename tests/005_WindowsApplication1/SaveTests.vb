Imports System.IO
Imports System.Text
Imports Xunit
Imports WindowsApplication1

''' <summary>
''' Exercises the 保存 window against the listings that Disk() loads, writing text, raw PRG memory, a
''' single disk file and an NSF image into Images.Folder and reading each result back. Every case
''' goes through Save, which deletes any earlier target, opens a fresh 保存, lets the test set the
''' format controls, then presses 出力 while a modal handler fills in the save dialog. The NSF case
''' also presses 出力 with the song count left blank, to capture the message that asks for it.
''' </summary>
Public Class SaveTests

    ''' <summary>Opens 保存, lets choose pick the format, presses 出力 and answers the save dialog with path.</summary>
    Private Shared Function Save(choose As Action(Of 保存), name As String) As String
        ' Disk() reloads the listings only while Dirty is set, so every save works from the same
        ' loaded data.
        Disk()
        Dim target = Path.Combine(Images.Folder, name)
        ' Deleting first means any file read afterwards was written by this run.
        File.Delete(target)
        Dim s As New 保存()
        s.Show()
        choose(s)
        UI.WithModal(Sub() s.Btn_出力.PerformClick(), Sub(d) UI.ChooseFile(d, target))
        s.Close()
        Return target
    End Function

    <Fact>
    Public Sub SaveWritesTheChosenListsAsText()
        Dim target = Save(Sub(s)
                              s.RB_テキスト形式.Checked = True
                              s.CBox_リスト2.Checked = False
                              s.CBox_リスト3.Checked = False
                          End Sub, "list1.txt")
        ' Code page 932 is Shift-JIS, and the listing is read back in it.
        Dim lines = File.ReadAllLines(target, Encoding.GetEncoding(932))
        Assert.Equal(2047, lines.Length)
        ' Row 512 holds address 0200. The fields are tab-separated, with a double tab after the
        ' two-byte field.
        Assert.Equal("0200 :" & vbTab & "A9 01" & vbTab & vbTab & "LDA" & vbTab & "#$01" & vbTab & "; ", lines(512))
    End Sub

    <Fact>
    Public Sub SaveWritesPrgMemoryAsBin()
        Dim bin = File.ReadAllBytes(Save(Sub(s) s.RB_BIN形式.Checked = True, "prg.bin"))
        ' 32768 bytes is the whole 8000h PRG range. The main program sits at its start, and the
        ' vector bytes fill the tail from offset 7FF6.
        Assert.Equal(32768, bin.Length)
        Assert.Equal(Images.MainPrg, bin.Take(Images.MainPrg.Length))
        Assert.Equal(Images.Vectors, bin.Skip(&H7FF6))
    End Sub

    <Fact>
    Public Sub SaveWritesOneDiskFile()
        Dim chr = File.ReadAllBytes(Save(Sub(s)
                                             s.RB_BIN_BLOCK4形式.Checked = True
                                             ' Index 5 of the block list picks the file whose
                                             ' bytes must equal Images.Chr.
                                             s.CmbBox_BIN.SelectedIndex = 5
                                         End Sub, "chardata.chr"))
        Assert.Equal(Images.Chr, chr)
    End Sub

    <Fact>
    Public Sub SaveWritesAnNsfWithItsHeaderAndAsksForMissingFields()
        Dim nsf = File.ReadAllBytes(Save(Sub(s)
                                             s.RB_NSF_BIN形式.Checked = True
                                             s.TextBox_曲数.Text = "3"
                                             s.TextBox_LOAD.Text = "6000"
                                             s.TextBox_INIT.Text = "6020"
                                             s.TextBox_PLAY.Text = "6030"
                                         End Sub, "song.nsf"))
        ' 32896 = 128-byte header + 32768 bytes of PRG. The header carries the song count 3 at
        ' offset 6, then LOAD 6000, INIT 6020 and PLAY 6030, each low byte first, e.g. 00 60.
        Assert.Equal(32896, nsf.Length)
        Assert.Equal(New Byte() {&H4E, &H45, &H53, &H4D, &H1A, 1, 3, 1, &H0, &H60, &H20, &H60, &H30, &H60}, nsf.Take(14))
        Assert.Equal(Images.MainPrg, nsf.Skip(128).Take(Images.MainPrg.Length))

        Dim form As New 保存()
        form.Show()
        form.RB_NSF_BIN形式.Checked = True
        form.TextBox_曲数.Text = ""
        Dim said = UI.WithModal(Sub() form.Btn_出力.PerformClick(), AddressOf Yes)
        ' Only the text before the first "|" of the single captured message is compared.
        Assert.Equal("曲数:曲数を入力してください。", said.Single().Split("|"c)(0))
        form.Close()
    End Sub

End Class
