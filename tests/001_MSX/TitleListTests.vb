Imports Xunit

Public Class TitleListTests

    <Fact>
    Public Sub WindowListsMarkedRowsAndSortsByColumn()
        Dim form = Global.MSX音楽.My.MyProject.Forms.対応タイトル
        form.Show()
        Dim list = form.ListView_KSS

        ' Only 〇 rows, numbered without gaps; BGM, SE and ALL read as hex; each model code mapped.
        Assert.Equal({"0001|サンプル1 (sample row)|18|8|26|PSG||MSX",
                      "0002|サンプル2 (sample row)|24|8|32|PSG+SCC|B|MSX2",
                      "0003|サンプル3 (sample row)|10|5|15|PSG+OPLL|S|MSX2/MSX2プラス",
                      "0004|サンプル5 (sample row)|48|16|64|PSG+OPLL+PCM|V|MSX2/MSXturboR",
                      "0005|サンプル6 (sample row)|1|1|2|PSG+PCM|B S|MSXturboR",
                      "0006|サンプル7 (sample row)|240|15|255|PSG||不明"}, Rows(list))
        Assert.True(list.Items(0).Selected)

        ' The first click on a column sorts ascending by its text, the second descending.
        UI.Raise(list, "ColumnClick", New ColumnClickEventArgs(7))
        Assert.Equal({"MSX", "MSX2", "MSX2/MSX2プラス", "MSX2/MSXturboR", "MSXturboR", "不明"},
                     list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(7).Text))
        UI.Raise(list, "ColumnClick", New ColumnClickEventArgs(7))
        Assert.Equal({"0006", "0005", "0004", "0003", "0002", "0001"},
                     list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' The BGM, SE and ALL counts sort by value.
        UI.Raise(list, "ColumnClick", New ColumnClickEventArgs(2))
        Assert.Equal({"1", "10", "18", "24", "48", "240"},
                     list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        form.Close()
    End Sub

End Class
