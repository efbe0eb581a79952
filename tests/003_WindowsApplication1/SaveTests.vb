Imports System.IO
Imports Xunit

Public Class SaveTests

    ''' <summary>Saves through the 保存 dialog in the chosen format, answering its file dialog.</summary>
    Private Shared Sub SaveAs(f As Global.WindowsApplication1.Form1, dsp As Boolean, target As String)
        ' Deleting first makes the reads below see only what this save wrote; File.Delete does
        ' nothing when the file is absent.
        File.Delete(target)
        ' The handler runs for each modal window raised during the click, so these flags make sure
        ' the 保存 window is driven once and the file dialog is answered once.
        Dim clicked = False, chosen = False
        UI.WithModal(Sub() f.MenuItem_保存.PerformClick(),
                     Sub(d)
                         ' The file dialog opened by the save button sits above the 保存 window.
                         Dim top = Application.OpenForms.Cast(Of Form).Last(Function(g) g.Modal AndAlso g.Visible)
                         If TypeOf top Is Global.WindowsApplication1.保存 Then
                             If clicked Then Return
                             clicked = True
                             Dim s = UI.NoProgress(CType(top, Global.WindowsApplication1.保存))
                             ' The radio button picks the format: dsp gives the pipe-separated
                             ' listing with header lines, otherwise the tab-separated text.
                             If dsp Then s.RB_dsp形式.Checked = True Else s.RB_txt形式.Checked = True
                             s.Btn_保存.PerformClick()
                             s.Close()
                         ElseIf Not chosen Then
                             chosen = True
                             UI.ChooseFile(top, target)
                         End If
                     End Sub)
    End Sub

    <Fact>
    Public Sub SavesTextAndDspAndReopensTheDsp()
        Dim f = Listed()
        Dim txt = Path.Combine(Folder, "saved.txt")
        Dim dsp = Path.Combine(Folder, "saved.dsp")
        SaveAs(f, False, txt)
        ' The listing is read back as code page 932 (Shift-JIS).
        Dim lines = File.ReadAllLines(txt, Text.Encoding.GetEncoding(932))
        Assert.Equal(f.ListView_リスト1_アセンブラ表示.Items.Count, lines.Length)
        ' Row index equals address here: memory below $0200 is all zero in the demo dump, and
        ' lines(&H200) is the row for address 0200.
        Assert.Equal("0200 :" & vbTab & "8F AA F4" & vbTab & "MOV" & vbTab & "$F4,#$AA" & vbTab & "; Port-0", lines(&H200))
        ' 021C is the twelfth row from 0200 (0200, 0203, 0205, 0208, 020A, 020D, 0210, 0212, 0214,
        ' 0217, 0219, 021C), hence &H200 + 11.
        Assert.Equal("021C :" & vbTab & "6F" & vbTab & vbTab & "RET" & vbTab & vbTab & vbTab & "; ", lines(&H200 + 11))

        SaveAs(f, True, dsp)
        lines = File.ReadAllLines(dsp, Text.Encoding.GetEncoding(932))
        ' The dsp file starts with two header lines, a count line and the map line, so address
        ' rows are shifted by 2 below.
        Assert.Equal(f.ListView_リスト1_アセンブラ表示.Items.Count & "|0|0|0|0", lines(0))
        Assert.Equal(" MAP:0000-FFFF | MAP:--------- | MAP:--------- | MAP:--------- |", lines(1))
        Assert.Equal("0200|8F AA F4|MOV|$F4,#$AA|Port-0", lines(2 + &H200))

        ' The saved listing comes back as it was, without the memory-only searches.
        Dim before = Rows(f.ListView_リスト1_アセンブラ表示)
        ' Dropping the .dsp replaces list 1, so the next Listed must disassemble demo.spc again.
        Dirty = True
        UI.Drop(f, dsp)
        Assert.Equal("saved.dsp", f.TxtBox_NESファイル.Text)
        Assert.Equal(before, Rows(f.ListView_リスト1_アセンブラ表示))
        Assert.Equal(" MAP:0000-FFFF ", f.TabPage_リスト1.Text)
        Assert.Equal(Color.Blue, f.ListView_リスト1_アセンブラ表示.FindItemWithText("021C").ForeColor)
        Assert.False(f.GroupBox_ROM検索.Enabled)
        Assert.Equal("PC:$----", f.Lbl_REG_PC.Text)
    End Sub

End Class
