''' <summary>
''' Provides an editing dialog for one row of the list view on the selected tab of Form1: it loads
''' the selected row into text boxes, lets the user change the address, opcode and operands, and
''' writes the row back, either by inserting it above the selection or by overwriting the selection.
''' Typing an opcode looks it up in Form1.SPC. Column 0 of that table gives the first mnemonic,
''' column 4 sets how many operand boxes are used, and columns 1 to 3 let ニーモ2表示 build the operand
''' text. The fields type and 初期 are shared by every handler. They decide whether text-change events
''' rebuild the mnemonic. Checking the DB box switches the row to a DB entry with no operands.
''' </summary>
Public Class 行編集

    ''' <summary>
    ''' Operand shape of the current row: 0 means not yet known, 1 means opcode only, 2 means opcode
    ''' plus OPR1, and 3 means opcode plus OPR1 and OPR2. Handlers use it to decide when the
    ''' operands are complete enough to call ニーモ2表示.
    ''' </summary>
    Dim type As Integer = 0
    ''' <summary>
    ''' Stays True until the first 初期読込 in Form load finishes, so that the TextChanged handlers
    ''' ignore the text set during that first load.
    ''' </summary>
    Dim 初期 As Boolean = True

    ''' <summary>
    ''' The row must be loaded before 初期 is cleared. Otherwise the OPC handler would run during the
    ''' load and wipe the operand boxes as they are filled.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        初期読込()
        初期 = False
    End Sub

    ''' <summary>
    ''' A new address only changes the displayed text when the operands are complete, because
    ''' formats 7 and 8 in ニーモ2表示 compute their target from the address. Every GoTo 終了 simply leaves
    ''' the handler.
    ''' </summary>
    Private Sub TxtBox_add_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_add.TextChanged
        If 初期 = True Then
            Exit Sub
        End If
        If CkBox_DB.Checked = True Then
            Exit Sub
        End If
        If type = 0 Then
            GoTo 終了
        End If
        If TxtBox_add.Text = "" Then
            GoTo 終了
        End If
        ' The operands are complete when type 2 has OPR1, or when type 3 has both OPR1 and OPR2.
        ' Any other combination, including type 1, skips the recompute.
        If type = 2 AndAlso TxtBox_OPR1.Text <> "" Then
        ElseIf type = 3 AndAlso (TxtBox_OPR1.Text <> "" AndAlso TxtBox_OPR2.Text <> "") Then
        Else
            GoTo 終了
        End If
        ニーモ2表示()


終了:

    End Sub

    ''' <summary>
    ''' A new opcode invalidates everything that depends on it. The operand and mnemonic boxes are
    ''' cleared, and type is re-derived from the opcode's table row.
    ''' </summary>
    Private Sub TxtBox_OPC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPC.TextChanged
        If 初期 = True Then
            Exit Sub
        End If
        If CkBox_DB.Checked = True Then
            Exit Sub
        End If
        If TxtBox_OPC.Text = "" Then
            Exit Sub
        End If

        type = 0
        TxtBox_OPR1.Text = ""
        TxtBox_OPR2.Text = ""
        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""

        ' The text parses as hex because the KeyPress filter allows only hex digits. Column 4 of
        ' the row then chooses the shape: "1" disables both operand boxes and fills mne2 directly
        ' from column 1, "2" enables only OPR1, and any other value enables both.
        Dim 数値 As Integer = Convert.ToInt32(TxtBox_OPC.Text, 16)

        'ニーモ表示
        If Form1.ToolStripMenuItem_小文字.Checked = True Then
            TxtBox_mne1.Text = Form1.SPC(数値, 0).ToLower
        Else
            TxtBox_mne1.Text = Form1.SPC(数値, 0)
        End If

        'OPR計算
        If Form1.SPC(数値, 4) = "1" Then
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Enabled = False
            type = 1
            TxtBox_mne2.Text = Form1.SPC(数値, 1)
        ElseIf Form1.SPC(数値, 4) = "2" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = False
            type = 2
        Else
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            type = 3
        End If

    End Sub

    ''' <summary>
    ''' For type 3, nothing is shown until OPR2 is also present, since ニーモ2表示 may need both bytes.
    ''' </summary>
    Private Sub TxtBox_OPR1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPR1.TextChanged
        If 初期 = True Then
            Exit Sub
        End If
        If CkBox_DB.Checked = True Then
            Exit Sub
        End If
        If TxtBox_add.Text = "" Then
            Exit Sub
        End If
        If TxtBox_OPR1.Text = "" Then
            Exit Sub
        End If

        If type = 2 Then
            ニーモ2表示()
        ElseIf type = 3 AndAlso TxtBox_OPR2.Text <> "" Then
            ニーモ2表示()
        End If



    End Sub

    ''' <summary>
    ''' Only a three-part instruction uses OPR2, so types 1 and 2 ignore edits here.
    ''' </summary>
    Private Sub TxtBox_OPR2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPR2.TextChanged
        If 初期 = True Then
            Exit Sub
        End If
        If CkBox_DB.Checked = True Then
            Exit Sub
        End If
        If TxtBox_add.Text = "" Then
            Exit Sub
        End If
        If TxtBox_OPR1.Text = "" Then
            Exit Sub
        End If
        If TxtBox_OPR2.Text = "" Then
            Exit Sub
        End If

        If type = 3 Then
            ニーモ2表示()
        End If


    End Sub




    ''' <summary>
    ''' This handler has no 初期 guard, so checking the box from 初期読込 also runs the DB branch, which
    ''' empties mne2. The operand boxes are cleared after Checked is already True, so their
    ''' TextChanged handlers exit at the DB check.
    ''' </summary>
    Private Sub CkBox_DB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkBox_DB.CheckedChanged
        If CkBox_DB.Checked = True Then
            type = 1
            TxtBox_OPR1.Text = ""
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Text = ""
            TxtBox_OPR2.Enabled = False
            If Form1.ToolStripMenuItem_小文字.Checked = True Then
                TxtBox_mne1.Text = "db"
            Else
                TxtBox_mne1.Text = "DB"
            End If
            TxtBox_mne2.Text = ""

        Else
            ' On uncheck, this branch repeats the OPC handler's logic to rebuild the row from the
            ' current opcode. With no opcode it leaves the boxes as they are.
            If TxtBox_OPC.Text = "" Then
                Exit Sub
            End If

            type = 0
            TxtBox_OPR1.Text = ""
            TxtBox_OPR2.Text = ""
            TxtBox_mne1.Text = ""
            TxtBox_mne2.Text = ""

            Dim 数値 As Integer = Convert.ToInt32(TxtBox_OPC.Text, 16)

            'ニーモ表示
            If Form1.ToolStripMenuItem_小文字.Checked = True Then
                TxtBox_mne1.Text = Form1.SPC(数値, 0).ToLower
            Else
                TxtBox_mne1.Text = Form1.SPC(数値, 0)
            End If

            'OPR計算
            If Form1.SPC(数値, 4) = "1" Then
                TxtBox_OPR1.Enabled = False
                TxtBox_OPR2.Enabled = False
                type = 1
                TxtBox_mne2.Text = Form1.SPC(数値, 1)
            ElseIf Form1.SPC(数値, 4) = "2" Then
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = False
                type = 2
            Else
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = True
                type = 3
            End If


        End If
    End Sub

    ''' <summary>
    ''' Shared by all four hex boxes. It swallows any typed character other than 0-9, A-F, a-f or
    ''' Backspace, which keeps the Convert.ToInt32(…, 16) calls in this class from seeing non-hex
    ''' keystrokes.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBox_add.KeyPress, TxtBox_OPC.KeyPress, TxtBox_OPR1.KeyPress, TxtBox_OPR2.KeyPress
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) _
                    And e.KeyChar <> "A"c And e.KeyChar <> "a"c _
                    And e.KeyChar <> "B"c And e.KeyChar <> "b"c _
                    And e.KeyChar <> "C"c And e.KeyChar <> "c"c _
                    And e.KeyChar <> "D"c And e.KeyChar <> "d"c _
                    And e.KeyChar <> "E"c And e.KeyChar <> "e"c _
                    And e.KeyChar <> "F"c And e.KeyChar <> "f"c) _
                    And e.KeyChar <> vbBack Then e.Handled = True

    End Sub

    '上挿入
    Private Sub Btn_上挿入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click

        ' Before a row is built, it checks that each required box is filled, and an operand box
        ' counts only while it is enabled.
        If TxtBox_add.Text = "" Then
            MsgBox("「add」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        If TxtBox_OPC.Text = "" Then
            MsgBox("「OPC」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        If TxtBox_OPR1.Enabled = True AndAlso TxtBox_OPR1.Text = "" Then
            MsgBox("「OPR1」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        If TxtBox_OPR2.Enabled = True AndAlso TxtBox_OPR2.Text = "" Then
            MsgBox("「OPR2」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If

        Dim 選択行 As System.Windows.Forms.ListViewItem = New ListViewItem
        Dim 行番号 As Integer
        Dim listView As ListView
        Dim 追加行 As String()
        Dim lvi7 As ListViewItem
        ' Picks the list view that matches the active tab of Form1. The new row goes in at the
        ' index of the first selected item.
        listView = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If listView.Items.Count = 0 Then
            Exit Sub
        End If

        選択行 = listView.SelectedItems(0)

        行番号 = listView.SelectedItems(0).Index
        追加行 = New String(4) {}
        追加行(0) = TxtBox_add.Text.PadLeft(4, "0")
        ' The code column is built as space-separated two-digit hex bytes. For example, OPC "3",
        ' OPR1 "A" with type 2 gives "03 0A", and any type other than 1 or 2 produces three bytes.
        ' The address column is padded to four digits, so "1F" becomes "001F".
        If type = 1 Then
            追加行(1) = TxtBox_OPC.Text.PadLeft(2, "0")
        ElseIf type = 2 Then
            追加行(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0")
        Else
            追加行(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0")
        End If
        追加行(2) = TxtBox_mne1.Text

        追加行(3) = TxtBox_mne2.Text
        追加行(4) = TxtBox_other.Text
        lvi7 = New ListViewItem(追加行)
        ' Inserting at the selected index pushes the selected row down one place, so the new row
        ' appears directly above it.
        listView.Items.Insert(行番号, lvi7)

        listView.Select()


    End Sub

    '上書き
    Private Sub Btn_編集_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_編集.Click

        ' Uses the same validation and row format as the insert button, but replaces the selected
        ' row instead of adding one.
        If TxtBox_add.Text = "" Then
            MsgBox("「add」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        If TxtBox_OPC.Text = "" Then
            MsgBox("「OPC」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        If TxtBox_OPR1.Enabled = True AndAlso TxtBox_OPR1.Text = "" Then
            MsgBox("「OPR1」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        If TxtBox_OPR2.Enabled = True AndAlso TxtBox_OPR2.Text = "" Then
            MsgBox("「OPR2」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If

        Dim 選択行 As System.Windows.Forms.ListViewItem = New ListViewItem
        Dim 行番号 As Integer
        Dim listView As ListView
        Dim 追加行 As String()
        Dim lvi7 As ListViewItem
        listView = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If listView.Items.Count = 0 Then
            Exit Sub
        End If

        選択行 = listView.SelectedItems(0)

        行番号 = listView.SelectedItems(0).Index
        追加行 = New String(4) {}
        追加行(0) = TxtBox_add.Text.PadLeft(4, "0")
        If type = 1 Then
            追加行(1) = TxtBox_OPC.Text.PadLeft(2, "0")
        ElseIf type = 2 Then
            追加行(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0")
        Else
            追加行(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0")
        End If
        追加行(2) = TxtBox_mne1.Text

        追加行(3) = TxtBox_mne2.Text
        追加行(4) = TxtBox_other.Text
        lvi7 = New ListViewItem(追加行)
        ' The ListViewItem that replaces the row is new and unselected, so selection is set again
        ' to keep 初期読込 and the move buttons pointing at this row.
        listView.Items(行番号) = lvi7

        listView.Items(行番号).Selected = True

        listView.Select()


    End Sub

    ''' <summary>
    ''' Closes this form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' OPC is emptied before the checkbox is unchecked. The uncheck branch of
    ''' CkBox_DB_CheckedChanged then finds no opcode and exits instead of rebuilding the row.
    ''' </summary>
    Private Sub Btn_クリア_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_クリア.Click
        TxtBox_add.Text = ""
        TxtBox_OPC.Text = ""
        TxtBox_OPR1.Text = ""
        TxtBox_OPR1.Enabled = False
        TxtBox_OPR2.Text = ""
        TxtBox_OPR2.Enabled = False
        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""
        TxtBox_other.Text = ""
        CkBox_DB.Checked = False
    End Sub

    ''' <summary>
    ''' Builds the second mnemonic column from the opcode's table row. Column 3 selects a format,
    ''' columns 1 and 2 supply the text placed before and between the operands, and the operand hex
    ''' text is inserted between them. Callers must ensure that add, OPC and OPR1 are non-empty hex,
    ''' because they are always parsed.
    ''' </summary>
    Sub ニーモ2表示()


        Dim 数値 As Integer
        Dim 数値2 As Integer
        Dim ADD As Integer
        Dim OPR1 As String
        Dim OPR1B10 As Integer
        Dim OPR2 As String
        Dim OPR2B10 As Integer

        数値 = Convert.ToInt32(TxtBox_OPC.Text, 16)
        OPR1 = TxtBox_OPR1.Text
        OPR2 = TxtBox_OPR2.Text
        OPR1B10 = Convert.ToInt32(TxtBox_OPR1.Text, 16)
        ADD = Convert.ToInt32(TxtBox_add.Text, 16)

        ' Formats 0 and 1 both show only the column 1 text.
        If Form1.SPC(数値, 3) = "0" Then
            TxtBox_mne2.Text = Form1.SPC(数値, 1)
        ElseIf Form1.SPC(数値, 3) = "1" Then
            TxtBox_mne2.Text = Form1.SPC(数値, 1)
        ElseIf Form1.SPC(数値, 3) = "2" Then
            TxtBox_mne2.Text = Form1.SPC(数値, 1) & OPR1.PadLeft(2, "0")
        ElseIf Form1.SPC(数値, 3) = "3" Then
            TxtBox_mne2.Text = Form1.SPC(数値, 1) & OPR1.PadLeft(2, "0") & Form1.SPC(数値, 2)
        ElseIf Form1.SPC(数値, 3) = "4" Then
            ' In formats 4 to 6, OPR2 is written before OPR1, so the second operand byte leads.
            ' For example, in format 5, OPR1 "34" and OPR2 "12" give prefix & "1234".
            TxtBox_mne2.Text = Form1.SPC(数値, 1) & OPR2.PadLeft(2, "0") & Form1.SPC(数値, 2) & OPR1.PadLeft(2, "0")
        ElseIf Form1.SPC(数値, 3) = "5" Then
            TxtBox_mne2.Text = Form1.SPC(数値, 1) & OPR2.PadLeft(2, "0") & OPR1.PadLeft(2, "0")
        ElseIf Form1.SPC(数値, 3) = "6" Then
            TxtBox_mne2.Text = Form1.SPC(数値, 1) & OPR2.PadLeft(2, "0") & OPR1.PadLeft(2, "0") & Form1.SPC(数値, 2)
        ElseIf Form1.SPC(数値, 3) = "7" Then
            ' In format 7, OPR1 is a signed one-byte displacement counted from the end of a
            ' two-byte instruction. At ADD 1000h, OPR1 10h gives 1000h+10h+2 = 1012h. OPR1 FEh
            ' gives 1000h-(255-254)+1 = 1000h. Results outside 0000h-FFFFh are shown as "????".
            If OPR1B10 < 128 Then
                数値2 = ADD + OPR1B10 + 2
                If 数値2 >= &H10000 Then
                    TxtBox_mne2.Text = Form1.SPC(数値, 1) & "????"
                Else
                    TxtBox_mne2.Text = Form1.SPC(数値, 1) & Hex(数値2).PadLeft(4, "0")
                End If
            Else
                数値2 = ADD - (255 - OPR1B10) + 1
                If 数値2 < 0 Then
                    TxtBox_mne2.Text = Form1.SPC(数値, 1) & "????"
                Else
                    TxtBox_mne2.Text = Form1.SPC(数値, 1) & Hex(数値2).PadLeft(4, "0")
                End If
            End If
        ElseIf Form1.SPC(数値, 3) = "8" Then
            ' Format 8 does the same with OPR2 as the displacement and adds 3 for a three-byte
            ' instruction. OPR1 is shown as a plain operand, so ADD 2000h with OPR2 05h gives
            ' 2008h.
            OPR2B10 = Convert.ToInt32(TxtBox_OPR2.Text, 16)
            If OPR2B10 < 128 Then
                数値2 = ADD + OPR2B10 + 3
                If 数値2 >= &H10000 Then
                    TxtBox_mne2.Text = Form1.SPC(数値, 1) & OPR1.PadLeft(2, "0") & Form1.SPC(数値, 2) & "????"
                Else
                    TxtBox_mne2.Text = Form1.SPC(数値, 1) & OPR1.PadLeft(2, "0") & Form1.SPC(数値, 2) & Hex(数値2).PadLeft(4, "0")
                End If
            Else
                数値2 = ADD - (255 - OPR2B10) + 2
                If 数値2 < 0 Then
                    TxtBox_mne2.Text = Form1.SPC(数値, 1) & OPR1.PadLeft(2, "0") & Form1.SPC(数値, 2) & "????"
                Else
                    TxtBox_mne2.Text = Form1.SPC(数値, 1) & OPR1.PadLeft(2, "0") & Form1.SPC(数値, 2) & Hex(数値2).PadLeft(4, "0")
                End If
            End If
        ElseIf Form1.SPC(数値, 3) = "9" Then
            ' In formats 9 and 10, OPR2 and OPR1 are joined into one 16-bit value, which is split
            ' into a 13-bit part and a 3-bit part. For example, OPR1 "34" and OPR2 "A2" give
            ' A234h, and this shows "0234" then "5".
            Dim opr3 As String = OPR2.PadLeft(2, "0") & OPR1.PadLeft(2, "0")
            TxtBox_mne2.Text = Form1.SPC(数値, 1) & ZPEAG_ADD(opr3) & Form1.SPC(数値, 2) & ZPEAG_BIT(opr3)
        ElseIf Form1.SPC(数値, 3) = "10" Then
            Dim opr3 As String = OPR2.PadLeft(2, "0") & OPR1.PadLeft(2, "0")
            TxtBox_mne2.Text = Form1.SPC(数値, 1) & ZPEAG_ADD(opr3) & Form1.SPC(数値, 2) & ZPEAG_BIT(opr3) & ",C"
        End If

    End Sub

    ''' <summary>
    ''' Returns the top 3 bits of the 16-bit hex input as one hex digit from 0 to 7. The value is
    ''' written as a 16-character binary string, and its first three characters are parsed back to a
    ''' number.
    ''' </summary>
    Public Function ZPEAG_BIT(ByVal ADD1 As String)
        Dim A1 As Integer = Convert.ToInt32(ADD1, 16)
        Dim C1 As String = Convert.ToString(A1, 2).PadLeft(16, "0"c)
        Dim C2 As String = Convert.ToInt32(C1.Substring(0, 3), 2)
        Dim C3 As Object = Hex(C2).PadLeft(1, "0"c)
        Return C3
    End Function

    ''' <summary>
    ''' Returns the low 13 bits of the 16-bit hex input as four hex digits, with a maximum of 1FFF.
    ''' It takes characters 3 to 15 of the 16-character binary string.
    ''' </summary>
    Public Function ZPEAG_ADD(ByVal ADD1 As String)
        Dim A1 As Integer = Convert.ToInt32(ADD1, 16)
        Dim C1 As String = Convert.ToString(A1, 2).PadLeft(16, "0"c)
        Dim C2 As String = Convert.ToInt32(C1.Substring(3, 13), 2)
        Dim C3 As Object = Hex(C2).PadLeft(4, "0"c)
        Return C3
    End Function

    '上へ移動
    Private Sub Btn_UP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_UP.Click

        ' Moves the selection to the row above and reloads the form from it. The first row has
        ' nothing above it, so nothing happens there.
        Dim listView As ListView
        Dim 行番号 As Integer


        listView = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If listView.Items.Count = 0 Then
            Exit Sub
        End If

        行番号 = listView.SelectedItems(0).Index

        If 行番号 = 0 Then
            Exit Sub
        End If

        listView.Items(行番号 - 1).Selected = True
        listView.Select()

        ' Clearing first is needed because 初期読込 fills only the operand boxes that the new row
        ' uses, so values from the previous row would otherwise remain.
        Btn_クリア.PerformClick()
        初期読込()

    End Sub

    ''' <summary>
    ''' Moves the selection to the row below and reloads the form, clearing it first for the same
    ''' reason as the up button.
    ''' </summary>
    Private Sub Btn_down_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_down.Click

        Dim listView As ListView
        Dim 行番号 As Integer
        listView = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If listView.Items.Count = 0 Then
            Exit Sub
        End If

        行番号 = listView.SelectedItems(0).Index

        ' True only when the selected row is the last one. For example, with 5 rows and index 4,
        ' the check is 3 < 4, so the handler exits.
        If (listView.Items.Count - 2) < 行番号 Then
            Exit Sub
        End If

        listView.Items(行番号 + 1).Selected = True
        listView.Select()

        Btn_クリア.PerformClick()
        初期読込()

    End Sub

    ''' <summary>
    ''' Fills the boxes from the first selected row of the active list view. Does nothing when the
    ''' list is empty.
    ''' </summary>
    Public Sub 初期読込()

        Dim listView As ListView
        Dim 行編集項目 As System.Windows.Forms.ListViewItem = New ListViewItem
        listView = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If listView.Items.Count = 0 Then
            Exit Sub
        End If

        行編集項目 = listView.SelectedItems(0)

        'data復元
        type = 0
        TxtBox_add.Text = 行編集項目.Text

        ' The operand shape is recovered from the length of the code column. Length 2 is the
        ' opcode only, length 5 is "OP R1", and anything else is read as "OP R1 R2" at offsets 0,
        ' 3 and 6. For example, "3E 0A" gives OPC "3E" and OPR1 "0A".
        If 行編集項目.SubItems(1).Text.Length = 2 Then
            type = 1
            TxtBox_OPC.Text = 行編集項目.SubItems(1).Text
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Enabled = False
        ElseIf 行編集項目.SubItems(1).Text.Length = 5 Then
            type = 2
            TxtBox_OPC.Text = 行編集項目.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = 行編集項目.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Enabled = False
        Else
            type = 3
            TxtBox_OPC.Text = 行編集項目.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = 行編集項目.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Text = 行編集項目.SubItems(1).Text.Substring(6, 2)
        End If

        TxtBox_mne1.Text = 行編集項目.SubItems(2).Text
        TxtBox_mne2.Text = 行編集項目.SubItems(3).Text
        TxtBox_other.Text = 行編集項目.SubItems(4).Text

        ' A row whose first mnemonic is DB in either case turns the DB box on, and that runs the
        ' DB branch of CkBox_DB_CheckedChanged.
        If 行編集項目.SubItems(2).Text = "DB" OrElse 行編集項目.SubItems(2).Text = "db" Then
            CkBox_DB.Checked = True
        End If


    End Sub

    '行削除
    Private Sub Btn_行削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_行削除.Click

        ' Deletes the selected row after confirmation and then selects a neighbouring row so that
        ' the form can reload.
        Dim listView As ListView
        Dim kakunin As Integer




        Dim 行編集項目 As System.Windows.Forms.ListViewItem = New ListViewItem
        listView = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If listView.Items.Count = 0 Then
            Exit Sub
        End If

        行編集項目 = listView.SelectedItems(0)

        kakunin = MsgBox("「" & 行編集項目.Text & "」を削除しますか？", vbYesNo + vbQuestion, "行削除")

        ' 6 is the value MsgBox returns for Yes.
        If kakunin = 6 Then
            Dim idx As Integer = listView.SelectedItems(0).Index
            listView.Items.RemoveAt(idx)

            If listView.Items.Count > 0 Then
                ' When the last row was removed, the row before it is selected. Otherwise the row
                ' that moved into the same index is selected. For example, deleting index 2 of 3
                ' rows leaves 2 rows, and since 1 < 2, index 1 is selected.
                If (listView.Items.Count - 1) < idx Then
                    listView.Items(idx - 1).Selected = True
                Else
                    listView.Items(idx).Selected = True
                End If
            End If

            listView.Select()


            ' The boxes are cleared and then reloaded from the newly selected row. When the list
            ' is now empty, 初期読込 returns at once and the boxes stay cleared.
            Btn_クリア.PerformClick()

            初期読込()

        End If
    End Sub


End Class
