' Saves and restores the debugger's emulated state as a binary file, exports the debug log as
' tab-aligned text, and resets parts of the form. Load and save share one layout: seven fixed
' marker bytes, then A, X, Y, S and P at offsets 7–11, PC low byte at 12 and high byte at 13,
' offsets 14–15 left zero, and memory from offset 16 for アドレス上限設定 bytes. Loading runs the clear
' routines first, because メモリクリア rebuilds the grid rows that the load loop then fills by index.
Imports System.IO

Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the whole file into a byte array, checks its size and marker, and only then clears and
    ''' repopulates the memory grid and register boxes, so a rejected file leaves the current state
    ''' untouched.
    ''' </summary>
    Public Sub ファイル読込(ByVal fname As String)
        Dim fs As System.IO.FileStream
        Dim br As System.IO.BinaryReader
        Dim data() As Byte

        fs = New System.IO.FileStream(fname, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        ' The array is sized to the file length, so an empty file gives an empty array that fails
        ' the size check below.
        ReDim data(fs.Length - 1)
        br = New BinaryReader(fs)
        br.Read(data, 0, data.Length)
        br.Close()
        fs.Close()

        'ファイル検証
        If data.Length <> アドレス上限設定 + 16 Then
            Call MsgBox("ファイル名：" & Path.GetFileName(fname) & vbCrLf & "このファイルは、「FDS6502 デバッグ用ファイル」ではありません。", MsgBoxStyle.Exclamation, "ファイルエラー")
            Exit Sub
        End If
        ' Indexing bytes 0–6 relies on the length check above having passed, since that length is
        ' at least 16.
        If data(0) <> &H4D Or data(1) <> &H52 Or data(2) <> &H44 Or data(3) <> &H46 Or data(4) <> &H44 Or data(5) <> &H53 Or data(6) <> &H1 Then
            Call MsgBox("ファイル名：" & Path.GetFileName(fname) & vbCrLf & "このファイルは、「FDS6502 デバッグ用ファイル」ではありません。", MsgBoxStyle.Exclamation, "ファイルエラー")
            Exit Sub
        End If

        メモリクリア()
        レジスタクリア()
        スタックポインタークリア()
        ステータスレジスタクリア()

        ' The bar counts one step per memory byte, so its maximum equals the memory size.
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = アドレス上限設定

        ' BeginUpdate suppresses redraws while every cell is rewritten, and EndUpdate repaints
        ' once.
        ListView_memory.BeginUpdate()
        With Me
            Dim i As Integer
            Dim j As Integer

            For i = 0 To アドレス上限設定 - 1 Step 16
                For j = 0 To 15
                    ' Row i\16 and column j+1 are used because column 0 holds the address; for
                    ' example, i=32 and j=5 write file offset 53 into row 2, column 6, and byte 10
                    ' shows as "0A".
                    .ListView_memory.Items(i \ 16).SubItems(j + 1).Text = Hex(data(16 + i + j)).PadLeft(2, "0")
                    ProgressBar1.Step = 1
                    ProgressBar1.PerformStep()
                Next
            Next
        End With
        ListView_memory.EndUpdate()

        TextBox_A_reg.Text = Hex(data(7)).PadLeft(2, "0")
        TextBox_X_reg.Text = Hex(data(8)).PadLeft(2, "0")
        TextBox_Y_reg.Text = Hex(data(9)).PadLeft(2, "0")
        TextBox_STACK.Text = Hex(data(10)).PadLeft(2, "0")
        TextBox_P_reg.Text = Hex(data(11)).PadLeft(2, "0")
        ' PC is stored low byte first, so data(12)=&H34 and data(13)=&H12 display as "1234".
        TextBox_PC.Text = Hex(data(13)).PadLeft(2, "0") & Hex(data(12)).PadLeft(2, "0")

        ProgressBar1.Value = 0

    End Sub

    Private Sub 保存ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存ToolStripMenuItem.Click
        ' The upper bound アドレス上限設定+15 gives the 16-byte header plus memory, matching the size that
        ' ファイル読込 demands.
        Dim data(アドレス上限設定 + 15) As Byte

        SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "デバッグ"
        SaveFileDialog1.Filter = "BINファイル(*.bin)|*.bin"

        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        data(0) = &H4D
        data(1) = &H52
        data(2) = &H44
        data(3) = &H46
        data(4) = &H44
        data(5) = &H53
        data(6) = &H1

        ' Each register box is parsed as hex and blank counts as 0; text that is not hex makes
        ' Convert.ToInt32 throw before any file is written.
        Dim regs(4) As Integer
        Dim tbox(4) As TextBox
        tbox(0) = TextBox_A_reg
        tbox(1) = TextBox_X_reg
        tbox(2) = TextBox_Y_reg
        tbox(3) = TextBox_STACK
        tbox(4) = TextBox_P_reg
        For i As Integer = 0 To 4
            If tbox(i).Text = "" Then
                regs(i) = 0
            Else
                regs(i) = Convert.ToInt32(tbox(i).Text, 16)
            End If
        Next

        data(7) = CType(regs(0), Byte)
        data(8) = CType(regs(1), Byte)
        data(9) = CType(regs(2), Byte)
        data(10) = CType(regs(3), Byte)
        data(11) = CType(regs(4), Byte)
        If TextBox_PC.Text = "" Then
            data(12) = 0
            data(13) = 0
        Else
            ' PC text is left-padded to four digits and split, so "5" becomes "0005", storing 05
            ' at offset 12 and 00 at offset 13.
            data(12) = CType(Convert.ToInt32(TextBox_PC.Text.PadLeft(4, "0").Substring(2, 2), 16), Byte)
            data(13) = CType(Convert.ToInt32(TextBox_PC.Text.PadLeft(4, "0").Substring(0, 2), 16), Byte)
        End If


        Dim sub_adr As String
        Dim subadr_value As Integer
        ' One grid row holds 16 bytes, so this walks every row in the same order the load loop
        ' fills them.
        For i As Integer = 0 To CInt(アドレス上限設定 / 16 - 1)
            For j As Integer = 0 To 15
                sub_adr = Me.ListView_memory.Items(i).SubItems(j + 1).Text
                If sub_adr = "" Then
                    subadr_value = 0
                Else
                    subadr_value = Convert.ToInt32(Me.ListView_memory.Items(i).SubItems(j + 1).Text, 16)
                End If
                ' The offset 16 + i*16 + j mirrors the load loop, so a saved file reloads into the
                ' same cells.
                data(16 + i * 16 + j) = CType(subadr_value, Byte)
            Next
        Next

        'データを書き込む
        Dim fname As String = SaveFileDialog1.FileName
        ' FileMode.Create replaces any existing file of that name.
        Dim fs As New FileStream(fname, FileMode.Create, FileAccess.Write)
        fs.Write(data, 0, data.Length)
        fs.Close()

    End Sub

    Private Sub ToolStripMenuItem_ログ出力_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_ログ出力.Click
        SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.FileName = "[デバッグログ]"
        SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim adr1 As String = ""
            Dim adr2 As String = ""
            Dim adr3 As String = ""
            Dim str8 As String = ""
            Dim str7 As String = ""
            Dim flag As String = ""
            Dim pcadr As String = ""
            Dim flag2 As String = ""
            Dim list As ListViewItem
            ' Processes pending window messages, letting the form repaint after the dialog closes
            ' and before the write loop starts.
            Application.DoEvents()
            ' Code page 932 writes Shift-JIS text, and False overwrites rather than appends.
            Dim sw As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))
            sw.WriteLine("ADDR" & vbTab & "NEM1" & vbTab & vbTab & "NEM2" & vbTab & vbTab & vbTab & "A" & vbTab & "X" & vbTab & "Y" & vbTab & "S" & vbTab & "NVRBDIZC[P ]")
            For Each list In ListView_デバッグログ.Items
                adr1 = list.SubItems(0).Text & vbTab
                ' Fewer tabs are added to longer fields so that later columns still line up at
                ' 8-character tab stops; an NEM1 of 5 characters gets two tabs, one of 9
                ' characters gets one.
                If list.SubItems(1).Text.Length < 8 Then
                    adr2 = list.SubItems(1).Text & vbTab & vbTab
                Else
                    adr2 = list.SubItems(1).Text & vbTab
                End If

                ' NEM2 can be wider, so there are three tiers: under 8 characters gets three tabs,
                ' under 16 gets two, and otherwise one.
                If list.SubItems(2).Text.Length < 8 Then
                    adr3 = list.SubItems(2).Text & vbTab & vbTab & vbTab
                ElseIf list.SubItems(2).Text.Length < 16 Then
                    adr3 = list.SubItems(2).Text & vbTab & vbTab
                Else
                    adr3 = list.SubItems(2).Text & vbTab
                End If

                str8 = list.SubItems(3).Text & vbTab
                str7 = list.SubItems(4).Text & vbTab
                flag = list.SubItems(5).Text & vbTab
                pcadr = list.SubItems(6).Text & vbTab
                flag2 = list.SubItems(7).Text
                sw.WriteLine(adr1 & adr2 & adr3 & str8 & str7 & flag & pcadr & flag2)
            Next
            sw.Close()
        End If
    End Sub

    Private Sub ToolStripMenuItem_メモリ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_メモリ.Click
        メモリクリア()
    End Sub

    Private Sub ToolStripMenuItem_レジスタ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_レジスタ.Click
        レジスタクリア()
    End Sub

    Private Sub ToolStripMenuItem_スタックポインター_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_スタックポインター.Click
        スタックポインタークリア()
    End Sub

    Private Sub ToolStripMenuItem_ステータスレジスタ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_ステータスレジスタ.Click
        ステータスレジスタクリア()
    End Sub

    ''' <summary>
    ''' Only empties the log list, unlike デバッグログクリア, which also stops execution and resets the step
    ''' count and the PPU2002 option.
    ''' </summary>
    Private Sub ログToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ログToolStripMenuItem.Click
        ListView_デバッグログ.Items.Clear()
    End Sub

    ''' <summary>
    ''' Runs all five resets, the same set used by loading plus the log reset.
    ''' </summary>
    Private Sub ToolStripMenuItem_全クリア_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_全クリア.Click
        メモリクリア()
        レジスタクリア()
        スタックポインタークリア()
        ステータスレジスタクリア()
        デバッグログクリア()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid with one row per 16 bytes, the first cell holding the 4-digit hex address
    ''' (i=32 gives "0020") and the rest "00", and then resets the memory-edit controls.
    ''' </summary>
    Public Sub メモリクリア()
        ListView_memory.Items.Clear()
        Dim accdata(16) As String
        For i As Integer = 0 To アドレス上限設定 - 1 Step 16
            accdata(0) = Hex(i).PadLeft(4, "0")
            accdata(1) = "00"
            accdata(2) = "00"
            accdata(3) = "00"
            accdata(4) = "00"
            accdata(5) = "00"
            accdata(6) = "00"
            accdata(7) = "00"
            accdata(8) = "00"
            accdata(9) = "00"
            accdata(10) = "00"
            accdata(11) = "00"
            accdata(12) = "00"
            accdata(13) = "00"
            accdata(14) = "00"
            accdata(15) = "00"
            accdata(16) = "00"
            ListView_memory.Items.Add(New ListViewItem(accdata))
        Next
        ComboBox_メモリ_ニーモック.SelectedIndex = 0
        CBox_連続.Checked = False
        TextBox_adrres1.Text = ""
        TextBox_adrres2.Text = ""
        TextBox_data.Text = ""
        TextBox_ジャンプ.Text = ""
    End Sub

    Public Sub レジスタクリア()
        TextBox_A_reg.Text = "00"
        TextBox_X_reg.Text = "00"
        TextBox_Y_reg.Text = "00"
        ComboBox_A.SelectedIndex = 0
        ComboBox_X.SelectedIndex = 0
        ComboBox_Y.SelectedIndex = 0
    End Sub

    Public Sub スタックポインタークリア()
        ' Resets the stack pointer to FF and empties the stack preview list.
        TextBox_STACK.Text = "FF"
        TextBox_STACK_DATA.Text = "00"
        TextBox_STACK_DATA2.Text = "-"
        ComboBox_スタック.SelectedIndex = 0
        ListBox_STACK_レビュー.Items.Clear()
    End Sub

    Public Sub ステータスレジスタクリア()
        ' Both loading and full clear start from this P value.
        TextBox_P_reg.Text = "20"
    End Sub

    Public Sub デバッグログクリア()
        ListView_デバッグログ.Items.Clear()
        ' Raises Button_終了's Click event as though it were pressed, so that handler's effects
        ' become part of the log reset.
        Button_終了.PerformClick()
        ToolStripMenuItem_PPU2002.Checked = False
        TextBox_ステップ.Text = "1"
    End Sub

    ''' <summary>
    ''' Flips the item's check state on each click, and デバッグログクリア sets it back to unchecked.
    ''' </summary>
    Private Sub ToolStripMenuItem_PPU2002_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_PPU2002.Click
        Dim tsm = CType(sender, ToolStripMenuItem)
        tsm.Checked = Not tsm.Checked
    End Sub

End Class
