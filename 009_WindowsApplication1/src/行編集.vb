''' <summary>
''' Edits one row of an assembler listing kept in a ListView on Form1: the row selected on the
''' current tab is loaded into address, opcode, operand, mnemonic and note boxes, and the buttons
''' insert a new row above it, overwrite it, delete it, or move the selection and reload. The type
''' field holds the instruction's byte count and is reset whenever the opcode is read, either from
''' Form1.opcode column 1 or from the length of the stored byte text. Text-change handlers rebuild
''' the operand text through ニーモ2表示 from column 2 of the same table once the address and the needed
''' operands are filled. The DB check box turns the row into a one-byte data line and makes those
''' handlers stop early. Every method picks the target ListView from Form1.TabControl1 with the same
''' four-way choice, so each copy must change together.
''' </summary>
Public Class 行編集

    ''' <summary>
    ''' Set by the opcode handler, the DB check box and 初期読込, and read by the text-change handlers
    ''' and by the insert and edit buttons to decide how many bytes the row's byte column gets.
    ''' </summary>
    Private type As Integer = 0
    ' 0=デフォルト
    ' 1=1バイトニーモ
    ' 2=2バイトニーモ
    ' 3=3バイトニーモ

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fills the boxes from the row that is selected when the form opens.
        Call 初期読込()

    End Sub

    Private Sub TxtBox_add_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBox_add.TextChanged

        ' In DB mode the row is raw data, so changes to the address must not rebuild an
        ' instruction operand.
        If CkBox_DB.Checked = True Then Exit Sub

        ' Type 0 means no opcode has been read yet, and ニーモ2表示 would then parse an empty opcode
        ' box.
        If type = 0 Then Exit Sub
        If TxtBox_add.Text = "" Then Exit Sub
        ' The empty Then branch lets a two-byte instruction fall through to the refresh when OPR1
        ' is filled. A three-byte one refreshes only when both operands are filled. One-byte instructions
        ' and type 0 never refresh, because their operand text does not depend on the address.
        If type = 2 And TxtBox_OPR1.Text <> "" Then
        ElseIf type = 3 Then
            ' Both operand bytes are needed because the three-byte formats print OPR2 followed by
            ' OPR1.
            If TxtBox_OPR1.Text = "" Or TxtBox_OPR2.Text = "" Then Exit Sub
        Else
            Exit Sub
        End If

        ' The refresh matters only for the relative format, whose shown target is computed from
        ' the address.
        Call ニーモ2表示()

    End Sub

    Private Sub TxtBox_OPC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBox_OPC.TextChanged

        If CkBox_DB.Checked = True Then Exit Sub

        ' Clearing the box leaves the other fields and type as they were, so the parse below only
        ' ever sees a non-empty value.
        If TxtBox_OPC.Text = "" Then Exit Sub

        Dim opc_10 As Integer

        ' Type is reset before the lookup so a failed parse does not leave the previous
        ' instruction's byte count in place.
        type = 0

        ' Old operands and mnemonic are cleared because they belonged to the previous opcode;
        ' clearing OPR1 fires its own handler, which exits on the empty text.
        TxtBox_OPR1.Text = ""
        TxtBox_OPR2.Text = ""

        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""

        'OPC(16進)を10進変換
        opc_10 = Convert.ToInt32(TxtBox_OPC.Text, 16)

        ' A menu option on Form1 decides whether the table's mnemonic is shown in lower case.
        If Form1.ToolStripMenuItem_小文字.Checked = True Then
            TxtBox_mne1.Text = Form1.opcode(opc_10, 0).ToLower
        Else
            TxtBox_mne1.Text = Form1.opcode(opc_10, 0)
        End If

        '校正対応********************************'************

        If Form1.opcode(opc_10, 2) = "1" Then
            ' Format code "1" needs no operand byte, and one-byte instructions never reach ニーモ2表示,
            ' so the "A" operand is set here directly.
            TxtBox_mne2.Text = "A"
        End If

        '****************************************************

        If Form1.opcode(opc_10, 1) = "1" Then
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Enabled = False

            type = 1
        ElseIf Form1.opcode(opc_10, 1) = "2" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = False

            type = 2
        Else
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True

            type = 3

        End If


    End Sub

    Private Sub TxtBox_OPR1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBox_OPR1.TextChanged

        ' The address is checked first because ニーモ2表示 parses it as hex.
        If CkBox_DB.Checked = True Then Exit Sub

        If TxtBox_add.Text = "" Then Exit Sub
        If TxtBox_OPR1.Text = "" Then Exit Sub
        If type = 2 Then
            Call ニーモ2表示()
        ElseIf type = 3 Then
            ' A three-byte instruction waits for OPR2 as well, matching the rule in the address
            ' handler.
            If TxtBox_OPR2.Text <> "" Then Call ニーモ2表示()
        End If

    End Sub

    Private Sub TxtBox_OPR2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBox_OPR2.TextChanged

        If CkBox_DB.Checked = True Then Exit Sub

        If TxtBox_add.Text = "" Then Exit Sub
        If TxtBox_OPR1.Text = "" Then Exit Sub
        If TxtBox_OPR2.Text = "" Then Exit Sub
        ' Two-byte instructions ignore OPR2, which stays disabled for them.
        If type = 3 Then
            Call ニーモ2表示()
        End If

    End Sub

    Private Sub CkBox_DB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkBox_DB.CheckedChanged


        ' A data line is written as one byte, so type 1 makes the OK and edit buttons store only
        ' the OPC text in the byte column.
        If CkBox_DB.Checked = True Then
            type = 1

            ' Clearing the operand boxes fires their handlers, but those exit at once because the
            ' box is already checked.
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

            ' With no opcode there is nothing to rebuild the instruction from, so the DB settings
            ' stay as they are.
            If TxtBox_OPC.Text = "" Then Exit Sub


            Dim opc_10 As Integer

            ' This branch repeats the opcode handler's rebuild so that leaving DB mode restores
            ' the table's mnemonic and byte count; the two copies have to be kept in step.
            type = 0

            TxtBox_OPR1.Text = ""
            TxtBox_OPR2.Text = ""

            TxtBox_mne1.Text = ""
            TxtBox_mne2.Text = ""

            'OPC(16進)を10進変換
            opc_10 = Convert.ToInt32(TxtBox_OPC.Text, 16)

            If Form1.ToolStripMenuItem_小文字.Checked = True Then
                TxtBox_mne1.Text = Form1.opcode(opc_10, 0).ToLower
            Else
                TxtBox_mne1.Text = Form1.opcode(opc_10, 0)
            End If

            '校正対応********************************'************

            If Form1.opcode(opc_10, 2) = "1" Then
                TxtBox_mne2.Text = "A"
            End If

            '****************************************************

            If Form1.opcode(opc_10, 1) = "1" Then
                TxtBox_OPR1.Enabled = False
                TxtBox_OPR2.Enabled = False

                type = 1
            ElseIf Form1.opcode(opc_10, 1) = "2" Then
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
    ''' Shared by the four hex input boxes, so every value they get by typing is something
    ''' Convert.ToInt32 can read in base 16.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBox_add.KeyPress, TxtBox_OPC.KeyPress, TxtBox_OPR1.KeyPress, TxtBox_OPR2.KeyPress
        'テキストボックスに入力できる文字を、[0]～[9]、[A]～[F]、[Backspace]に制限する
        If ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And _
            e.KeyChar <> "A"c And e.KeyChar <> "a"c And _
            e.KeyChar <> "B"c And e.KeyChar <> "b"c And _
            e.KeyChar <> "C"c And e.KeyChar <> "c"c And _
            e.KeyChar <> "D"c And e.KeyChar <> "d"c And _
            e.KeyChar <> "E"c And e.KeyChar <> "e"c And _
            e.KeyChar <> "F"c And e.KeyChar <> "f"c And _
            e.KeyChar <> Microsoft.VisualBasic.ChrW(Keys.Back) Then

            '上記以外の文字が入力された時は、イベントをキャンセルする
            e.Handled = True
            Return

        End If

    End Sub

    ''' <summary>
    ''' Inserts a new row built from the boxes above the selected row of the current tab's list.
    ''' </summary>
    Private Sub Btn_上挿入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click

        If TxtBox_add.Text = "" Then
            MsgBox("「add」が入力されていません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力エラー")
            Exit Sub
        End If

        If TxtBox_OPC.Text = "" Then
            MsgBox("「OPC」が入力されていません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力エラー")
            Exit Sub
        End If

        ' An operand box is required only when the opcode's byte count enabled it, so a one-byte
        ' instruction passes with both boxes empty.
        If TxtBox_OPR1.Enabled = True Then
            If TxtBox_OPR1.Text = "" Then
                MsgBox("「OPR1」が入力されていません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力エラー")
                Exit Sub
            End If
        End If

        If TxtBox_OPR2.Enabled = True Then
            If TxtBox_OPR2.Text = "" Then
                MsgBox("「OPR2」が入力されていません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力エラー")
                Exit Sub
            End If
        End If


        Dim item As New ListViewItem


        Dim lv As ListView
        If Form1.TabControl1.SelectedIndex = 0 Then
            lv = Form1.ListView_リスト1_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 1 Then
            lv = Form1.ListView_リスト2_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 2 Then
            lv = Form1.ListView_リスト3_アセンブラ表示
        Else
            lv = Form1.リスト(3)
        End If

        ' An empty list has nothing to insert beside; the selected row's index is used as the
        ' insertion point below.
        If lv.Items.Count = 0 Then Exit Sub

        item = lv.SelectedItems.Item(0)

        Dim iPos As Integer = lv.SelectedItems(0).Index

        Dim add(4) As String
        ' The address is zero-padded to four digits, so "C0" becomes "00C0", the same width 初期読込
        ' reads back.
        add(0) = TxtBox_add.Text.PadLeft(4, "0")

        ' Bytes are padded to two digits and joined by single spaces, so OPC "1F" with OPR1 "5"
        ' becomes "1F 05"; any type other than 1 or 2, including 0, takes the three-byte form.
        If type = 1 Then
            add(1) = TxtBox_OPC.Text.PadLeft(2, "0")
        ElseIf type = 2 Then
            add(1) = TxtBox_OPC.Text.PadLeft(2, "0") + " " + TxtBox_OPR1.Text.PadLeft(2, "0")
        Else
            add(1) = TxtBox_OPC.Text.PadLeft(2, "0") + " " + TxtBox_OPR1.Text.PadLeft(2, "0") + " " + TxtBox_OPR2.Text.PadLeft(2, "0")
        End If

        ' The mnemonic boxes are copied as shown, so an operand that was not refreshed is stored
        ' unchanged.
        add(2) = TxtBox_mne1.Text
        add(3) = TxtBox_mne2.Text
        add(4) = TxtBox_other.Text


        Dim new_lvi As ListViewItem = New ListViewItem(add)


        ' Inserting at the selected index pushes the selected row down by one, so the new row
        ' lands directly above it.
        lv.Items.Insert(iPos, new_lvi)

        ' Returns focus to the list so the selection stays visible.
        lv.Select()

        Exit Sub


    End Sub

    ''' <summary>
    ''' Overwrites the selected row with the boxes' values, using the same checks and row layout as
    ''' the insert button.
    ''' </summary>
    Private Sub Btn_編集_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_編集.Click

        If TxtBox_add.Text = "" Then
            MsgBox("「add」が入力されていません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力エラー")
            Exit Sub
        End If

        If TxtBox_OPC.Text = "" Then
            MsgBox("「OPC」が入力されていません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力エラー")
            Exit Sub
        End If

        If TxtBox_OPR1.Enabled = True Then
            If TxtBox_OPR1.Text = "" Then
                MsgBox("「OPR1」が入力されていません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力エラー")
                Exit Sub
            End If
        End If

        If TxtBox_OPR2.Enabled = True Then
            If TxtBox_OPR2.Text = "" Then
                MsgBox("「OPR2」が入力されていません。", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "入力エラー")
                Exit Sub
            End If
        End If


        Dim item As New ListViewItem


        Dim lv As ListView
        If Form1.TabControl1.SelectedIndex = 0 Then
            lv = Form1.ListView_リスト1_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 1 Then
            lv = Form1.ListView_リスト2_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 2 Then
            lv = Form1.ListView_リスト3_アセンブラ表示
        Else
            lv = Form1.リスト(3)
        End If

        If lv.Items.Count = 0 Then Exit Sub

        item = lv.SelectedItems.Item(0)

        Dim iPos As Integer = lv.SelectedItems(0).Index

        Dim add(4) As String
        add(0) = TxtBox_add.Text.PadLeft(4, "0")

        If type = 1 Then
            add(1) = TxtBox_OPC.Text.PadLeft(2, "0")
        ElseIf type = 2 Then
            add(1) = TxtBox_OPC.Text.PadLeft(2, "0") + " " + TxtBox_OPR1.Text.PadLeft(2, "0")
        Else
            add(1) = TxtBox_OPC.Text.PadLeft(2, "0") + " " + TxtBox_OPR1.Text.PadLeft(2, "0") + " " + TxtBox_OPR2.Text.PadLeft(2, "0")
        End If

        add(2) = TxtBox_mne1.Text
        add(3) = TxtBox_mne2.Text
        add(4) = TxtBox_other.Text


        Dim new_lvi As ListViewItem = New ListViewItem(add)


        ' The replacement item does not carry the old item's selection, so it is selected again to
        ' keep the editing position.
        lv.Items(iPos) = new_lvi
        lv.Items(iPos).Selected = True

        lv.Select()

        Exit Sub

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Resets every box and disables both operand boxes; unchecking DB fires its handler, which
    ''' stops because OPC is empty by then.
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
    ''' Rebuilds the operand text from the opcode's format code in Form1.opcode column 2; the
    ''' opcode, OPR1 and address boxes must all hold hex, which the calling handlers check before
    ''' calling.
    ''' </summary>
    Public Sub ニーモ2表示()

        'OPC(16進)を10進変換
        Dim opc_10 As Integer
        opc_10 = Convert.ToInt32(TxtBox_OPC.Text, 16)

        Dim val_opr1 As String
        Dim val_opr2 As String
        val_opr1 = TxtBox_OPR1.Text
        val_opr2 = TxtBox_OPR2.Text

        Dim OPR1_10 As Integer
        ' OPR1 is also kept as a number because the relative format does arithmetic on it.
        OPR1_10 = Convert.ToInt32(TxtBox_OPR1.Text, 16)

        'アドレスを10進変換
        Dim add_10 As Integer
        add_10 = Convert.ToInt32(TxtBox_add.Text, 16)

        ' Codes "0" and "13" show no operand, and a code outside "0" to "13" leaves the current
        ' text unchanged.
        If Form1.opcode(opc_10, 2) = "0" Then
            TxtBox_mne2.Text = ""
        ElseIf Form1.opcode(opc_10, 2) = "13" Then
            TxtBox_mne2.Text = ""
        ElseIf Form1.opcode(opc_10, 2) = "1" Then
            TxtBox_mne2.Text = "A"
        ElseIf Form1.opcode(opc_10, 2) = "2" Then
            TxtBox_mne2.Text = "#$" + val_opr1.PadLeft(2, "0")
        ElseIf Form1.opcode(opc_10, 2) = "3" Then
            TxtBox_mne2.Text = "$" + val_opr1.PadLeft(2, "0")
        ElseIf Form1.opcode(opc_10, 2) = "4" Then
            TxtBox_mne2.Text = "$" + val_opr1.PadLeft(2, "0") + ",X"
        ElseIf Form1.opcode(opc_10, 2) = "5" Then
            TxtBox_mne2.Text = "$" + val_opr1.PadLeft(2, "0") + ",Y"
        ElseIf Form1.opcode(opc_10, 2) = "6" Then
            TxtBox_mne2.Text = "($" + val_opr1.PadLeft(2, "0") + ",X)"
        ElseIf Form1.opcode(opc_10, 2) = "7" Then
            TxtBox_mne2.Text = "($" + val_opr1.PadLeft(2, "0") + "),Y"
        ElseIf Form1.opcode(opc_10, 2) = "8" Then
            ' The two-byte address formats print OPR2 before OPR1, so OPR1 "34" with OPR2 "12"
            ' gives "$1234".
            TxtBox_mne2.Text = "$" + val_opr2.PadLeft(2, "0") + val_opr1.PadLeft(2, "0")
        ElseIf Form1.opcode(opc_10, 2) = "9" Then
            TxtBox_mne2.Text = "$" + val_opr2.PadLeft(2, "0") + val_opr1.PadLeft(2, "0") + ",X"
        ElseIf Form1.opcode(opc_10, 2) = "10" Then
            TxtBox_mne2.Text = "$" + val_opr2.PadLeft(2, "0") + val_opr1.PadLeft(2, "0") + ",Y"
        ElseIf Form1.opcode(opc_10, 2) = "11" Then
            TxtBox_mne2.Text = "($" + val_opr2.PadLeft(2, "0") + val_opr1.PadLeft(2, "0") + ")"
        ElseIf Form1.opcode(opc_10, 2) = "12" Then

            ' OPR1 is a signed offset from the address two bytes past the row: address 1000 with
            ' OPR1 10 gives 1000 + 10 + 2 = $1012, and with OPR1 FE the other branch gives 1000 -
            ' (255 - 254) + 1 = $1000, a step of two back.
            If OPR1_10 < 128 Then
                TxtBox_mne2.Text = "$" + Hex(add_10 + OPR1_10 + 2).PadLeft(4, "0")
            Else
                TxtBox_mne2.Text = "$" + Hex(add_10 - (255 - OPR1_10) + 1).PadLeft(4, "0")
            End If

        End If

    End Sub


    ''' <summary>
    ''' Moves the selection one row up and reloads the boxes from it; the first row has no row
    ''' above, so it stays.
    ''' </summary>
    Private Sub Btn_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_UP.Click

        Dim lv As ListView
        If Form1.TabControl1.SelectedIndex = 0 Then
            lv = Form1.ListView_リスト1_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 1 Then
            lv = Form1.ListView_リスト2_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 2 Then
            lv = Form1.ListView_リスト3_アセンブラ表示
        Else
            lv = Form1.リスト(3)
        End If

        If lv.Items.Count = 0 Then Exit Sub

        Dim iPos As Integer = lv.SelectedItems(0).Index

        If iPos = 0 Then Exit Sub

        lv.Items(iPos - 1).Selected = True

        'フォーカス
        lv.Select()

        ' Clearing before loading makes every box actually change text in 初期読込, so the opcode
        ' handler fires and sets the operand boxes' Enabled state, and no operand from the old row
        ' is left in a box the new row does not fill.
        Btn_クリア.PerformClick()

        Call 初期読込()

    End Sub

    Private Sub Btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_down.Click

        Dim lv As ListView
        If Form1.TabControl1.SelectedIndex = 0 Then
            lv = Form1.ListView_リスト1_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 1 Then
            lv = Form1.ListView_リスト2_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 2 Then
            lv = Form1.ListView_リスト3_アセンブラ表示
        Else
            lv = Form1.リスト(3)
        End If


        If lv.Items.Count = 0 Then Exit Sub

        Dim iPos As Integer = lv.SelectedItems(0).Index

        ' The last row is at Count - 1, so a selection beyond Count - 2 has no row below.
        If lv.Items.Count - 2 < iPos Then Exit Sub

        lv.Items(iPos + 1).Selected = True

        'フォーカス
        lv.Select()

        Btn_クリア.PerformClick()

        Call 初期読込()

    End Sub


    ''' <summary>
    ''' Loads the selected row into the boxes; the row must hold the address in its text and byte
    ''' text, mnemonic, operand and note in sub-items 1 to 4.
    ''' </summary>
    Public Sub 初期読込()

        Dim item As New ListViewItem
        Dim lv As ListView

        If Form1.TabControl1.SelectedIndex = 0 Then
            lv = Form1.ListView_リスト1_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 1 Then
            lv = Form1.ListView_リスト2_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 2 Then
            lv = Form1.ListView_リスト3_アセンブラ表示
        Else
            lv = Form1.リスト(3)
        End If

        If lv.Items.Count = 0 Then Exit Sub

        item = lv.SelectedItems.Item(0)

        ' Setting the opcode text fires its handler, which clears the operands, enables their
        ' boxes from the table and writes table mnemonics that the lines after it overwrite.
        TxtBox_add.Text = item.Text


        ' The byte text's length gives the byte count: 2 for "1F", 5 for "1F 05", anything else is
        ' read as three bytes, so "1F 05 C0" gives OPC "1F", OPR1 "05" and OPR2 "C0".
        If item.SubItems(1).Text.Length = 2 Then

            TxtBox_OPC.Text = item.SubItems(1).Text
            ' Type is set after the opcode text so the stored row's byte count wins over the one
            ' the opcode handler looked up.
            type = 1
        ElseIf item.SubItems(1).Text.Length = 5 Then
            TxtBox_OPC.Text = item.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = item.SubItems(1).Text.Substring(3, 2)
            type = 2
        Else
            TxtBox_OPC.Text = item.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = item.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Text = item.SubItems(1).Text.Substring(6, 2)
            type = 3

        End If

        ' The stored mnemonic and operand replace those the text-change handlers computed, so the
        ' row's own text is what is shown.
        TxtBox_mne1.Text = item.SubItems(2).Text
        TxtBox_mne2.Text = item.SubItems(3).Text
        TxtBox_other.Text = item.SubItems(4).Text

        If item.SubItems(2).Text = "DB" Or item.SubItems(2).Text = "db" Then
            ' Checking the box runs its handler, which clears the operands, sets type 1 and writes
            ' "DB" in the case the menu option asks for.
            CkBox_DB.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' After confirmation, deletes the selected row, selects a neighbour and reloads the boxes from
    ''' it.
    ''' </summary>
    Private Sub Btn_行削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_行削除.Click

        Dim item As New ListViewItem


        Dim lv As ListView
        If Form1.TabControl1.SelectedIndex = 0 Then
            lv = Form1.ListView_リスト1_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 1 Then
            lv = Form1.ListView_リスト2_アセンブラ表示
        ElseIf Form1.TabControl1.SelectedIndex = 2 Then
            lv = Form1.ListView_リスト3_アセンブラ表示
        Else
            lv = Form1.リスト(3)
        End If

        If lv.Items.Count = 0 Then Exit Sub

        item = lv.SelectedItems.Item(0)

        Dim ret As Integer = MsgBox("「" + item.Text + "」を削除しますか？", _
            MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
            "行削除")

        If ret = vbYes Then

            Dim iPos As Integer = lv.SelectedItems(0).Index

            lv.Items.RemoveAt(iPos)

            ' The rule chooses a row that still exists: deleting index 4 of 5 leaves 4 rows and
            ' selects index 3, while deleting index 1 of 5 selects the row that moved up into
            ' index 1.
            If lv.Items.Count > 0 Then
                If lv.Items.Count - 2 < iPos Then
                    lv.Items(iPos - 1).Selected = True
                Else
                    lv.Items(iPos).Selected = True
                End If
            End If

            'フォーカス
            lv.Select()

            ' The same clear-then-load order as the move buttons, so the boxes show the newly
            ' selected row.
            Btn_クリア.PerformClick()

            Call 初期読込()

            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Writes a note template into the other box, picked by format code and then by the decimal
    ''' opcode value, with blanks after "=" to be filled in by hand.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If TxtBox_OPC.Text = "" Then Exit Sub

        Dim opc_10 As Integer
        opc_10 = Convert.ToInt32(TxtBox_OPC.Text, 16)

        '校正対応********************************'************

        Select Case Form1.opcode(opc_10, 2)
            Case "2"
                ' For these codes the template already contains the value typed in OPR1, so "05"
                ' gives "Y=05".
                If opc_10 = 160 Then
                    TxtBox_other.Text = "Y=" + TxtBox_OPR1.Text
                ElseIf opc_10 = 162 Then
                    TxtBox_other.Text = "X=" + TxtBox_OPR1.Text
                ElseIf opc_10 = 169 Then
                    TxtBox_other.Text = "A=" + TxtBox_OPR1.Text
                ElseIf opc_10 = 192 Or opc_10 = 201 Or opc_10 = 224 Then
                    TxtBox_other.Text = "N=  Z=  C="
                Else
                    TxtBox_other.Text = "A="
                End If
            ' One-byte-operand formats put the operand address into the template, so OPR1 "40"
            ' gives "$40=   A=" for the first pair of opcodes.
            Case "3", "4", "5"
                If opc_10 = 165 Or opc_10 = 181 Then
                    TxtBox_other.Text = "$" + TxtBox_OPR1.Text + "=   A="
                ElseIf opc_10 = 166 Or opc_10 = 182 Then
                    TxtBox_other.Text = "$" + TxtBox_OPR1.Text + "=   X="
                ElseIf opc_10 = 164 Or opc_10 = 180 Then
                    TxtBox_other.Text = "$" + TxtBox_OPR1.Text + "=   Y="
                ElseIf opc_10 = 5 Or opc_10 = 21 Or opc_10 = 37 Or opc_10 = 53 Or _
                    opc_10 = 69 Or opc_10 = 85 Or opc_10 = 101 Or opc_10 = 117 Or _
                    opc_10 = 229 Or opc_10 = 245 Then
                    TxtBox_other.Text = "A="
                ElseIf opc_10 = 6 Or opc_10 = 22 Or opc_10 = 38 Or opc_10 = 54 Or _
                    opc_10 = 70 Or opc_10 = 86 Or opc_10 = 102 Or opc_10 = 118 Or _
                    opc_10 = 198 Or opc_10 = 214 Or opc_10 = 230 Or opc_10 = 246 Or _
                    opc_10 = 132 Or opc_10 = 133 Or opc_10 = 134 Or opc_10 = 148 Or _
                    opc_10 = 149 Or opc_10 = 150 Then
                    TxtBox_other.Text = "$" + TxtBox_OPR1.Text + "="
                Else
                    TxtBox_other.Text = "V=  N=  Z=  C="
                End If

            Case "6", "7"
                TxtBox_other.Text = "$____="
            ' Two-byte address formats print OPR2 before OPR1, as ニーモ2表示 does; an opcode not
            ' listed in any branch leaves the note unchanged.
            Case "8", "9", "10"
                If opc_10 = 173 Or opc_10 = 185 Or opc_10 = 189 Then
                    TxtBox_other.Text = "$" + TxtBox_OPR2.Text + TxtBox_OPR1.Text + "=   A="
                ElseIf opc_10 = 174 Or opc_10 = 190 Then
                    TxtBox_other.Text = "$" + TxtBox_OPR2.Text + TxtBox_OPR1.Text + "=   X="
                ElseIf opc_10 = 172 Or opc_10 = 188 Then
                    TxtBox_other.Text = "$" + TxtBox_OPR2.Text + TxtBox_OPR1.Text + "=   Y="
                ElseIf opc_10 = 140 Or opc_10 = 141 Or opc_10 = 142 Or opc_10 = 206 Or opc_10 = 222 Or opc_10 = 238 Or opc_10 = 254 Or _
                            opc_10 = 78 Or opc_10 = 94 Or opc_10 = 110 Or opc_10 = 126 Or opc_10 = 14 Or opc_10 = 30 Or _
                            opc_10 = 46 Or opc_10 = 62 Or _
                            opc_10 = 153 Or opc_10 = 157 Then
                    TxtBox_other.Text = "$" + TxtBox_OPR2.Text + TxtBox_OPR1.Text + "="
                ElseIf opc_10 = 44 Or opc_10 = 204 Or _
                    opc_10 = 205 Or opc_10 = 217 Or opc_10 = 221 Or _
                    opc_10 = 236 Then
                    TxtBox_other.Text = "V=  N=  Z=  C="
                ElseIf opc_10 = 237 Or _
                    opc_10 = 109 Or opc_10 = 45 Or _
                    opc_10 = 13 Or opc_10 = 77 Or opc_10 = 253 Or opc_10 = 125 Or _
                    opc_10 = 61 Or opc_10 = 29 Or opc_10 = 93 Or _
                    opc_10 = 249 Or opc_10 = 121 Or opc_10 = 57 Or opc_10 = 25 Or opc_10 = 89 Then
                    TxtBox_other.Text = "A="
                End If

            Case "1"
                TxtBox_other.Text = "A="
            ' Opcodes not listed here, and format codes with no Case, leave the note as it was.
            Case "0"
                If opc_10 = 72 Or opc_10 = 104 Then
                    TxtBox_other.Text = "A=   S="
                ElseIf opc_10 = 138 Or opc_10 = 152 Then
                    TxtBox_other.Text = "A="
                ElseIf opc_10 = 170 Or opc_10 = 232 Then
                    TxtBox_other.Text = "X="
                ElseIf opc_10 = 168 Or opc_10 = 136 Or opc_10 = 200 Then
                    TxtBox_other.Text = "Y="
                ElseIf opc_10 = 154 Then
                    TxtBox_other.Text = "S="
                ElseIf opc_10 = 24 Then
                    TxtBox_other.Text = "C=0(Cフラグクリア)"
                ElseIf opc_10 = 56 Then
                    TxtBox_other.Text = "C=1(Cフラグセット)"
                ElseIf opc_10 = 216 Then
                    TxtBox_other.Text = "D=0(Dフラグクリア)"
                ElseIf opc_10 = 248 Then
                    TxtBox_other.Text = "D=1(Dフラグセット)"
                ElseIf opc_10 = 88 Then
                    TxtBox_other.Text = "I=0(Iフラグクリア)"
                ElseIf opc_10 = 120 Then
                    TxtBox_other.Text = "I=1(Iフラグセット)"
                ElseIf opc_10 = 8 Or opc_10 = 186 Then
                    TxtBox_other.Text = "P=   S="
                ElseIf opc_10 = 184 Then
                    TxtBox_other.Text = "V=0(Vフラグクリア)"
                End If

        End Select

        '****************************************************


    End Sub

End Class
