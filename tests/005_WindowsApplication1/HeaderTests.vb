Imports System.IO
Imports System.Text
Imports Xunit

Public Class HeaderTests

    Private Shared Function SaveAs(item As ToolStripMenuItem, name As String) As String()
        Dim target = Path.Combine(Images.Folder, name)
        File.Delete(target)
        UI.WithModal(Sub() item.PerformClick(), Sub(d) UI.ChooseFile(d, target))
        Return File.ReadAllLines(target, Encoding.GetEncoding(932))
    End Function

    <Fact>
    Public Sub HeaderViewListsBlock1And2FieldsAndSavesThem()
        Dim f = Disk()
        f.MenuItem_ヘッダ情報.PerformClick()
        Dim view = Global.WindowsApplication1.My.MyProject.Forms.ヘッダ情報
        Dim shown = Rows(view.ListView_ヘッダ情報)
        Assert.Equal("■ 1-A ■|||", shown(0))
        Assert.Contains("000F|メーカーコード|01|任天堂(FMC/ANN/FCG)", shown)
        Assert.Contains("0010-0013|ゲームコード|54 53 54 20|TST(?) [$20(_):通常ディスク]", shown)
        Assert.Contains("0019|COLDスタート|02|L_No.00-02を起動時にロード", shown)
        Assert.Equal("0039|1-Aファイル数|07|7個", shown.Last())

        Dim lines = SaveAs(view.MenuItem_テキスト形式保存, "header.txt")
        Assert.Equal("========== FDS形式 ヘッダ情報 ==========" & vbTab, lines(0))
        Assert.Equal("0010-0013" & vbTab & "ゲームコード" & vbTab & "54 53 54 20" & vbTab & "TST(?) [$20(_):通常ディスク]", lines(7))
        Assert.Equal(3 + shown.Count, lines.Length)
        view.Close()
    End Sub

    <Fact>
    Public Sub HeaderViewReadsTheMap20Layout()
        Dim f = Main()
        Dirty = True
        UI.Drop(f, Images.Nes("header.nes"))
        f.MenuItem_ヘッダ情報.PerformClick()
        Dim view = Global.WindowsApplication1.My.MyProject.Forms.ヘッダ情報
        Dim shown = Rows(view.ListView_ヘッダ情報)
        Assert.Contains("0001-0004|ゲームコード|54 53 54 20|TST(?) [$20(_):通常ディスク]", shown)
        Assert.Equal("■ 1-A ■|||", shown(0))
        view.Close()
    End Sub

    <Fact>
    Public Sub Block3ListsTheFilesAndSavesThem()
        Dim f = Disk()
        f.MenuItem_ブロック3.PerformClick()
        Dim view = Global.WindowsApplication1.My.MyProject.Forms.ブロック3
        Assert.Equal("COLD START : 1-A L_No.00 - 02", view.Label_COLDSTART.Text)
        Assert.Equal({"1-A|00|00|MAIN-PRG|6000 - 6030|0031|PRG", "1-A|01|01|VECTORS |DFF6 - DFFF|000A|PRG",
                      "1-A|02|02|WORK-RAM|0200 - 0202|0003|RAM", "1-A|03|05|SUB-PRG |7000 - 7003|0004|PRG",
                      "1-A|04|06|CHARDATA|0000 - 0003|0004|CHR", "1-A|05|07|MODES   |8000 - 801E|001F|PRG", "1-A|06|08|DEBUG   |9000 - 9064|0065|PRG"}, Rows(view.ListView_ブロック3))
        ' Boot files are marked by colour.
        Assert.Equal(Color.PowderBlue, view.ListView_ブロック3.Items(0).SubItems(0).BackColor)
        Assert.Equal(Color.PowderBlue, view.ListView_ブロック3.Items(3).BackColor)

        Dim lines = SaveAs(view.ToolStripMenuItem_テキスト形式保存, "block3.txt")
        Assert.Equal("1-A" & vbTab & "03" & vbTab & "05" & vbTab & "SUB-PRG " & vbTab & "7000 - 7003" & vbTab & "0004" & vbTab & "PRG", lines(6))
        view.Close()
    End Sub

    <Fact>
    Public Sub DisassemblyLogShowsEachLoadAndSavesIt()
        Dim f = Disk()
        Dirty = True
        f.CmbBox_ROM.SelectedIndex = 4
        f.Button_アセンブラ表示.PerformClick()
        f.逆アセログToolStripMenuItem.PerformClick()
        Dim view = Global.WindowsApplication1.My.MyProject.Forms.ブロック3_逆アセログ
        Assert.Equal({"1-A|00|00|MAIN-PRG|6000 - 6030|0031|PRG|COLD START", "1-A|01|01|VECTORS |DFF6 - DFFF|000A|PRG|COLD START",
                      "1-A|02|02|WORK-RAM|0200 - 0202|0003|RAM|COLD START", "1-A|03|05|SUB-PRG |7000 - 7003|0004|PRG|"},
                     Rows(view.ListView_ブロック3逆アセログ))
        Dim lines = SaveAs(view.ToolStripMenuItem_テキスト形式保存, "log.txt")
        Assert.StartsWith("1-A" & vbTab & "03" & vbTab & "05" & vbTab & "SUB-PRG ", lines.Last())
        view.Close()
    End Sub

End Class
