Imports Xunit

''' <summary>
''' Checks the ROM address search on the loaded disk: I/O port, BIOS entry, work RAM and
''' opcode/operand searches, their error messages, and jumping from a result row to the listing.
''' Search clears the result list, applies the test's choices, presses 検索 with every message box
''' answered, and returns the result rows followed by the captured message texts. Only the result
''' list is cleared, so radio buttons, combo boxes and text fields stay as the previous call left
''' them, and several asserts rely on that carry-over.
''' </summary>
Public Class SearchTests

    ''' <summary>Clears the results, runs the ROM search and returns the result rows and any message.</summary>
    Private Shared Function Search(f As Global.WindowsApplication1.Form1, choose As Action) As List(Of String)
        f.Button_ROM検索_クリア.PerformClick()
        choose()
        Dim said = UI.WithModal(Sub() f.Button_ROM検索.PerformClick(), AddressOf Yes)
        ' Messages are cut to the part before their first "|". A call therefore yields hit rows, a
        ' no-hit row, or an error text.
        Return Rows(f.ListView_ROMアドレス検索).Concat(said.Select(Function(s) s.Split("|"c)(0))).ToList()
    End Function

    <Fact>
    Public Sub RomSearchFindsIoRegistersBiosEntriesWorkRamAndCodes()
        Dim f = Disk()
        Assert.Equal({"6004|L2:2000"}, Search(f, Sub()
                                                      f.RadioButton_IOポート.Checked = True
                                                      f.ComboBox_PSG等.SelectedIndex = 0
                                                  End Sub))
        ' BIOS entry 14 is found twice: once in list 2 at 600D and once in list 3 at E000.
        Assert.Equal({"600D|L2:$E1F8", "E000|L3:$E1F8"}, Search(f, Sub()
                                                                        f.RadioButton_BIOS.Checked = True
                                                                        f.ComboBo_BIOS.SelectedIndex = 14
                                                                    End Sub))
        ' RadioButton_BIOS is still checked from the previous call. Entry 84 hits the same two
        ' addresses, shown without the "$".
        Assert.Equal({"600D|L2:E1F8", "E000|L3:E1F8"}, Search(f, Sub() f.ComboBo_BIOS.SelectedIndex = 84))
        Assert.Equal({"6020|L2:0000"}, Search(f, Sub()
                                                      f.RadioButton_WRAM.Checked = True
                                                      f.ComboBox_WRAM.SelectedIndex = 0
                                                  End Sub))
        ' WRAM index 2 adds a second hit at 6024 to the 6020 that index 0 finds.
        Assert.Equal({"6020|L2:0000", "6024|L2:0001"}, Search(f, Sub() f.ComboBox_WRAM.SelectedIndex = 2))
        Assert.Equal({"6004|L2:8D0020"}, Search(f, Sub()
                                                        f.RadioButton_コードランド.Checked = True
                                                        f.TxtBox_オペコード.Text = "8D"
                                                        f.TxtBox_オペランド.Text = "2000"
                                                    End Sub))
        ' An empty opcode matches any byte and shows as "??" before the operand bytes 00 20.
        Assert.Equal({"6004|L2:??0020"}, Search(f, Sub() f.TxtBox_オペコード.Text = ""))
        ' The opcode is still empty from the line above. A one-byte operand is written after "?? "
        ' with a space.
        Assert.Equal({"6007|L2:?? FF"}, Search(f, Sub() f.TxtBox_オペランド.Text = "FF"))
        Assert.Equal({"6002|L2:A9 10"}, Search(f, Sub()
                                                       ' With both fields set, the match is the exact pair
                                                       ' A9 10 at 6002.
                                                       f.TxtBox_オペコード.Text = "A9"
                                                       f.TxtBox_オペランド.Text = "10"
                                                   End Sub))
    End Sub

    <Fact>
    Public Sub RomSearchReportsMissingChoicesAndNoHits()
        Dim f = Disk()
        ' A search with no hit gives a single なし row that carries the searched address.
        Assert.Equal({"なし|$2007"}, Search(f, Sub()
                                                  f.RadioButton_IOポート.Checked = True
                                                  f.ComboBox_PSG等.SelectedIndex = 9
                                              End Sub))
        ' With the code search chosen, an empty operand stops the search with this message and no
        ' rows.
        Assert.Equal({"入力エラー:オペランドを入力してください。"}, Search(f, Sub()
                                                                     f.RadioButton_コードランド.Checked = True
                                                                     f.TxtBox_オペランド.Text = ""
                                                                 End Sub))
        ' With no search kind checked there is nothing to search for, so only the error comes
        ' back.
        Assert.Equal({"検索エラー:検索するものを選択してください。"}, Search(f, Sub()
                                                                    For Each r In {f.RadioButton_IOポート, f.RadioButton_BIOS, f.RadioButton_WRAM, f.RadioButton_コードランド}
                                                                        r.Checked = False
                                                                    Next
                                                                End Sub))
    End Sub

    <Fact>
    Public Sub DoubleClickOnAResultJumpsToItsRow()
        Dim f = Disk()
        Search(f, Sub()
                      f.RadioButton_BIOS.Checked = True
                      f.ComboBo_BIOS.SelectedIndex = 14
                  End Sub)
        Dim results = f.ListView_ROMアドレス検索
        ' Tab index 1 shows list 2, so the first hit, 600D in list 2, is selected without a
        ' question.
        f.TabControl1.SelectedIndex = 1
        results.Items(0).Selected = True
        UI.Raise(results, "DoubleClick", EventArgs.Empty)
        Assert.Equal("600D", Selected(f.ListView_リスト2_アセンブラ表示))

        ' A row of another list asks first, then switches to it.
        results.Items(1).Selected = True
        ' The second hit lies in list 3. Yes answers the one question, after which tab 2 is shown
        ' with E000 selected.
        Dim asked = UI.WithModal(Sub() UI.Raise(results, "DoubleClick", EventArgs.Empty), AddressOf Yes)
        Assert.Single(asked)
        Assert.Equal(2, f.TabControl1.SelectedIndex)
        Assert.Equal("E000", Selected(f.ListView_リスト3_アセンブラ表示))
    End Sub

End Class
