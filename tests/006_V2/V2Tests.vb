Imports Xunit
Imports ファミコン音楽V2

''' <summary>
''' Tests the music tool's windows through their default instances: the main menu, the title lists,
''' FDS CRC per disk side, NCF conversion of a CSV, the save settings dialog and the command/patch
''' viewer. TempFile writes input files into a shared part006 folder under the temp path, replacing
''' earlier ones. Side builds disk sides of a fixed size with known content. Some tests change
''' shared state the windows read, namely My.Settings and Module1.COM/PACH, and the settings test
''' resets the settings at its end.
''' </summary>
Public Class V2Tests

    ''' <summary>
    ''' Shorthand for the project's My.Forms default instances, so a window opened from a menu is
    ''' the same object the test then inspects.
    ''' </summary>
    Private Shared ReadOnly Forms As Global.ファミコン音楽V2.My.MyProject.MyForms = Global.ファミコン音楽V2.My.MyProject.Forms

    Private Shared Function TempFile(name As String, data As Byte()) As String
        ' The folder is created if missing, and WriteAllBytes replaces any file of the same name.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "part006")
        IO.Directory.CreateDirectory(dir)
        Dim path = IO.Path.Combine(dir, name)
        IO.File.WriteAllBytes(path, data)
        Return path
    End Function

    ''' <summary>A disk side of 65500 bytes whose byte i is i*7+n.</summary>
    Private Shared Function Side(n As Integer) As Byte()
        ' Masking with FF keeps CByte in range; e.g. Side(1) has bytes 01, 08, 0F at positions 0,
        ' 1, 2.
        Return Enumerable.Range(0, 65500).Select(Function(i) CByte((i * 7 + n) And &HFF)).ToArray()
    End Function

    Private Shared Function Column(list As ListView, col As Integer) As String()
        ' Returns one column's text for every row in display order, so a sort shows up as a
        ' reordering.
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(col).Text).ToArray()
    End Function

    <Fact>
    Public Sub MainWindowMenuOpensEachWindow()
        Dim main = Forms.Form1
        main.Show()
        main.対応タイトルToolStripMenuItem.PerformClick()
        main.FDSCRC確認ToolStripMenuItem.PerformClick()
        main.NCF作成ToolStripMenuItem.PerformClick()
        main.コマンドパッチToolStripMenuItem.PerformClick()
        Assert.True(Forms.対応タイトル.Visible AndAlso Forms.Form5.Visible AndAlso Forms.NCF作成.Visible AndAlso Forms.コマンドパッチ.Visible)
        ' 保存設定 opens modally, and the handler closes it. The single captured entry begins with its
        ' title.
        Dim seen = UI.WithModal(Sub() main.保存設定ToolStripMenuItem.PerformClick(), Sub(f) f.Close())
        Assert.StartsWith("保存設定:", seen.Single())
        For Each f In {CType(Forms.対応タイトル, Form), Forms.Form5, Forms.NCF作成, Forms.コマンドパッチ, main}
            f.Close()
        Next
    End Sub

    <Fact>
    Public Sub TitleListsShowVisibleRowsWithCountsAndChips()
        Dim titles = Forms.対応タイトル
        titles.Show()
        ' NES: "-" rows hidden, counts hex (SE = ALL - BGM), chip codes named.
        Assert.Equal({"0001|サンプルNES1 (sample row)|10|6|16|-|-|1990/01/01|サンプル",
                      "0002|サンプルNES2 (sample row)|8|4|12|VRC6|○|1990/02/01|サンプル"},
                     titles.ListView_NES.Items.Cast(Of ListViewItem).Take(2).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))))
        ' Column 5 shows the chip names in table order before any sort.
        Assert.Equal({"-", "VRC6", "VRC7", "MMC5", "N16X", "SUN5B"}, Column(titles.ListView_NES, 5))
        ' FDS: the BIOS row follows the table's rows; the other list numbers from 0001 again.
        Assert.Equal({"0001|サンプルFDS1 (sample row)|12|8|20|○|-|1987/01/01|サンプル",
                      "0002|サンプルFDS3 (sample row)|26|0|26|-|○|1987/03/01|サンプル",
                      "0003|ディスクシステム[BIOS]|1|2|3|-|-|1986/02/21|任天堂"},
                     titles.ListView_FDS.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))))
        Assert.Equal({"0001"}, Column(titles.ListView_FDS2, 0))
        Assert.Equal("未対応タイトルの一覧 (sample text)", titles.RichTextBox1.Text)
        ' A column click sorts ascending, a second click descending.
        UI.Raise(titles.ListView_NES, "ColumnClick", New ColumnClickEventArgs(5))
        ' The first click orders the chip names as plain text, with "-" before the letters.
        Assert.Equal({"-", "MMC5", "N16X", "SUN5B", "VRC6", "VRC7"}, Column(titles.ListView_NES, 5))
        UI.Raise(titles.ListView_NES, "ColumnClick", New ColumnClickEventArgs(5))
        Assert.Equal({"VRC7", "VRC6", "SUN5B", "N16X", "MMC5", "-"}, Column(titles.ListView_NES, 5))
        ' The BGM, SE and ALL counts sort by value.
        UI.Raise(titles.ListView_NES, "ColumnClick", New ColumnClickEventArgs(2))
        ' Counts sort as numbers; as strings, "10" would come before "5".
        Assert.Equal({"1", "5", "8", "10", "16", "31"}, Column(titles.ListView_NES, 2))
        titles.Close()
    End Sub

    <Fact>
    Public Sub FdsCrcPerSideWithAndWithoutHeader()
        Dim crc = Forms.Form5
        crc.Show()
        ' One side, no header: side 1A from byte 58 to its end.
        UI.Drop(crc, TempFile("one.fds", Side(1)))
        Assert.True(crc.RadioButton_ヘッダなし.Checked)
        Assert.Equal({"3F5E0BD3", "--------", "--------", "--------"}, {crc.TextBox_1A.Text, crc.TextBox_1B.Text, crc.TextBox_2A.Text, crc.TextBox_2B.Text})
        ' Two sides behind a 16-byte header: the header is left out of every range.
        UI.Drop(crc, TempFile("two.FDS", New Byte(15) {}.Concat(Side(1)).Concat(Side(2)).ToArray()))
        Assert.True(crc.RadioButton_ヘッダあり.Checked)
        Assert.Equal({"3F5E0BD3", "4EED872F", "--------", "--------"}, {crc.TextBox_1A.Text, crc.TextBox_1B.Text, crc.TextBox_2A.Text, crc.TextBox_2B.Text})
        ' A size that is no disk image changes nothing.
        UI.Drop(crc, TempFile("odd.fds", New Byte(99) {}))
        Assert.Equal("4EED872F", crc.TextBox_1B.Text)
        crc.Close()
    End Sub

    <Fact>
    Public Sub NcfIsTheCsvWithEachBytesPositionKeyAdded()
        Dim ncf = Forms.NCF作成
        ncf.Show()
        ' Convert stays disabled until a CSV is dropped; a .txt drop leaves it off.
        Assert.False(ncf.Button_変換.Enabled)
        UI.Drop(ncf, TempFile("list.txt", {1}))
        Assert.False(ncf.Button_変換.Enabled)
        Dim csv = TempFile("list.csv", Text.Encoding.ASCII.GetBytes("No,Title" & vbCrLf & "1,ABC" & vbCrLf))
        UI.Drop(ncf, csv)
        Assert.Equal(csv, ncf.TextBox1.Text)
        Dim output = IO.Path.ChangeExtension(csv, ".ncf")
        IO.File.Delete(output)
        Dim seen = UI.WithModal(Sub() ncf.Button_変換.PerformClick(),
                                Sub(f) If f.Text = "完了" Then UI.Answer(f, DialogResult.OK) Else UI.ChooseFile(f, output))
        ' The output is compared as lowercase hex with the separators removed.
        Assert.Equal("d50aa0bd0de3e8039282ee92b2dcf59091", BitConverter.ToString(IO.File.ReadAllBytes(output)).Replace("-", "").ToLower())
        Assert.StartsWith("完了:出力先：" & output, seen.Last())
        ncf.Close()
    End Sub

    <Fact>
    Public Sub SaveSettingsDialogKeepsItsChoices()
        Dim settings = ファミコン音楽V2.My.MySettingsProperty.Settings
        Dim choose = Sub(f As Form)
                         Dim d = CType(f, 保存設定)
                         d.RadioButton_フォルダ指定.Checked = True
                         d.TextBox_フォルダ名.Text = "/tmp/nsf"
                         d.RadioButton_song.Checked = True
                         d.RadioButton_CR3.Checked = True
                         f.Close()
                     End Sub
        ' The dialog is closed with Close rather than a button, and its choices are still stored.
        UI.WithModal(Sub() Call New 保存設定().ShowDialog(), choose)
        ' Save followed by Reload shows the values reached the settings store, not just memory.
        settings.Save()
        settings.Reload()
        Assert.Equal({"False", "/tmp/nsf", "False", "3"}, {CStr(settings.保存フォルダ選択), settings.保存フォルダ名, CStr(settings.ファイル名設定), CStr(settings.コピーライト)})
        ' The dialog opens on the saved choices; a fixed folder left empty falls back to asking.
        Dim shown As Boolean
        UI.WithModal(Sub() Call New 保存設定().ShowDialog(),
                     Sub(f)
                         Dim d = CType(f, 保存設定)
                         shown = d.RadioButton_フォルダ指定.Checked AndAlso d.RadioButton_song.Checked AndAlso d.RadioButton_CR3.Checked AndAlso d.TextBox_フォルダ名.Enabled
                         ' Clearing the folder name before closing is what the later check of
                         ' 保存フォルダ選択 depends on.
                         d.TextBox_フォルダ名.Text = ""
                         f.Close()
                     End Sub)
        Assert.True(shown)
        Assert.True(settings.保存フォルダ選択)
        ' Reset restores the default settings so later runs start from them.
        settings.Reset()
    End Sub

    <Fact>
    Public Sub CommandPatchListsTheTitlesCommandsAndPatches()
        ' With no commands loaded, 取得 is disabled.
        Module1.COM = Nothing
        Forms.コマンドパッチ.Show()
        Assert.False(Forms.コマンドパッチ.Button_取得.Enabled)
        Forms.コマンドパッチ.Close()
        Module1.COM = {"C 0,10,20", "C 20,40,8"}
        ' A single empty patch line counts as zero patches.
        Module1.PACH = {""}
        Dim window = Forms.コマンドパッチ
        window.Show()
        window.Button_取得.PerformClick()
        Assert.Equal({"C 0,10,20", "C 20,40,8"}, Column(window.ListView_コマンド, 0))
        Assert.Equal({"コマンド数：2", "パッチ数：0"}, {window.Label_COM.Text, window.Label_PACH.Text})
        ' Changing PACH and pressing 取得 again refreshes the patch list and its count.
        Module1.PACH = {"100[EA", "200-201[EA EA"}
        window.Button_取得.PerformClick()
        Assert.Equal({"100[EA", "200-201[EA EA"}, Column(window.ListView_パッチ, 0))
        Assert.Equal("パッチ数：2", window.Label_PACH.Text)
        window.Close()
    End Sub

End Class
