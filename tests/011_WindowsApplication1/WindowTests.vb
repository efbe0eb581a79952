Imports System.IO
Imports Xunit

Public Class WindowTests

    ''' <summary>
    ''' Saves one listing as code-page 932 text, then the same image as a header plus raw bytes, and
    ''' checks both files and the prompt for an empty header field.
    ''' </summary>
    <Fact>
    Public Sub SaveWritesTheListingAsTextAndTheBytesAsKss()
        Dim form = Listed(Save(Image(8192, 0, Program), "save.sms"))
        Assert.True(form.MenuItem_保存.Enabled)
        Dim listing = Path.Combine(Folder, "out.txt"), kss = Path.Combine(Folder, "out.kss")
        ' Both outputs are deleted first, so the reads below can only see what this save wrote.
        File.Delete(listing)
        File.Delete(kss)

        Dim dialog = UI.NoProgress(New WindowsApplication1.保存)
        dialog.Show()
        ' The second listing checkbox starts disabled.
        Assert.False(dialog.CkBox_出力_リスト2.Enabled)
        ' The button opens a save dialog, which WithModal answers with the path as the user would.
        UI.WithModal(Sub() dialog.Btn_保存.PerformClick(), Sub(f) UI.ChooseFile(f, listing))
        Dim lines = File.ReadAllLines(listing, System.Text.Encoding.GetEncoding(932))
        Assert.Equal(form.ListView_リスト1_アセンブラ表示.Items.Count, lines.Length)
        Assert.Equal("0002 :" & vbTab & "32 FF FF" & vbTab & "LD" & vbTab & "($FFFF),A" & vbTab & "; BANK-8000-W", lines(1))

        dialog.RB_BIN形式.Checked = True
        dialog.CB_ヘッダあり.Checked = True
        ' The header fields take hex text, stored little-endian: SIZE "2000" becomes 0,&H20 at
        ' bytes 6-7, INIT "38" becomes &H38,0 at 8-9, PLAY "66" becomes &H66,0 at 10-11, and SOUND
        ' "2" is byte 15.
        dialog.TextBox_LOAD.Text = "0"
        dialog.TextBox_SIZE.Text = "2000"
        dialog.TextBox_INIT.Text = "38"
        dialog.TextBox_PLAY.Text = "66"
        dialog.TextBox_開始BANK.Text = "0"
        dialog.TextBox_BANK数.Text = "0"
        dialog.TextBox_SOUND.Text = "2"
        UI.WithModal(Sub() dialog.Btn_保存.PerformClick(), Sub(f) UI.ChooseFile(f, kss))
        Dim bytes = File.ReadAllBytes(kss)
        Assert.Equal({&H4B, &H53, &H43, &H43, 0, 0, 0, &H20, &H38, 0, &H66, 0, 0, 0, 0, 2}, bytes.Take(16).Select(Function(b) CInt(b)))
        Assert.Equal(Program, bytes.Skip(16).Take(Program.Length))
        ' The file is the 16-byte header plus SIZE $2000, which is 8192 image bytes.
        Assert.Equal(16 + 8192, bytes.Length)

        ' A header field left empty is asked for.
        dialog.TextBox_PLAY.Text = ""
        ' WithModal returns each message box it answered, as caption, a colon, then message and
        ' button texts.
        Dim shown = UI.WithModal(Sub() dialog.Btn_保存.PerformClick(), Sub(f) UI.Answer(f, DialogResult.OK))
        Assert.Equal({"PLAY:PLAYを入力してください。|OK"}, shown)
        dialog.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub ReferenceTablesListTheZ80OpcodesAndSegaPorts()
        ' The default instance is shared across tests, which is why the UI module turns off
        ' parallel runs.
        Dim form = WindowsApplication1.My.MyProject.Forms.Form1
        form.Show()
        form.MenuItem_オペコード表.PerformClick()
        Dim tables = WindowsApplication1.My.MyProject.Forms.参考資料
        Assert.Equal(256, tables.LV_00_FF.Items.Count)
        Assert.Equal("01|xx|yy||LD|BC，#$yyxx|BC←yyxx|-|-|-|-|-|-|-|-", Rows(tables.LV_00_FF)(1))
        Assert.Equal("ED|B3|||OTIR||OUTIをB=0まで繰り返す|?|1|-|?|-|?|1|-", Rows(tables.LV_ED).Single(Function(r) r.StartsWith("ED|B3")))
        Assert.Contains("FD|5E|zz||LD|E，(IY+zz)|E←(IY+zz)|-|-|-|-|-|-|-|-", Rows(tables.LV_FD))
        ' The CB table holds 248 rows, not 256.
        Assert.Equal(248, tables.LV_CB.Items.Count)
        Assert.Contains("$BE|VDP_VRAM_DATA|R/W|VDP データ (VRAM/CRAM)", Rows(tables.ListView_IO))
        Assert.StartsWith("SMS PSG (SN76489)", tables.RTxtBox_SEGA_PSG.Text)

        ' A column click sorts by that column, then the other way.
        UI.Raise(tables.LV_00_FF, "ColumnClick", New ColumnClickEventArgs(0))
        UI.Raise(tables.LV_00_FF, "ColumnClick", New ColumnClickEventArgs(0))
        ' Two clicks on column 0 sort it descending, so opcode FF comes first.
        Assert.Equal("FF", tables.LV_00_FF.Items(0).Text)
        tables.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub CalculatorShowsResultAndFlags()
        Dim form = WindowsApplication1.My.MyProject.Forms.Form1
        form.Show()
        form.MenuItem_論理演算.PerformClick()
        Dim calc = WindowsApplication1.My.MyProject.Forms.論理演算
        calc.RB_入力_16進数.Checked = True
        calc.RB_AND.Checked = True
        calc.Txt_入力1.Text = "F0"
        calc.Txt_入力2.Text = "3C"
        calc.Btn_計算.PerformClick()
        ' F0 AND 3C is 30. AND sets H, and 30 has two bits set, so the parity flag P is 1. S, Z, N
        ' and C stay 0.
        Assert.Equal({"30", "0", "0", "1", "1", "0", "0"}, {calc.Txt_結果.Text, calc.Txt_7BIT_S.Text, calc.Txt_6BIT_Z.Text, calc.Txt_4BIT_H.Text, calc.Txt_2BIT_P.Text, calc.Txt_1BIT_N.Text, calc.Txt_0BIT_C.Text})
        ' Two negatives give a positive: V is set.
        calc.RB_ADD.Checked = True
        calc.Txt_入力1.Text = "80"
        calc.Txt_入力2.Text = "80"
        calc.Btn_計算.PerformClick()
        ' 80 plus 80 is 100, so the byte is 00 and the carry flag C is 1.
        Assert.Equal({"00", "1", "1"}, {calc.Txt_結果.Text, calc.Txt_2BIT_P.Text, calc.Txt_0BIT_C.Text})
        calc.Close()
        form.Close()
    End Sub

    <Fact>
    Public Sub MemoryMapCountsBankWrites()
        Dim form = WindowsApplication1.My.MyProject.Forms.Form1
        form.Show()
        ' At offset &H100 the code loads A with 3 and stores it to $FFFF, then loads 1 and stores
        ' it to $FFFE. The 81920-byte image spans five 16K banks.
        UI.Drop(form, Save(Image(81920, &H100, New Byte() {&H3E, 3, &H32, &HFF, &HFF, &H3E, 1, &H32, &HFE, &HFF}), "map.sms"))
        form.MenuItem_メモリパップ推測.PerformClick()
        Dim map = WindowsApplication1.My.MyProject.Forms.メモリマップ解析
        map.Button1.PerformClick()
        ' Bank 1 maps to 04000 and bank 3 to 0C000 (3 × $4000), and each slot is written once.
        Assert.Equal({"ROM  4000-7FFF|[01] 04000-07FFF|1", "ROM  8000-BFFF|[03] 0C000-0FFFF|1"}, Rows(map.ListView_メモリマップ))
        ' An image whose last byte is &H32 is scanned to its end.
        UI.Drop(form, Save(Image(81920, &H100, New Byte() {&H3E, 3, &H32, &HFF, &HFF, &H3E, 1, &H32, &HFE, &HFF}, 81919, New Byte() {&H32}), "map32.sms"))
        map.Button1.PerformClick()
        ' The rows are unchanged, so the trailing byte adds no bank write.
        Assert.Equal({"ROM  4000-7FFF|[01] 04000-07FFF|1", "ROM  8000-BFFF|[03] 0C000-0FFFF|1"}, Rows(map.ListView_メモリマップ))
        map.Close()
        form.Close()
    End Sub

End Class
