''' <summary>
''' Edits one row of the ListView that belongs to Form1's selected tab. Each row holds a four-digit
''' hex address, a byte string of space-separated two-digit hex bytes, a mnemonic, an operand text
''' and a free-text column. 初期読込 splits the selected row into the text boxes. Typing an opcode makes
''' ニーモニック1表示 look the opcode up in Form1.opcode, which sets the mnemonic and enables the needed
''' operand boxes. Once every needed box is filled, ニーモ2表示 rebuilds the operand text. The OK and
''' edit buttons then join the boxes back into a row and insert it above the selection or replace
''' it, and the UP, down and delete buttons move the selection and reload the boxes.
''' </summary>
Public Class 行編集
    ''' <summary>
    ''' Number of bytes in the current row: 1, 2, 3, 4 or 7 for the opcode plus its operand bytes,
    ''' or 0 while no opcode has been decoded. It is set by ニーモニック1表示, 初期読込 and the DB checkbox, and
    ''' it decides both which boxes the TextChanged handlers wait for and how the save buttons join
    ''' the bytes.
    ''' </summary>
    Dim type As Integer = 0

    ''' <summary>
    ''' Fills the boxes from the row that is selected when the form opens.
    ''' </summary>
    Private Sub Form7_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        初期読込()
    End Sub

    ''' <summary>
    ''' Rebuilds the operand text when the address changes, because relative targets in ニーモ2表示 are
    ''' computed from this address.
    ''' </summary>
    Private Sub TxtBox_add_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBox_add.TextChanged
        ' While DB is checked the row is raw data, so no text is decoded. The same early exit
        ' appears in every TextChanged handler.
        If CkBox_DB.Checked = True Then Exit Sub

        ' Type 0 means no opcode has been decoded yet, so there is nothing to display.
        If type <> 0 Then
            If TxtBox_add.Text = "" Then Exit Sub
            If TxtBox_OPC.Text = "" Then Exit Sub
            ' Type 2 adds no check here. Types 3, 4 and 7 need OPR1–OPR2, OPR1–OPR3 and all six
            ' operand boxes to be non-empty. Any other type, including 1, falls to the final Else
            ' and leaves, so a one-byte row never reaches ニーモ2表示 from this handler.
            If type = 2 Then
            ElseIf type = 3 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 4 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 7 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                            If TxtBox_OPR4.Text <> "" Then
                                If TxtBox_OPR5.Text <> "" Then
                                    If TxtBox_OPR6.Text <> "" Then
                                    Else
                                        Exit Sub
                                    End If
                                Else
                                    Exit Sub
                                End If
                            Else
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ニーモ2表示()

        End If

    End Sub

    ''' <summary>
    ''' Each change to a non-empty opcode re-decodes it. The decode also clears every operand box,
    ''' so operands must be typed after the opcode.
    ''' </summary>
    Private Sub TxtBox_OPC_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBox_OPC.TextChanged
        If CkBox_DB.Checked = True Then Exit Sub


        ' An empty box has no value to decode. This exit is what makes clearing OPC in Btn_クリア
        ' harmless.
        If TxtBox_OPC.Text = "" Then Exit Sub

        ニーモニック1表示()

    End Sub

    ''' <summary>
    ''' Looks up the hex opcode in Form1.opcode, where column 0 is read as the mnemonic, column 1 as
    ''' the byte count and column 2 as the operand form. It then resets the operand and mnemonic
    ''' boxes and sets which operand boxes are enabled, along with type.
    ''' </summary>
    Public Sub ニーモニック1表示()
        Dim data As Integer
        ' Type is reset before the boxes are cleared. Each cleared operand box raises its
        ' TextChanged handler, which exits at once because its own box is now empty.
        type = 0
        TxtBox_OPR1.Text = ""
        TxtBox_OPR2.Text = ""
        TxtBox_OPR3.Text = ""
        TxtBox_OPR4.Text = ""
        TxtBox_OPR5.Text = ""
        TxtBox_OPR6.Text = ""
        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""

        ' The opcode text is read as hex and used as the table row, e.g. "A9" gives row 169. A
        ' non-hex value would make Convert throw.
        data = Convert.ToInt32(TxtBox_OPC.Text, 16)

        ' The lowercase menu option in Form1 only changes how the mnemonic is shown, not the
        ' lookup.
        If Form1.ToolStripMenuItem_小文字.Checked = True Then
            TxtBox_mne1.Text = Form1.opcode(data, 0).ToLower
        Else
            TxtBox_mne1.Text = Form1.opcode(data, 0)
        End If

        ' Form 1 needs no operand bytes and type 1 never reaches ニーモ2表示 through the TextChanged
        ' handlers, so its "A" operand text is written here.
        If Form1.opcode(data, 2) = "1" Then
            TxtBox_mne2.Text = "A"
        End If

        ' Column 1 gives the byte count, and count − 1 operand boxes are enabled, in order from
        ' OPR1. A value other than 1, 2, 3, 4 or 7 leaves type at 0 and the Enabled states as they
        ' were.
        If Form1.opcode(data, 1) = "1" Then
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            TxtBox_OPR4.Enabled = False
            TxtBox_OPR5.Enabled = False
            TxtBox_OPR6.Enabled = False
            type = 1
        ElseIf Form1.opcode(data, 1) = "2" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            TxtBox_OPR4.Enabled = False
            TxtBox_OPR5.Enabled = False
            TxtBox_OPR6.Enabled = False
            type = 2
        ElseIf Form1.opcode(data, 1) = "3" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = False
            TxtBox_OPR4.Enabled = False
            TxtBox_OPR5.Enabled = False
            TxtBox_OPR6.Enabled = False
            type = 3
        ElseIf Form1.opcode(data, 1) = "4" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = True
            TxtBox_OPR4.Enabled = False
            TxtBox_OPR5.Enabled = False
            TxtBox_OPR6.Enabled = False
            type = 4
        ElseIf Form1.opcode(data, 1) = "7" Then

            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = True
            TxtBox_OPR4.Enabled = True
            TxtBox_OPR5.Enabled = True
            TxtBox_OPR6.Enabled = True
            type = 7

        End If


    End Sub

    ''' <summary>
    ''' Same gate as the address handler, run when OPR1 changes, but only while an address is
    ''' present, since ニーモ2表示 parses it. The handlers for OPR2 to OPR6 repeat this check, each
    ''' testing its own box for text.
    ''' </summary>
    Private Sub TxtBox_OPR1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBox_OPR1.TextChanged
        If CkBox_DB.Checked = True Then Exit Sub

        ' With no address yet, the change is ignored. The operand text is built once the address
        ' is typed, through the address handler.
        If TxtBox_add.Text <> "" Then
            If TxtBox_OPC.Text = "" Then Exit Sub
            If TxtBox_OPR1.Text = "" Then Exit Sub
            ' Type 2 needs only OPR1, which was just checked. The longer types need every operand
            ' box up to their count, and type 1 or 0 leaves without decoding.
            If type = 2 Then
            ElseIf type = 3 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 4 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 7 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                            If TxtBox_OPR4.Text <> "" Then
                                If TxtBox_OPR5.Text <> "" Then
                                    If TxtBox_OPR6.Text <> "" Then
                                    Else
                                        Exit Sub
                                    End If
                                Else
                                    Exit Sub
                                End If
                            Else
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If


            ニーモ2表示()


        End If


    End Sub

    ''' <summary>
    ''' OPR2 counterpart of the OPR1 handler, with the same per-type completeness checks.
    ''' </summary>
    Private Sub TxtBox_OPR2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBox_OPR2.TextChanged
        If CkBox_DB.Checked = True Then Exit Sub

        If TxtBox_add.Text <> "" Then
            If TxtBox_OPC.Text = "" Then Exit Sub
            If TxtBox_OPR2.Text = "" Then Exit Sub
            If type = 2 Then
            ElseIf type = 3 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 4 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 7 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                            If TxtBox_OPR4.Text <> "" Then
                                If TxtBox_OPR5.Text <> "" Then
                                    If TxtBox_OPR6.Text <> "" Then
                                    Else
                                        Exit Sub
                                    End If
                                Else
                                    Exit Sub
                                End If
                            Else
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ニーモ2表示()
        End If
    End Sub

    ''' <summary>
    ''' OPR3 counterpart of the OPR1 handler.
    ''' </summary>
    Private Sub TxtBox_OPR3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBox_OPR3.TextChanged
        If CkBox_DB.Checked = True Then Exit Sub

        If TxtBox_add.Text <> "" Then
            If TxtBox_OPC.Text = "" Then Exit Sub
            If TxtBox_OPR3.Text = "" Then Exit Sub
            If type = 2 Then
            ElseIf type = 3 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 4 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 7 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                            If TxtBox_OPR4.Text <> "" Then
                                If TxtBox_OPR5.Text <> "" Then
                                    If TxtBox_OPR6.Text <> "" Then
                                    Else
                                        Exit Sub
                                    End If
                                Else
                                    Exit Sub
                                End If
                            Else
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ニーモ2表示()
        End If
    End Sub

    ''' <summary>
    ''' OPR4 counterpart of the OPR1 handler. Only type 7 uses this box.
    ''' </summary>
    Private Sub TxtBox_OPR4_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBox_OPR4.TextChanged
        If CkBox_DB.Checked = True Then Exit Sub

        If TxtBox_add.Text <> "" Then
            If TxtBox_OPC.Text = "" Then Exit Sub
            If TxtBox_OPR4.Text = "" Then Exit Sub
            If type = 2 Then
            ElseIf type = 3 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 4 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 7 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                            If TxtBox_OPR4.Text <> "" Then
                                If TxtBox_OPR5.Text <> "" Then
                                    If TxtBox_OPR6.Text <> "" Then
                                    Else
                                        Exit Sub
                                    End If
                                Else
                                    Exit Sub
                                End If
                            Else
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ニーモ2表示()
        End If
    End Sub

    ''' <summary>
    ''' OPR5 counterpart of the OPR1 handler. Only type 7 uses this box.
    ''' </summary>
    Private Sub TxtBox_OPR5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBox_OPR5.TextChanged
        If CkBox_DB.Checked = True Then Exit Sub

        If TxtBox_add.Text <> "" Then
            If TxtBox_OPC.Text = "" Then Exit Sub
            If TxtBox_OPR5.Text = "" Then Exit Sub
            If type = 2 Then
            ElseIf type = 3 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 4 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 7 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                            If TxtBox_OPR4.Text <> "" Then
                                If TxtBox_OPR5.Text <> "" Then
                                    If TxtBox_OPR6.Text <> "" Then
                                    Else
                                        Exit Sub
                                    End If
                                Else
                                    Exit Sub
                                End If
                            Else
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ニーモ2表示()
        End If
    End Sub

    ''' <summary>
    ''' OPR6 counterpart of the OPR1 handler. Only type 7 uses this box, and this handler checks the
    ''' opcode box only through the type it left behind.
    ''' </summary>
    Private Sub TxtBox_OPR6_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtBox_OPR6.TextChanged
        If CkBox_DB.Checked = True Then Exit Sub

        If TxtBox_add.Text <> "" Then
            If TxtBox_OPR6.Text = "" Then Exit Sub
            If type = 2 Then
            ElseIf type = 3 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 4 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            ElseIf type = 7 Then
                If TxtBox_OPR1.Text <> "" Then
                    If TxtBox_OPR2.Text <> "" Then
                        If TxtBox_OPR3.Text <> "" Then
                            If TxtBox_OPR4.Text <> "" Then
                                If TxtBox_OPR5.Text <> "" Then
                                    If TxtBox_OPR6.Text <> "" Then
                                    Else
                                        Exit Sub
                                    End If
                                Else
                                    Exit Sub
                                End If
                            Else
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        Exit Sub
                    End If
                Else
                    Exit Sub
                End If
            Else
                Exit Sub
            End If

            ニーモ2表示()
        End If
    End Sub

    ''' <summary>
    ''' Switches the row between a raw data byte and a decoded instruction.
    ''' </summary>
    Private Sub CkBox_DB_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CkBox_DB.CheckedChanged
        If CkBox_DB.Checked = True Then
            ' Type 1 makes the save buttons write only the opcode box as the row's single byte,
            ' and it makes the TextChanged gates exit when DB is later unchecked.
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

            ' A data row has no operand text.
            TxtBox_mne2.Text = ""

        Else
            ' Unchecking re-decodes the opcode box. During Btn_クリア the opcode box is already
            ' empty, so this exits and nothing is decoded.
            If TxtBox_OPC.Text = "" Then Exit Sub

            ニーモニック1表示()

        End If
    End Sub

    ''' <summary>
    ''' Shared key filter for the address, opcode and operand boxes, so typed input stays hex, which
    ''' Convert.ToInt32(…, 16) needs.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBox_add.KeyPress, _
            TxtBox_OPC.KeyPress, _
            TxtBox_OPR1.KeyPress, _
            TxtBox_OPR2.KeyPress, _
            TxtBox_OPR3.KeyPress, _
            TxtBox_OPR4.KeyPress, _
            TxtBox_OPR5.KeyPress, _
            TxtBox_OPR6.KeyPress

        ' Any key that is not a digit, A–F, a–f or Backspace is marked as handled, which drops it
        ' before it reaches the box.
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And _
           e.KeyChar <> "A"c And e.KeyChar <> "a"c And e.KeyChar <> "B"c And e.KeyChar <> "b"c And e.KeyChar <> "C"c And e.KeyChar <> "c"c And e.KeyChar <> "D"c And e.KeyChar <> "d"c And e.KeyChar <> "E"c And e.KeyChar <> "e"c And e.KeyChar <> "F"c And e.KeyChar <> "f"c And _
           e.KeyChar <> vbBack Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Builds a row from the boxes and inserts it above the selected row of the current tab's list,
    ''' after a Yes/No confirmation.
    ''' </summary>
    Private Sub Btn_上挿入_Click(sender As System.Object, e As System.EventArgs) Handles Btn_OK.Click
        Dim i As Integer
        Dim itemAdd As ListView
        Dim item2 As ListViewItem

        If TxtBox_add.Text = "" Then
            MsgBox("「add」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        If TxtBox_OPC.Text = "" Then
            MsgBox("「OPC」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        ' Only OPR1 and OPR2 are checked for text. They are checked only while enabled, so a
        ' one-byte opcode or a DB row passes with both empty.
        If TxtBox_OPR1.Enabled = True Then
            If TxtBox_OPR1.Text = "" Then
                MsgBox("「OPR1」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
                Exit Sub
            End If
        End If
        If TxtBox_OPR2.Enabled = True Then
            If TxtBox_OPR2.Text = "" Then
                MsgBox("「OPR2」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
                Exit Sub
            End If
        End If


        item2 = New ListViewItem()
        ' Form1.リスト is indexed by the selected tab, so the row goes into the list shown on the
        ' main form.
        itemAdd = Form1.リスト(Form1.TabControl1.SelectedIndex)
        ' With no rows there is no selection to insert above, so nothing is inserted.
        If itemAdd.Items.Count = 0 Then Exit Sub
        item2 = itemAdd.SelectedItems(0)

        ' The prompt shows the address of the selected row, which is the first column.
        i = MsgBox("「" & item2.Text & "」を挿入しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "挿入")

        ' MsgBox returns 6 for Yes.
        If i = 6 Then
            Dim j As Integer
            j = itemAdd.SelectedItems(0).Index
            Dim itemNew(4) As String

            ' The address is padded to four hex digits, e.g. "200" becomes "0200". PadLeft never
            ' shortens, so longer text is kept as is.
            itemNew(0) = TxtBox_add.Text.PadLeft(4, "0")
            ' Each byte is padded to two digits and joined with single spaces, e.g. type 2 with
            ' "A9" and "5" gives "A9 05". Types 3 and 0 both take the Else and write three bytes.
            If type = 1 Then
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0")
            ElseIf type = 2 Then
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0")
            ElseIf type = 4 Then
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0") & " " & TxtBox_OPR3.Text.PadLeft(2, "0")
            ElseIf type = 7 Then
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0") & " " & TxtBox_OPR3.Text.PadLeft(2, "0") & " " & TxtBox_OPR4.Text.PadLeft(2, "0") & " " & TxtBox_OPR5.Text.PadLeft(2, "0") & " " & TxtBox_OPR6.Text.PadLeft(2, "0")
            Else
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0")
            End If
            itemNew(2) = TxtBox_mne1.Text
            itemNew(3) = TxtBox_mne2.Text
            itemNew(4) = TxtBox_other.Text

            Dim item As New ListViewItem(itemNew)

            ' Inserting at the selected index places the new row above it and moves the selected
            ' row down by one.
            itemAdd.Items.Insert(j, item)
            ' Focuses the list so its selection is visible on the main form.
            itemAdd.Select()
        End If

    End Sub

    ''' <summary>
    ''' Same validation and row building as the insert button, but the selected row is replaced in
    ''' place.
    ''' </summary>
    Private Sub Btn_編集_Click(sender As System.Object, e As System.EventArgs) Handles Btn_編集.Click

        Dim i As Integer
        Dim itemAdd As ListView
        Dim item2 As ListViewItem

        If TxtBox_add.Text = "" Then
            MsgBox("「add」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        If TxtBox_OPC.Text = "" Then
            MsgBox("「OPC」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If
        If TxtBox_OPR1.Enabled = True Then
            If TxtBox_OPR1.Text = "" Then
                MsgBox("「OPR1」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
                Exit Sub
            End If
        End If
        If TxtBox_OPR2.Enabled = True Then
            If TxtBox_OPR2.Text = "" Then
                MsgBox("「OPR2」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
                Exit Sub
            End If
        End If


        item2 = New ListViewItem()
        itemAdd = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If itemAdd.Items.Count = 0 Then Exit Sub
        item2 = itemAdd.SelectedItems(0)

        i = MsgBox("「" & item2.Text & "」を編集しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "編集")

        If i = 6 Then
            Dim j As Integer
            j = itemAdd.SelectedItems(0).Index
            Dim itemNew(4) As String

            itemNew(0) = TxtBox_add.Text.PadLeft(4, "0")

            If type = 1 Then
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0")
            ElseIf type = 2 Then
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0")
            ElseIf type = 4 Then
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0") & " " & TxtBox_OPR3.Text.PadLeft(2, "0")
            ElseIf type = 7 Then
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0") & " " & TxtBox_OPR3.Text.PadLeft(2, "0") & " " & TxtBox_OPR4.Text.PadLeft(2, "0") & " " & TxtBox_OPR5.Text.PadLeft(2, "0") & " " & TxtBox_OPR6.Text.PadLeft(2, "0")
            Else
                itemNew(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0")
            End If
            itemNew(2) = TxtBox_mne1.Text
            itemNew(3) = TxtBox_mne2.Text
            itemNew(4) = TxtBox_other.Text

            Dim item As New ListViewItem(itemNew)

            ' Assigning a new item replaces the old one, including its selection state, so the row
            ' is selected again afterwards.
            itemAdd.Items(j) = item
            itemAdd.Items(j).Selected = True
            itemAdd.Select()
        End If
    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties every box. Only OPR1 and OPR2 are disabled here, and type is left as it was.
    ''' </summary>
    Private Sub Btn_クリア_Click(sender As System.Object, e As System.EventArgs) Handles Btn_クリア.Click

        TxtBox_add.Text = ""

        ' The opcode box is cleared before DB is unchecked, so the CheckedChanged handler finds it
        ' empty and exits instead of decoding a stale opcode.
        TxtBox_OPC.Text = ""
        TxtBox_OPR1.Text = ""
        TxtBox_OPR1.Enabled = False
        TxtBox_OPR2.Text = ""
        TxtBox_OPR2.Enabled = False


        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""
        TxtBox_other.Text = ""

        ' 初期読込 only ever sets DB to checked. This reset lets the next row load as an instruction.
        CkBox_DB.Checked = False


    End Sub

    ''' <summary>
    ''' Builds the operand text (mne2) from the opcode's form code in column 2 and the operand
    ''' boxes. 16-bit values are shown with the second byte first.
    ''' </summary>
    Public Sub ニーモ2表示()
        Dim a, dataTMP, data, offset As Integer
        Dim OPR1, OPR2, OPR3, OPR4, OPR5, OPR6 As String

        ' The opcode is parsed again rather than taken from type, because the operand form comes
        ' from its own table column.
        data = Convert.ToInt32(TxtBox_OPC.Text, 16)
        OPR1 = TxtBox_OPR1.Text
        OPR2 = TxtBox_OPR2.Text
        OPR3 = TxtBox_OPR3.Text
        OPR4 = TxtBox_OPR4.Text
        OPR5 = TxtBox_OPR5.Text
        OPR6 = TxtBox_OPR6.Text

        ' OPR1 is parsed for every form, so callers must have put hex text in it first. It is the
        ' first operand byte as a number, used by forms 10 and 20.
        dataTMP = Convert.ToInt32(TxtBox_OPR1.Text, 16)
        ' The row's own address, which relative targets are counted from.
        offset = Convert.ToInt32(TxtBox_add.Text, 16)

        ' Forms 0 and 13 show no operand text. A later branch for 13 is never reached, because
        ' this one matches first.
        If Form1.opcode(data, 2) = "0" Then
            TxtBox_mne2.Text = ""
        ElseIf Form1.opcode(data, 2) = "13" Then
            TxtBox_mne2.Text = ""

        ElseIf Form1.opcode(data, 2) = "1" Then
            TxtBox_mne2.Text = "A"
        ElseIf Form1.opcode(data, 2) = "2" Then
            ' Immediate forms print the operand byte after "#$", e.g. OPR1 "5" gives "#$05". Forms
            ' 3 to 6 append a second value after a comma.
            TxtBox_mne2.Text = "#$" & OPR1.PadLeft(2, "0")
        ElseIf Form1.opcode(data, 2) = "3" Then
            TxtBox_mne2.Text = "#$" & OPR1.PadLeft(2, "0") & ",$" & OPR2.PadLeft(2, "0")
        ElseIf Form1.opcode(data, 2) = "4" Then
            ' The address is stored low byte first, so OPR3 is printed before OPR2, as in the 16-bit
            ' modes below.
            TxtBox_mne2.Text = "#$" & OPR1.PadLeft(2, "0") & ",$" & OPR3.PadLeft(2, "0") & OPR2.PadLeft(2, "0")
        ElseIf Form1.opcode(data, 2) = "5" Then
            ' Same as form 3 with ",X" appended.
            TxtBox_mne2.Text = "#$" & OPR1.PadLeft(2, "0") & ",$" & OPR2.PadLeft(2, "0") & ",X"
        ElseIf Form1.opcode(data, 2) = "6" Then
            ' Same as form 4 with ",X" appended.
            TxtBox_mne2.Text = "#$" & OPR1.PadLeft(2, "0") & ",$" & OPR3.PadLeft(2, "0") & OPR2.PadLeft(2, "0") & ",X"
        ElseIf Form1.opcode(data, 2) = "7" Then
            ' One-byte address forms print OPR1 plain, with ",X" (form 8) or ",Y" (form 9).
            TxtBox_mne2.Text = "$" & OPR1.PadLeft(2, "0")
        ElseIf Form1.opcode(data, 2) = "8" Then
            TxtBox_mne2.Text = "$" & OPR1.PadLeft(2, "0") & ",X"
        ElseIf Form1.opcode(data, 2) = "9" Then
            TxtBox_mne2.Text = "$" & OPR1.PadLeft(2, "0") & ",Y"
        ElseIf Form1.opcode(data, 2) = "10" Then
            ' Form 10 prints OPR1 as a byte and OPR2 as a signed offset from the address of a
            ' three-byte instruction. With address 0x0200: a = 0x10 gives 0x0213, and a = 0xFE
            ' gives 0x200 − 1 + 2 = 0x0201, which is 0x0203 − 2.
            a = Convert.ToInt32(TxtBox_OPR2.Text, 16)
            If a < 128 Then
                TxtBox_mne2.Text = "$" & Hex(dataTMP).PadLeft(2, "0") & ",$" & Hex(offset + a + 3).PadLeft(4, "0")
            Else
                TxtBox_mne2.Text = "$" & Hex(dataTMP).PadLeft(2, "0") & ",$" & Hex(offset - (255 - a) + 2).PadLeft(4, "0")
            End If
        ElseIf Form1.opcode(data, 2) = "11" Then
            ' Forms 11 to 13 put the one-byte operand in parentheses, with ",X" inside (form 12)
            ' or ",Y" outside (form 13).
            TxtBox_mne2.Text = "($" & (OPR1.PadLeft(2, "0") & ")")
        ElseIf Form1.opcode(data, 2) = "12" Then
            TxtBox_mne2.Text = "($" & (OPR1.PadLeft(2, "0") & ",X)")
        ElseIf Form1.opcode(data, 2) = "13" Then
            TxtBox_mne2.Text = "($" & (OPR1.PadLeft(2, "0") & "),Y")

        ElseIf Form1.opcode(data, 2) = "14" Then
            ' Two-byte address forms print OPR2 first, e.g. OPR1 "34" and OPR2 "12" give "$1234".
            ' Forms 15 to 18 add ",X", ",Y" or parentheses.
            TxtBox_mne2.Text = "$" & (OPR2.PadLeft(2, "0")) & (OPR1.PadLeft(2, "0"))
        ElseIf Form1.opcode(data, 2) = "15" Then
            TxtBox_mne2.Text = "$" & (OPR2.PadLeft(2, "0")) & (OPR1.PadLeft(2, "0")) & ",X"
        ElseIf Form1.opcode(data, 2) = "16" Then
            TxtBox_mne2.Text = "$" & (OPR2.PadLeft(2, "0")) & (OPR1.PadLeft(2, "0")) & ",Y"
        ElseIf Form1.opcode(data, 2) = "17" Then
            TxtBox_mne2.Text = "($" & (OPR2.PadLeft(2, "0")) & (OPR1.PadLeft(2, "0")) & ")"
        ElseIf Form1.opcode(data, 2) = "18" Then
            TxtBox_mne2.Text = "($" & (OPR2.PadLeft(2, "0")) & (OPR1.PadLeft(2, "0")) & ",X)"

        ElseIf Form1.opcode(data, 2) = "19" Then
            ' Form 19 prints three 16-bit values, each built as OPR1–OPR2, OPR3–OPR4 and OPR5–OPR6
            ' with the second byte of each pair first.
            TxtBox_mne2.Text = "$" & OPR2.PadLeft(2, "0") & OPR1.PadLeft(2, "0") & ",$" & OPR4.PadLeft(2, "0") & OPR3.PadLeft(2, "0") & ",$" & OPR6.PadLeft(2, "0") & OPR5.PadLeft(2, "0")

        ElseIf Form1.opcode(data, 2) = "20" Then
            ' Form 20 reads OPR1 as a signed offset from the end of a two-byte instruction. With
            ' address 0x0300: 0x10 gives 0x0312, and 0xF0 gives 0x300 − 15 + 1 = 0x02F2, which is
            ' 0x0302 − 16.
            If dataTMP < 128 Then
                TxtBox_mne2.Text = "$" & Hex(offset + dataTMP + 2).PadLeft(4, "0")
            Else
                TxtBox_mne2.Text = "$" & Hex(offset - (255 - dataTMP) + 1).PadLeft(4, "0")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves the selection one row up in the current tab's list and reloads the boxes from that
    ''' row.
    ''' </summary>
    Private Sub Btn_UP_Click(sender As System.Object, e As System.EventArgs) Handles Btn_UP.Click
        Dim j As Integer
        Dim itemAdd As ListView

        itemAdd = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If itemAdd.Items.Count = 0 Then Exit Sub

        j = itemAdd.SelectedItems(0).Index
        ' Row 0 has no row above it, so nothing changes.
        If j = 0 Then
            Exit Sub
        End If

        itemAdd.Items(j - 1).Selected = True
        itemAdd.Select()

        ' The boxes are cleared before reloading because 初期読込 fills only the operand boxes the new
        ' row has and only ever sets DB to checked. Without the clear, values from the previous
        ' row would remain.
        Btn_クリア.PerformClick()
        初期読込()

    End Sub

    ''' <summary>
    ''' Moves the selection one row down and reloads the boxes.
    ''' </summary>
    Private Sub Btn_down_Click(sender As System.Object, e As System.EventArgs) Handles Btn_down.Click
        Dim j As Integer
        Dim itemAdd As ListView

        itemAdd = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If itemAdd.Items.Count = 0 Then Exit Sub

        j = itemAdd.SelectedItems(0).Index

        ' Stops at the last row: with 5 rows, j = 4 is greater than 3.
        If j > itemAdd.Items.Count - 2 Then
            Exit Sub
        End If

        itemAdd.Items(j + 1).Selected = True
        itemAdd.Select()


        Btn_クリア.PerformClick()
        初期読込()

    End Sub

    ''' <summary>
    ''' Splits the selected row of the current tab's list into the boxes and sets type from the byte
    ''' string's length. Every caller needs a row to be selected, and the row needs all five
    ''' columns, SubItems 0 to 4.
    ''' </summary>
    Public Sub 初期読込()
        Dim itemAdd As ListView
        Dim item2 As ListViewItem

        item2 = New ListViewItem()
        itemAdd = Form1.リスト(Form1.TabControl1.SelectedIndex)
        ' An empty list leaves the boxes untouched.
        If itemAdd.Items.Count = 0 Then Exit Sub

        item2 = itemAdd.SelectedItems(0)

        ' Setting the address raises the address TextChanged handler, which uses whatever type and
        ' boxes are already in place.
        TxtBox_add.Text = item2.Text

        ' The byte column holds two-digit hex bytes joined by single spaces, so byte k starts at
        ' 3*k and the length gives the count: 2 is one byte, 5 is two, 8 is three, 11 is four and
        ' 20 is seven.
        ' Any other length leaves OPC and the operand boxes as they were.
        If item2.SubItems(1).Text.Length = 2 Then
            ' The opcode is written before any operand box, because its TextChanged handler runs
            ' ニーモニック1表示, which empties every operand box.
            TxtBox_OPC.Text = item2.SubItems(1).Text
            ' Type is set from the byte count after the opcode handler has set it from the table,
            ' so the stored row's length takes priority.
            type = 1
        ElseIf item2.SubItems(1).Text.Length = 5 Then
            TxtBox_OPC.Text = item2.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = item2.SubItems(1).Text.Substring(3, 2)
            type = 2
        ElseIf item2.SubItems(1).Text.Length = 8 Then
            TxtBox_OPC.Text = item2.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = item2.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Text = item2.SubItems(1).Text.Substring(6, 2)
            type = 3
        ElseIf item2.SubItems(1).Text.Length = 11 Then
            TxtBox_OPC.Text = item2.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = item2.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Text = item2.SubItems(1).Text.Substring(6, 2)
            TxtBox_OPR3.Text = item2.SubItems(1).Text.Substring(9, 2)
            type = 4
        ElseIf item2.SubItems(1).Text.Length = 20 Then
            TxtBox_OPC.Text = item2.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = item2.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Text = item2.SubItems(1).Text.Substring(6, 2)
            TxtBox_OPR3.Text = item2.SubItems(1).Text.Substring(9, 2)
            TxtBox_OPR4.Text = item2.SubItems(1).Text.Substring(12, 2)
            TxtBox_OPR5.Text = item2.SubItems(1).Text.Substring(15, 2)
            TxtBox_OPR6.Text = item2.SubItems(1).Text.Substring(18, 2)
            type = 7
        End If
        ' The mnemonic columns are copied last, so they overwrite whatever the operand handlers
        ' rebuilt while the boxes were being filled.
        TxtBox_mne1.Text = item2.SubItems(2).Text
        TxtBox_mne2.Text = item2.SubItems(3).Text
        TxtBox_other.Text = item2.SubItems(4).Text

        ' A "DB" or "db" mnemonic marks a data row. Checking the box runs CheckedChanged, which
        ' clears OPR1 and OPR2 and empties mne2 again.
        If item2.SubItems(2).Text = "DB" OrElse item2.SubItems(2).Text = "db" Then
            CkBox_DB.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected row after a Yes/No confirmation, then selects a neighbouring row and
    ''' reloads the boxes from it.
    ''' </summary>
    Private Sub Btn_行削除_Click(sender As System.Object, e As System.EventArgs) Handles Btn_行削除.Click
        Dim i As Integer
        Dim itemAdd As ListView
        Dim item2 As ListViewItem

        item2 = New ListViewItem()
        itemAdd = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If itemAdd.Items.Count = 0 Then Exit Sub

        item2 = itemAdd.SelectedItems(0)

        i = MsgBox("「" & item2.Text & "」を削除しますか？", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "行削除")

        If i = 6 Then
            Dim j As Integer
            j = itemAdd.SelectedItems(0).Index
            itemAdd.Items.RemoveAt(j)
            ' Nothing is selected once the list is empty. Otherwise, deleting the last row selects
            ' the new last row, e.g. 5 rows with j = 4 leaves 4 rows and selects index 3, while
            ' deleting row 0 of 2 selects the new row 0.
            If itemAdd.Items.Count > 0 Then
                If j > itemAdd.Items.Count - 2 AndAlso j > 0 Then
                    itemAdd.Items(j - 1).Selected = True
                Else
                    itemAdd.Items(j).Selected = True
                End If
            End If
            itemAdd.Select()

            ' Clears and reloads so the boxes show the newly selected row rather than the deleted
            ' one.
            Btn_クリア.PerformClick()
            初期読込()

        End If
    End Sub
End Class
