Imports Xunit

''' <summary>
''' Exercises the row commands of list 1 and the windows they open. Most tests start from Listed,
''' select a row with Pick and fire a button or menu item, then read the selection, marker boxes,
''' bookmark list, clipboard or search result list back. Dialogs shown modally are driven inside the
''' WithModal callback, while modeless ones such as リスト内検索 and ニーモニック詳細 are reached through
''' My.MyProject.Forms and closed at the end. Two tests drop their own listing files, written in
''' code page 932 as pipe-separated lines, to get short lists with known ends.
''' </summary>
Public Class ListTests

    ''' <summary>
    ''' Removing CR and splitting on LF gives the same lines for CRLF and LF text.
    ''' </summary>
    Private Shared Function Lines(text As String) As String()
        Return text.Replace(vbCr, "").Split(vbLf(0))
    End Function

    ''' <summary>
    ''' SelectedItems(0) throws when no row is selected, so a missed selection fails the test at
    ''' once.
    ''' </summary>
    Private Shared Function Selected(f As Global.WindowsApplication1.Form1) As String
        Return f.ListView_リスト1_アセンブラ表示.SelectedItems(0).Text
    End Function

    <Fact>
    Public Sub DoubleClickFollowsTargetsAndMarkersStepBack()
        Dim f = Listed()
        ' Both markers are emptied first so the marker boxes hold only what this test records.
        f.Buttonリスト1_マーキングクリア1.PerformClick()
        f.Buttonリスト1_マーキングクリア2.PerformClick()
        f.RadioButton_リスト1_マーキング1.Checked = True
        Pick(f, "0205")
        ' Double-clicking CALL $0210 selects the target and writes the row left, 0205, into marker
        ' 1; the second double-click, on 0210, writes 0210.
        UI.Raise(f.ListView_リスト1_アセンブラ表示, "DoubleClick", EventArgs.Empty)
        Assert.Equal("0210", Selected(f))
        Assert.Equal("0205", f.TextBox_リスト1_マーキング1.Text)
        UI.Raise(f.ListView_リスト1_アセンブラ表示, "DoubleClick", EventArgs.Empty)
        Assert.Equal("0210", f.TextBox_リスト1_マーキング1.Text)
        ' BBS takes its target from the text after the bit.
        Pick(f, "0225")
        UI.Raise(f.ListView_リスト1_アセンブラ表示, "DoubleClick", EventArgs.Empty)
        ' The operand is $F4.BIT0,$022E, so the row selected is 022E, not 00F4.
        Assert.Equal("022E", Selected(f))

        ' "<<" goes to the shown mark, then shows the one before it; "X" clears.
        f.Button_リスト1_マーキング戻る1.PerformClick()
        ' The marks recorded so far are 0205, 0210 and 0225; each press selects the shown one and
        ' puts the one before it in the box.
        Assert.Equal("0225", Selected(f))
        Assert.Equal("0210", f.TextBox_リスト1_マーキング1.Text)
        f.Button_リスト1_マーキング戻る1.PerformClick()
        Assert.Equal("0205", f.TextBox_リスト1_マーキング1.Text)

        ' The context menu marks into M1 or M2 and switches between them.
        Pick(f, "0217")
        ' M2 records the selected row in marker 2 and switches the radio button to it; M1M2
        ' switches back to marker 1.
        f.ToolStripMenuItem_M2.PerformClick()
        Assert.Equal("0217", f.TextBox_リスト1_マーキング2.Text)
        Assert.True(f.RadioButton_リスト1_マーキング2.Checked)
        f.ToolStripMenuItem_M1M2.PerformClick()
        Assert.True(f.RadioButton_リスト1_マーキング1.Checked)
        f.ToolStripMenuItem_M1.PerformClick()
        Assert.Equal("0217", f.TextBox_リスト1_マーキング1.Text)
        f.Buttonリスト1_マーキングクリア1.PerformClick()
        Assert.Equal("", f.TextBox_リスト1_マーキング1.Text)
    End Sub

    <Fact>
    Public Sub AddressBoxScrollsToTheAddress()
        Dim f = Listed()
        ' Setting the text scrolls with no button press; the second address also goes through the
        ' jump button.
        f.TextBox_リスト1_アドレスジャンプ.Text = "0219"
        Assert.Equal("0219", f.ListView_リスト1_アセンブラ表示.TopItem.Text)
        f.TextBox_リスト1_アドレスジャンプ.Text = "1000"
        f.Button_リスト1_アドレスジャンプ.PerformClick()
        Assert.Equal("1000", f.ListView_リスト1_アセンブラ表示.TopItem.Text)
        f.Button_リスト1_アドレスクリア.PerformClick()
        Assert.Equal("", f.TextBox_リスト1_アドレスジャンプ.Text)
    End Sub

    <Fact>
    Public Sub BookmarksAddJumpAndRemove()
        Dim f = Listed()
        f.ComboBox_BM1.Items.Clear()
        ' "219" is typed without a leading zero and listed as "0219", matching the form of the
        ' address the menu adds from row 0225.
        f.TextBox_BM1.Text = "219"
        f.Button_BM1.PerformClick()
        Pick(f, "0225")
        f.ToolStripMenuItem_BM.PerformClick()
        Assert.Equal({"0219", "0225"}, f.ComboBox_BM1.Items.Cast(Of String))
        f.ComboBox_BM1.SelectedIndex = 0
        f.Button_JP_BM1.PerformClick()
        Assert.Equal("0219", f.ListView_リスト1_アセンブラ表示.TopItem.Text)
        ' Button_CL_BM1 removes the selected entry 0219 from the list, while Button_TCL_BM1 only
        ' empties the text box.
        f.Button_CL_BM1.PerformClick()
        Assert.Equal({"0225"}, f.ComboBox_BM1.Items.Cast(Of String))
        f.Button_TCL_BM1.PerformClick()
        Assert.Equal("", f.TextBox_BM1.Text)
    End Sub

    <Fact>
    Public Sub ListSearchFindsMatchingRows()
        Dim f = Listed()
        Pick(f, "0203")
        ' The search window opens filled with the selected row's bytes and RB_MNEM2 chosen;
        ' results are six-digit addresses with the matched field.
        f.TSM_リスト内検索.PerformClick()
        Dim s = Global.WindowsApplication1.My.MyProject.Forms.リスト内検索
        Assert.Equal("E4 F4", s.TextBox_OPOR.Text)
        Assert.True(s.RB_MNEM2.Checked)
        s.Button_検索.PerformClick()
        Assert.Equal({"000203|A,$F4"}, Rows(f.ListView_ROMアドレス検索))
        s.RB_MNEM1.Checked = True
        s.Button_検索.PerformClick()
        ' The MOV1 rows at 0228 and 022B are not returned, so the mnemonic must match as a whole.
        Assert.Equal({"000200|MOV", "000203|MOV", "000217|MOV", "000219|MOV"}, Rows(f.ListView_ROMアドレス検索))
        ' A result jumps like any search result.
        f.ListView_ROMアドレス検索.Items(2).Selected = True
        ' Items(2) is 000217, so the double-click selects row 0217 in list 1.
        UI.Raise(f.ListView_ROMアドレス検索, "DoubleClick", EventArgs.Empty)
        Assert.Equal("0217", Selected(f))
        s.Close()
    End Sub

    <Fact>
    Public Sub RedisassemblesFromOneAndTwoBytesOn()
        Dim f = Listed()
        Dirty = True
        Pick(f, "0205")
        Assert.True(f.ToolStripMenuItem_再逆アセ2.Enabled)
        ' Option 1 from 0205 lists 3F as a single DB byte and decodes again from 0206, meeting the
        ' old rows at 0208; 0205 sits at index &H202 because 0200 and 0203 take one row each.
        UI.WithModal(Sub() f.ToolStripMenuItem_再逆アセ1.PerformClick(), Sub(d) CType(d, Global.WindowsApplication1.再逆アセ).Button1.PerformClick())
        Assert.Equal({"0205|3F|DB||", "0206|10 02|BPL|$020A|", "0208|FE FE|DBNZ|Y,$0208|", "020A|DE 12 F3|CBNE|$12+X,$0200|"},
                     Rows(f.ListView_リスト1_アセンブラ表示).Skip(&H202).Take(4))
        Pick(f, "0200")
        ' Option 2 from 0200 lists two bytes, 8F and AA, as DB and decodes from 0202 on.
        UI.WithModal(Sub() f.ToolStripMenuItem_再逆アセ2.PerformClick(), Sub(d) CType(d, Global.WindowsApplication1.再逆アセ).Button1.PerformClick())
        Assert.Equal({"0200|8F|DB||", "0201|AA|DB||", "0202|F4 E4|MOV|A,$E4+X|", "0204|F4 3F|MOV|A,$3F+X|", "0205|3F|DB||"},
                     Rows(f.ListView_リスト1_アセンブラ表示).Skip(&H200).Take(5))
    End Sub

    <Fact>
    Public Sub RowEditorEditsInsertsAndDeletes()
        Dim f = Listed()
        Dirty = True
        Pick(f, "0217")
        ' Btn_編集 writes "memo" into row 0217 itself; the bytes and comment set next go in through
        ' Btn_OK as a new row above it with the same address.
        UI.WithModal(Sub() f.ToolStripMenuItem_行挿入.PerformClick(),
                     Sub(d)
                         Dim e = CType(d, Global.WindowsApplication1.行編集)
                         e.TxtBox_other.Text = "memo"
                         e.Btn_編集.PerformClick()
                         e.TxtBox_OPC.Text = "8F"
                         e.TxtBox_OPR1.Text = "AA"
                         e.TxtBox_OPR2.Text = "F4"
                         e.TxtBox_other.Text = "new"
                         e.Btn_OK.PerformClick()
                         e.Close()
                     End Sub)
        Dim list = f.ListView_リスト1_アセンブラ表示
        ' Row 0217 is at index &H209, since the ten rows 0200 through 0217 start at &H200.
        Assert.Equal({"0217|8F AA F4|MOV|$F4,#$AA|new", "0217|E8 12|MOV|A,#$12|memo"}, Rows(list).Skip(&H209).Take(2))

        list.Items(&H209).Selected = True
        ' Only the text before the first "|" of each recorded message is compared; deleting index
        ' &H209 removes the inserted row, so the edited original moves up and stays selected.
        Dim seen = UI.WithModal(Sub() f.行削除ToolStripMenuItem.PerformClick(), AddressOf Yes)
        Assert.Equal({"行削除:「0217」を削除しますか？"}, seen.Select(Function(s) s.Split("|"c)(0)))
        Assert.Equal("0217|E8 12|MOV|A,#$12|memo", Rows(list)(&H209))
        Assert.Equal("0217", Selected(f))
    End Sub

    <Fact>
    Public Sub JumpAndDeleteNearTheEndSelectTheirRows()
        Dim f = Main()
        Dirty = True
        ' Enumerable.Range(1, 99) adds NOP rows 0001 to 0063 after the CALL row, 100 rows in all,
        ' so the call target is the last row.
        UI.Drop(f, Save("end.dsp", Text.Encoding.GetEncoding(932).GetBytes(
                        "100|0|0|0|0" & vbCrLf & "L1|L2|L3|L4|" & vbCrLf & "0000|3F 63 00|CALL|$0063|" & vbCrLf &
                        String.Concat(Enumerable.Range(1, 99).Select(Function(i) Hex(i).PadLeft(4, "0"c) & "|00|NOP||" & vbCrLf)))))
        f.TabControl1.SelectedIndex = 0
        Pick(f, "0000")
        UI.Raise(f.ListView_リスト1_アセンブラ表示, "DoubleClick", EventArgs.Empty)
        Assert.Equal("0063", Selected(f))

        ' The row editor's delete selects the row that moves up into the deleted one's place.
        Pick(f, "0062")
        Dim editor As Form = Nothing
        ' The editor and its delete confirmation both come through this callback, so the editor is
        ' kept for disposal and any other dialog is answered Yes.
        UI.WithModal(Sub() f.ToolStripMenuItem_行挿入.PerformClick(),
                     Sub(d)
                         If TypeOf d Is Global.WindowsApplication1.行編集 Then
                             editor = d
                             CType(d, Global.WindowsApplication1.行編集).Btn_行削除.PerformClick()
                             d.Close()
                         Else
                             Yes(d)
                         End If
                     End Sub)
        editor.Dispose()
        ' Deleting 0062 leaves 99 rows, and 0063, now at index 98, is the one selected.
        Assert.Equal(99, f.ListView_リスト1_アセンブラ表示.Items.Count)
        Assert.Equal("0063", Selected(f))
    End Sub

    <Fact>
    Public Sub CopiesOneSeveralAndAllLines()
        Dim f = Listed()
        Pick(f, "0200")
        f.行ToolStripMenuItem.PerformClick()
        ' A single copied line has "address :", tab-separated bytes, mnemonic and operand, "; "
        ' before the comment and a closing CRLF.
        Assert.Equal("0200 :" & vbTab & "8F AA F4" & vbTab & "MOV" & vbTab & "$F4,#$AA" & vbTab & "; Port-0" & vbCrLf, Clipboard.GetText())
        UI.WithModal(Sub() f.行数指定ToolStripMenuItem.PerformClick(),
                     Sub(d)
                         Dim c = CType(d, Global.WindowsApplication1.コピー行数指定)
                         ' Three lines from 0200 give 0200, 0203 and 0205, and the selection stays
                         ' on 0200.
                         c.NumericUpDown_コピー行数.Value = 3
                         c.Button1.PerformClick()
                     End Sub)
        Assert.Equal({"0200 :", "0203 :", "0205 :"}, Clipboard.GetText().Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Split(vbTab(0))(0)))
        Assert.Equal("0200", Selected(f))

        ' The whole of a short (reopened) listing.
        Dirty = True
        UI.Drop(f, Save("short.dsp", Text.Encoding.GetEncoding(932).GetBytes(
                        "1|2|0|0|0" & vbCrLf & "L1|L2|L3|L4|" & vbCrLf & "0000|00|NOP||" & vbCrLf & "0400|6F|RET||終わり" & vbCrLf & "0401|E8 12|MOV|A,#$12|" & vbCrLf)))
        f.TabControl1.SelectedIndex = 1
        f.ListView_リスト2_アセンブラ表示.Items(0).Selected = True
        f.選択リストコピーToolStripMenuItem.PerformClick()
        ' Only 0400 and 0401 are copied, not the file's 0000 row; here a short byte field or an
        ' empty operand is followed by an extra tab, unlike the single-line copy.
        Assert.Equal("0400 :" & vbTab & "6F" & vbTab & vbTab & "RET" & vbTab & vbTab & vbTab & "; 終わり" & vbCrLf &
                     "0401 :" & vbTab & "E8 12" & vbTab & vbTab & "MOV" & vbTab & "A,#$12" & vbTab & vbTab & "; " & vbCrLf, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub MnemonicDetailsShowTheOpcodeEntry()
        Dim f = Listed()
        Pick(f, "0200")
        f.ニーモニック詳細ToolStripMenuItem.PerformClick()
        Dim d = Global.WindowsApplication1.My.MyProject.Forms.ニーモニック詳細
        ' The title carries the row's bytes, and the text gives the instruction, its operation,
        ' the flag table and, for 8F, 3 bytes and 5 cycles.
        Assert.Equal("ニーモニック詳細 (CODE/RAND：8F AA F4)", d.Text)
        Assert.Equal({"■MOV $F4,#$AA", "$dd ← #$ii", "", "■フラグレジスタ", "N：V：P：B：H：I：Z：C：", ".：.：.：.：.：.：.：.：",
                      "(*：結果により変化、0：クリア、1：セット、.：変化なし)", "", "■MOV $dd，#$ii", "3バイト、5サイクル"},
                     Lines(d.Txt_ニーモニック詳細.Text).Take(10))
        ' Its next-line button moves down the listing.
        d.Button3.PerformClick()
        ' Button3 selects the next row, 0203, and rebuilds the text for MOV A,$F4, whose flag line
        ' marks N and Z as changed.
        Assert.Equal("0203", Selected(f))
        Assert.Equal({"■MOV A,$F4", "A ← $dd", "", "■フラグレジスタ", "N：V：P：B：H：I：Z：C：", "*：.：.：.：.：.：*：.："}, Lines(d.Txt_ニーモニック詳細.Text).Take(6))
        d.Close()
    End Sub

    <Fact>
    Public Sub ColourMarksPaintTheRow()
        Dim f = Listed()
        Dim item = Pick(f, "0203")
        ' Each colour item repaints the selected row's BackColor, and the remove item sets it back
        ' to SystemColors.Window.
        f.ToolStripMenuItem_チェック青.PerformClick()
        Assert.Equal(Color.SkyBlue, item.BackColor)
        f.ToolStripMenuItem_チェック赤.PerformClick()
        Assert.Equal(Color.Pink, item.BackColor)
        f.ToolStripMenuItem1_チェック黄.PerformClick()
        Assert.Equal(Color.Yellow, item.BackColor)
        f.ToolStripMenuItem_チェック外す.PerformClick()
        Assert.Equal(SystemColors.Window, item.BackColor)
    End Sub

End Class
