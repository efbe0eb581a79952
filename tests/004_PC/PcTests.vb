Imports Xunit
Imports PCエンジン音楽

Public Class PcTests

    ''' <summary>
    ''' Forms and Settings are the project's shared default instances, so every test sees the same
    ''' Form1 and the same settings until Settings.Reset is called.
    ''' </summary>
    Private Shared ReadOnly Forms As Global.PCエンジン音楽.My.MyProject.MyForms = Global.PCエンジン音楽.My.MyProject.Forms
    Private Shared ReadOnly Settings As Global.PCエンジン音楽.My.MySettings = Global.PCエンジン音楽.My.MySettingsProperty.Settings
    Private Shared ReadOnly Dir As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "part004")).FullName

    ''' <summary>An 8 KB image: byte i is i*7+k, the song list at $1F00 is 0, 2, 1. The sample rows of
    ''' the title table carry the CRCs of k = 1, 2 and 3.</summary>
    Private Shared Function Rom(k As Integer, name As String) As String
        ' For k = 1, byte 2 is 2*7+1 = 15 (&H0F) and byte 40 is 281 And &HFF = 25 (&H19); each k
        ' gives a different image and so a different CRC.
        Dim b = Enumerable.Range(0, 8192).Select(Function(i) CByte((i * 7 + k) And &HFF)).ToArray()
        b(&H1F00) = 0 : b(&H1F01) = 2 : b(&H1F02) = 1
        Dim path = IO.Path.Combine(Dir, name)
        IO.File.WriteAllBytes(path, b)
        Return path
    End Function

    Private Shared Function Main() As Form1
        Dim f = Forms.Form1
        f.Show()
        Return f
    End Function

    ''' <summary>Saves straight into a fixed folder, named after the ROM.</summary>
    Private Shared Function BuildInto(folder As String, k As Integer) As Byte()
        Settings.保存フォルダ選択 = False
        Settings.保存フォルダ名 = folder
        Settings.ファイル名設定 = True
        Dim f = Main()
        f.RadioButton_形式HES.Checked = True
        UI.Drop(f, Rom(k, "rom" & k & ".pce"))
        f.Button_HES作成.PerformClick()
        ' Reset puts the settings back to their defaults right after the build, so the fixed
        ' folder does not carry over into later tests.
        Settings.Reset()
        Return IO.File.ReadAllBytes(IO.Path.Combine(folder, "rom" & k & ".hes"))
    End Function

    <Fact>
    Public Sub DroppedRomIsLookedUpByItsCrc()
        Dim f = Main()
        UI.Drop(f, Rom(1, "one.pce"))
        ' The expected title, counts, load address and MPR bytes are those of the sample row whose
        ' CRC matches Rom(1).
        Assert.Equal({"サンプル1 (sample row)", "1990 サンプル", "種類 : HuCARD", "3", "2", "1", "E000", "FF F8 01 02 03 04 05 00"},
                     {f.TextBox_タイトル.Text, f.TextBox_コピーライト.Text, f.TextBox_その他.Text, f.TextBox_曲数.Text, f.TextBox_BGM.Text, f.TextBox_SE.Text, f.TextBox_LOAD.Text,
                      String.Join(" ", {f.TextBox_MPR0, f.TextBox_MPR1, f.TextBox_MPR2, f.TextBox_MPR3, f.TextBox_MPR4, f.TextBox_MPR5, f.TextBox_MPR6, f.TextBox_MPR7}.Select(Function(t) t.Text))})
        Assert.True(f.Button_HES作成.Enabled)
        Assert.Equal("[HES作成]をクリックしてください。", f.TextBox_コメント.Text)
        ' Commands split at " C " and " X "; an empty patch list is one empty entry.
        Assert.Equal({"C 20,20,E0", "C 1F00,1F00,3", "X 0,400,1"}, Module1.COM)
        Assert.Equal({"300-302[01 02 03"}, Module1.PACH)

        UI.Drop(f, Rom(9, "unknown.pce"))
        ' Rom(9) matches no CRC in the table, so the build button is disabled and the title
        ' cleared.
        Assert.Equal("このROMファイルは対応していません。", f.TextBox_コメント.Text)
        Assert.False(f.Button_HES作成.Enabled)
        Assert.Equal("", f.TextBox_タイトル.Text)
    End Sub

    <Fact>
    Public Sub ChainedRowsAddTheirCommandsAndPatches()
        Dim f = Main()
        UI.Drop(f, Rom(3, "chain.pce"))
        Assert.Equal("サンプル3 (sample rows, a chain)", f.TextBox_タイトル.Text)
        ' Full-width spaces split too; the row after the chain (no number) ends it.
        Assert.Equal({"C 40,40,10", "C　50,50,10", "C 1F00,1F00,3"}, Module1.COM)
        Assert.Equal({"100[AA", "101[BB"}, Module1.PACH)
        Dim hes = BuildInto(Dir, 3)
        Dim image = IO.File.ReadAllBytes(IO.Path.Combine(Dir, "chain.pce"))
        ' The chain's commands C 40,40,10 and C 50,50,10 together copy $40-$5F, the 32 bytes
        ' compared here.
        Assert.Equal(image.Skip(&H40).Take(&H20), hes.Skip(&H40).Take(&H20))
        ' The patches 100[AA and 101[BB put AA and BB at $100 and $101.
        Assert.Equal({&HAA, &HBB}, hes.Skip(&H100).Take(2).Select(Function(b) CInt(b)))
    End Sub

    <Fact>
    Public Sub HesIsBuiltByteByByte()
        Dim saved = IO.Path.Combine(Dir, "dialog.hes")
        IO.File.Delete(saved)
        Dim f = Main()
        f.RadioButton_形式HES.Checked = True
        UI.Drop(f, Rom(1, "one.pce"))
        Dim image = IO.File.ReadAllBytes(IO.Path.Combine(Dir, "one.pce"))
        ' The handler gives the save dialog its path; the one message seen names the ROM.
        Dim seen = UI.WithModal(Sub() f.Button_HES作成.PerformClick(), Sub(d) UI.ChooseFile(d, saved))
        Assert.Contains("one", seen.Single())
        Assert.Equal("HESファイルを作成しました。", f.TextBox_コメント.Text)

        ' want starts all zero, and only the command ranges, the patch, the header, the vectors at
        ' $1FF0 and the reset code at $1000 are filled in, so every other byte of the HES must be
        ' zero.
        Dim want(&H1FFF) As Byte
        Array.Copy(image, &H20, want, &H20, &HE0)                       ' C 20,20,E0
        Array.Copy(image, &H1F00, want, &H1F00, 3)                      ' C 1F00,1F00,3 (X 0,400,1 writes nothing)
        want(&H300) = 1 : want(&H301) = 2 : want(&H302) = 3           ' 300-302[01 02 03
        Dim header As Byte() = {&H48, &H45, &H53, &H4D, &H80, 0, 0, &HE0, &HFF, &HF8, 1, 2, 3, 4, 5, 0,
                                &H44, &H41, &H54, &H41, 0, &H20, 0, 0, 0, 0, 0, 0, &H1F, 0, 3, 3}
        header.CopyTo(want, 0)
        Dim vectors As Byte() = {&H40, &HFF, &HFF, &HFF, &HFF, &HFF, &HF0, &HFF, &H10, &HE0, &H20, &HE0, &HF0, &HFF, 0, &HF0}
        vectors.CopyTo(want, &H1FF0)
        Dim reset = Global.PCエンジン音楽.My.Resources.RST3F
        ' The values 01 to 05 written into the template are the MPR values the title row gives,
        ' and 00 E0 matches the load address E000.
        reset(10) = 1 : reset(14) = 2 : reset(18) = 3 : reset(22) = 4 : reset(26) = 5 : reset(138) = 0 : reset(139) = &HE0
        reset.CopyTo(want, &H1000)
        ' The whole 8 KB file must match want exactly.
        Assert.Equal(want, IO.File.ReadAllBytes(saved))
    End Sub

    <Fact>
    Public Sub PceFormatGoesIntoTheFixedFolderWithTheSuffix()
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(Dir, "fixed")).FullName
        Settings.保存フォルダ選択 = False
        Settings.保存フォルダ名 = folder
        Settings.ファイル名設定 = True
        Dim f = Main()
        UI.Drop(f, Rom(1, "one.pce"))
        f.RadioButton_形式PCE.Checked = True
        f.Button_HES作成.PerformClick()
        ' With ファイル名設定 on, the PCE file takes the ROM name plus the [music] suffix and lands in
        ' the fixed folder without a dialog.
        Assert.True(IO.File.Exists(IO.Path.Combine(folder, "one[music].pce")))
        ' A title name with an empty title is refused; a missing folder is reported.
        Settings.ファイル名設定 = False
        f.TextBox_タイトル.Text = ""
        ' Turning ファイル名設定 off with an empty title yields exactly one message, starting 曲名エラー:.
        Assert.StartsWith("曲名エラー:", UI.WithModal(Sub() f.Button_HES作成.PerformClick(), Sub(m) UI.Answer(m, DialogResult.OK)).Single())
        Settings.ファイル名設定 = True
        Settings.保存フォルダ名 = IO.Path.Combine(folder, "missing")
        Assert.StartsWith("保存フォルダエラー:", UI.WithModal(Sub() f.Button_HES作成.PerformClick(), Sub(m) UI.Answer(m, DialogResult.OK)).Single())
        ' Switching back to HES and resetting the settings leaves the shared form and settings as
        ' the other tests expect.
        f.RadioButton_形式HES.Checked = True
        Settings.Reset()
    End Sub

    <Fact>
    Public Sub RowWithoutCommandsOrSongListStillBuilds()
        Dim hes = BuildInto(Dir, 2)
        ' No song-list offset gives 0000; the RST2F template is used for a type other than 3F.
        Assert.Equal({0, 0, 2, 2}, hes.Skip(28).Take(4).Select(Function(b) CInt(b)))
        ' Offset 9 of the reset code reads A9 for this row, which comes from RST2F rather than
        ' RST3F.
        Assert.Equal(&HA9, hes(&H1000 + 9))
        ' This row has no copy command, so $20 keeps the zero it starts with.
        Assert.Equal(0, hes(&H20))
    End Sub

    <Fact>
    Public Sub HesIsLoadedForEditingAndItsOrderCopiedAndCleared()
        Dim hes = IO.Path.Combine(Dir, "edit.hes")
        ' The built HES is written under a new name, so loading it for editing leaves the build
        ' output alone.
        IO.File.WriteAllBytes(hes, BuildInto(Dir, 1))
        Dim f = Main()
        UI.Drop(f, hes)
        Assert.Equal(1, f.TabControl1.SelectedIndex)
        ' The song list 0, 2, 1 at $1F00 is shown one-based beside each S-No: 1|1, 2|3, 3|2.
        Assert.Equal({"1|1", "2|3", "3|2"}, Rows(f.ListView_HES_E))
        Assert.Equal({"1 - 3", "トラック数：3"}, {f.Label_HES_E_使用できる曲No.Text, f.Label_現在トラック数.Text})
        Assert.True(f.Button_HES_E_編集.Enabled)

        f.Button_HES_E_曲Noコピー.PerformClick()
        ' The copied text ends in a newline, which adds the trailing empty line.
        Assert.Equal({"1", "3", "2", ""}, f.RichTextBox_HES_E.Lines)
        Assert.Equal("3", f.Label_HES_E_TRACK数.Text)
        ' With text in the box the copy asks first; No keeps the text.
        f.RichTextBox_HES_E.Text = "2"
        ' The copy asks only when the box already holds text.
        UI.WithModal(Sub() f.Button_HES_E_曲Noコピー.PerformClick(), Sub(m) UI.Answer(m, DialogResult.No))
        Assert.Equal("2", f.RichTextBox_HES_E.Text)
        f.Button_HES_E_クリア.PerformClick()
        Assert.Equal({"", "0"}, {f.RichTextBox_HES_E.Text, f.Label_HES_E_TRACK数.Text})
    End Sub

    <Fact>
    Public Sub OnlyHesFilesMadeByTheToolAreEdited()
        Dim f = Main()
        Dim built = BuildInto(Dir, 1)
        Dim bad = Function(name As String, change As Action(Of Byte()))
                      ' Each case corrupts its own clone, so built stays as the tool made it for
                      ' the next case.
                      Dim b = CType(built.Clone(), Byte())
                      change(b)
                      Dim path = IO.Path.Combine(Dir, name)
                      IO.File.WriteAllBytes(path, b)
                      Return UI.WithModal(Sub() UI.Drop(f, path), Sub(m) UI.Answer(m, DialogResult.OK)).Single()
                  End Function
        ' Changing byte 3, byte 4 or byte 29 each raises its own numbered error, and a refused
        ' file leaves editing disabled.
        Assert.StartsWith("HESファイルエラー[1]:", bad("notm.hes", Sub(b) b(3) = 0))
        Assert.StartsWith("HESファイルエラー[3]:", bad("ver.hes", Sub(b) b(4) = &H10))
        Assert.StartsWith("HESファイルエラー[4]:", bad("short.hes", Sub(b) b(29) = &H80))
        Assert.False(f.Button_HES_E_編集.Enabled)
    End Sub

    <Fact>
    Public Sub NewOrderIsCheckedThenWrittenAsSNoEdit()
        Dim hes = IO.Path.Combine(Dir, "order.hes")
        IO.File.WriteAllBytes(hes, BuildInto(Dir, 1))
        Dim f = Main()
        UI.Drop(f, hes)
        Dim refused = Function(text As String)
                          f.RichTextBox_HES_E.Text = text
                          Return UI.WithModal(Sub() f.Button_HES_E_編集.PerformClick(), Sub(m) UI.Answer(m, DialogResult.OK)).Single()
                      End Function
        ' S-No 4 is out of range for a three-song file (1-3).
        Assert.StartsWith("S-Noエラー:トラック2が使用可能[S-No]ではありません。(1-3まで)", refused("1" & vbLf & "4"))
        ' The blank second line is reported even though a valid line follows it.
        Assert.StartsWith("入力エラー:トラック2が入力されていません。", refused("1" & vbLf & vbLf & "2"))
        Assert.StartsWith("数値エラー:トラック1が数値ではありません。", refused("x"))
        ' Typing lets digits and Enter (a new line for the next track) through, and no letter.
        Dim keys = {"3"c, ChrW(13), "x"c}.Select(Function(c) New KeyPressEventArgs(c)).ToArray()
        For Each key In keys
            UI.Raise(f.RichTextBox_HES_E, "KeyPress", key)
        Next
        ' Handled is false for the keys let through and true for the letter, which is swallowed.
        Assert.Equal({False, False, True}, keys.Select(Function(k) k.Handled))

        Dim saved = IO.Path.Combine(Dir, "order (S-No編集).hes")
        IO.File.Delete(saved)
        f.RichTextBox_HES_E.Text = "3" & vbLf & "1" & vbLf
        Dim seen = UI.WithModal(Sub() f.Button_HES_E_編集.PerformClick(),
                                Sub(m) If m.Text = "完了" Then UI.Answer(m, DialogResult.OK) Else UI.ChooseFile(m, saved))
        Assert.Contains("order (S-No編集)", seen(0))
        Dim b = IO.File.ReadAllBytes(saved)
        ' The new order has two tracks: byte 31 drops from 3 to 2, while byte 30 keeps 3.
        Assert.Equal({3, 2}, {CInt(b(30)), CInt(b(31))})
        ' Each S-No is written less one, so 3 → 2 and 1 → 0; the third slot, 1 before, now reads
        ' 0.
        Assert.Equal({2, 0, 0}, b.Skip(&H1F00).Take(3).Select(Function(x) CInt(x)))
    End Sub

    <Fact>
    Public Sub HelpWindowAndTabSizes()
        Dim f = Main()
        f.TabControl1.SelectedIndex = 1
        f.Button1.PerformClick()
        Assert.True(Forms.曲順編集方法.Visible)
        Assert.Contains("(S-No編集)", Forms.曲順編集方法.Controls(0).Text)
        Forms.曲順編集方法.Close()
        ' Tab 1 makes the window 402×500 and tab 0 puts it back to 402×290.
        Assert.Equal(New Size(402, 500), f.Size)
        f.TabControl1.SelectedIndex = 0
        Assert.Equal(New Size(402, 290), f.Size)
    End Sub

    <Fact>
    Public Sub SaveSettingsDialogKeepsItsChoices()
        Dim choose = Sub(d As Form)
                         Dim s = CType(d, 保存設定)
                         ' choose sets the dialog's controls and closes it; the test then checks
                         ' what was stored.
                         s.RadioButton_フォルダ指定.Checked = True
                         s.TextBox_フォルダ名.Text = "/tmp/hes"
                         s.RadioButton_song.Checked = True
                         s.TextBox_語尾文字.Text = ""
                         d.Close()
                     End Sub
        Dim f = Main()
        UI.WithModal(Sub() f.保存設定ToolStripMenuItem1.PerformClick(), choose)
        ' Saving and reloading checks that the values survive the settings store, not only the
        ' copy in memory.
        Settings.Save()
        Settings.Reload()
        ' An empty suffix is kept as no suffix.
        Assert.Equal({"False", "/tmp/hes", "False", "False", ""},
                     {CStr(Settings.保存フォルダ選択), Settings.保存フォルダ名, CStr(Settings.ファイル名設定), CStr(Settings.PCEフォーマット名語尾選択), Settings.PCEフォーマット語尾名})
        ' Reset keeps these choices from reaching the other tests.
        Settings.Reset()
    End Sub

    <Fact>
    Public Sub TitleListShowsMarkedRowsAndSorts()
        Dim f = Main()
        f.対応タイトルToolStripMenuItem1.PerformClick()
        Dim list = Forms.対応タイトル.ListView_KSS
        Assert.Equal({"0001|サンプル1 (sample row)|2|1|3|-|サンプル|1990",
                      "0002|サンプル3 (sample rows, a chain)|10|2|12|○|サンプル|1992",
                      "0003|サンプル2 (sample row)|1|1|2|-|サンプル|1991"}, Rows(list))
        UI.Raise(list, "ColumnClick", New ColumnClickEventArgs(7))
        ' Column 7 is the year: ascending 1990, 1991, 1992 gives 0001, 0003, 0002, and the second
        ' click reverses it.
        Assert.Equal({"0001", "0003", "0002"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        UI.Raise(list, "ColumnClick", New ColumnClickEventArgs(7))
        Assert.Equal({"0002", "0003", "0001"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' The BGM, SE and ALL counts sort by value.
        UI.Raise(list, "ColumnClick", New ColumnClickEventArgs(2))
        ' A text sort would give 1, 10, 2; the numeric sort gives 1, 2, 10.
        Assert.Equal({"1", "2", "10"}, list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        Forms.対応タイトル.Close()
    End Sub

End Class
