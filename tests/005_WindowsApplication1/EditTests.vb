Imports Xunit
Imports WindowsApplication1

Public Class EditTests

    <Fact>
    Public Sub RedisassembleFromTheSecondByteOfARow()
        Dim f = Disk()
        Dirty = True
        Dim l2 = Pick(f, "6002")
        Dim dialog = UI.WithModal(Sub() f.ToolStripMenuItem_再逆アセ1.PerformClick(),
                                  Sub(d)
                                      Dim r = DirectCast(d, 再逆アセ)
                                      Assert.Equal("6003", r.Label_開始アドレス.Text)
                                      Assert.Equal("6004 (6006)", r.Label_終了アドレス.Text)
                                      r.Button1.PerformClick()
                                  End Sub)
        Assert.Single(dialog)
        Assert.Equal({"6002|A9|DB||", "6003|10 8D|BPL|$5F92|", "6005|00|BRK||", "6006|20|DB||", "6007|A2 FF|LDX|#$FF|"},
                     Rows(l2).Skip(2).Take(5))
    End Sub

    <Fact>
    Public Sub LineEditorEditsAndInsertsRowsAndDeleteRemovesThem()
        Dim f = Disk()
        Dirty = True
        Dim l2 = Pick(f, "6002")
        UI.WithModal(Sub() f.ToolStripMenuItem_行挿入.PerformClick(),
                     Sub(d)
                         Dim edit = DirectCast(d, 行編集)
                         Assert.Equal({"6002", "A9", "10", "LDA", "#$10"}, {edit.TxtBox_add.Text, edit.TxtBox_OPC.Text, edit.TxtBox_OPR1.Text, edit.TxtBox_mne1.Text, edit.TxtBox_mne2.Text})
                         edit.TxtBox_OPR1.Text = "20"
                         edit.Btn_編集.PerformClick()
                         edit.TxtBox_add.Text = "6001"
                         edit.TxtBox_OPC.Text = "4C"
                         edit.TxtBox_OPR1.Text = "12"
                         edit.TxtBox_OPR2.Text = "60"
                         edit.Btn_OK.PerformClick()
                         UI.Answer(d, DialogResult.Cancel)
                     End Sub)
        Assert.Equal({"6001|D8|CLD||", "6001|4C 12 60|JMP|$6012|", "6002|A9 20|LDA|#$20|", "6004|8D 00 20|STA|$2000|PPU_CONTROL1"},
                     Rows(l2).Skip(1).Take(4))

        l2.Items(2).Selected = True
        Dim asked = UI.WithModal(Sub() f.行削除ToolStripMenuItem.PerformClick(), AddressOf Yes)
        Assert.Equal("行削除:「6001」を削除しますか？", asked.Single().Split("|"c)(0))
        Assert.Equal({"6001|D8|CLD||", "6002|A9 20|LDA|#$20|"}, Rows(l2).Skip(1).Take(2))
        Assert.Equal("6002", Selected(l2))
    End Sub

    <Fact>
    Public Sub CopyPutsOneNOrAllRowsOnTheClipboard()
        Dim f = Disk()
        Pick(f, "6002")
        f.行ToolStripMenuItem.PerformClick()
        Assert.Equal("6002 :" & vbTab & "A9 10" & vbTab & vbTab & "LDA" & vbTab & "#$10" & vbTab & "; " & vbCrLf, Clipboard.GetText())

        UI.WithModal(Sub() f.行数指定ToolStripMenuItem.PerformClick(),
                     Sub(d)
                         Dim n = DirectCast(d, コピー行数指定)
                         n.NumericUpDown_コピー行数.Value = 3
                         Assert.Equal("$6007", n.Label_終了アドレス.Text)
                         n.Button1.PerformClick()
                     End Sub)
        Assert.Equal({"6002 :", "6004 :", "6007 :", ""}, Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) l.Split(vbTab(0))(0)))
        Assert.Equal("6002", Selected(f.ListView_リスト2_アセンブラ表示))

        f.TabControl1.SelectedIndex = 0
        Pick(f, "0200")
        f.選択リストコピーToolStripMenuItem.PerformClick()
        Dim lines = Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2047, lines.Length)
        Assert.Equal("0200 :" & vbTab & "A9 01" & vbTab & vbTab & "LDA" & vbTab & "#$01" & vbTab & "; ", lines(512))
    End Sub

    <Fact>
    Public Sub ListSearchFindsRowsByColumn()
        Dim f = Disk()
        f.Button_ROM検索_クリア.PerformClick()
        Pick(f, "6020")
        Dim search = Global.WindowsApplication1.My.MyProject.Forms.リスト内検索
        search.Show()
        Assert.Equal({"A5 00", "LDA", "$00"}, {search.TextBox_OPOR.Text, search.TextBox_MNEM1.Text, search.TextBox_MNEM2.Text})
        search.RB_MNEM1.Checked = True
        search.Button_検索.PerformClick()
        Assert.Equal({"006002|LDA", "006020|LDA"}, Rows(f.ListView_ROMアドレス検索))
        ' A hit's ROM offset ends in its listing address.
        f.ListView_ROMアドレス検索.Items(0).Selected = True
        UI.Raise(f.ListView_ROMアドレス検索, "DoubleClick", EventArgs.Empty)
        Assert.Equal("6002", Selected(f.ListView_リスト2_アセンブラ表示))

        f.Button_ROM検索_クリア.PerformClick()
        search.RB_MNEM2.Checked = True
        search.TextBox_MNEM2.Text = "$1234"
        Dim said = UI.WithModal(Sub() search.Button_検索.PerformClick(), AddressOf Yes)
        Assert.Equal("リスト内検索:リスト内 [Mne2] に [$1234] はありません。", said.Single().Split("|"c)(0))
        search.Close()
    End Sub

    <Fact>
    Public Sub MnemonicDetailShowsTheSelectedOpcodeEntry()
        Dim f = Disk()
        Pick(f, "6004")
        f.ニーモニック詳細ToolStripMenuItem.PerformClick()
        Dim detail = Global.WindowsApplication1.My.MyProject.Forms.ニーモニック詳細
        Assert.True(detail.Visible)
        Assert.Equal("ニーモニック詳細 (CODE：8D)", detail.Text)
        Assert.StartsWith("■STA $hhll", detail.Txt_ニーモニック詳細.Text)
        Assert.EndsWith("Absolute", detail.Txt_ニーモニック詳細.Text)

        ' ↓ moves to the next row and shows its entry.
        detail.Button3.PerformClick()
        Assert.Equal("6007", Selected(f.ListView_リスト2_アセンブラ表示))
        Assert.Equal("ニーモニック詳細 (CODE：A2)", detail.Text)
        detail.Close()
    End Sub

    <Fact>
    Public Sub LowerCaseMenuRebuildsWithLowerCaseMnemonicsAndIsSaved()
        Dim f = Disk()
        Dirty = True
        Try
            f.ToolStripMenuItem_小文字.PerformClick()
            Assert.False(f.ToolStripMenuItem_大文字.Checked)
            Assert.False(Global.WindowsApplication1.My.Settings.文字_大小)
            f.Button_coldstart.PerformClick()
            Assert.Equal("6002|A9 10|lda|#$10|", Row(f.ListView_リスト2_アセンブラ表示, "6002"))
        Finally
            f.ToolStripMenuItem_大文字.PerformClick()
        End Try
        Assert.True(Global.WindowsApplication1.My.Settings.文字_大小)
        Assert.False(f.ToolStripMenuItem_小文字.Checked)
    End Sub

End Class
