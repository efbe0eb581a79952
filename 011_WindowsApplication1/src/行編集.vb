''' <summary>
''' Edits one row of the listing in Form1's current tab. Each row holds an address, hex bytes, a
''' mnemonic, operand text and a free note. 初期読込 loads the selected row into hex boxes. The
''' TextChanged handlers wait until every operand the current type needs is filled, then call
''' ニーモ2表示, which rebuilds the mnemonic from Form1's opcode tables. The shared field type is set by
''' 初期読込, オペコード読み, ニーモ2表示 and the DB checkbox; it decides which operand boxes are enabled and how
''' many bytes the insert and edit buttons write. The navigation and delete buttons move the
''' ListView selection, then clear and reload the boxes in that order.
''' </summary>
Public Class 行編集

    ''' <summary>
    ''' Number of bytes in the line: 1 is the opcode alone (also used for DB data), and 2 to 4 add
    ''' OPR1 to OPR3. 0 means not yet known, which makes the operand handlers skip decoding until
    ''' オペコード読み sets it.
    ''' </summary>
    Dim type As Integer = 0 '挿入・編集のタイプ

    ''' <summary>
    ''' Loads the row selected in Form1's current tab when the form opens, so a selection is
    ''' expected whenever that list is non-empty.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期読込
        初期読込()
    End Sub

    ''' <summary>
    ''' Re-decodes when the address changes, because relative jump targets built in ニーモ2表示 depend on
    ''' it. It waits until every operand box the current type needs holds text, since ニーモ2表示 parses
    ''' OPR1 as hex and an empty string cannot be parsed.
    ''' </summary>
    Private Sub TxtBox_add_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_add.TextChanged

        If CkBox_DB.Checked = True Then Exit Sub
        If type = 0 Then Exit Sub
        If TxtBox_add.Text = "" Then Exit Sub

        ' Type 1 falls to Else and exits: with no operands, オペコード読み has already filled the
        ' mnemonic and it does not depend on the address.
        If type = 2 Then
            If TxtBox_OPR1.Text = "" Then Exit Sub
        ElseIf type = 3 Then
            If TxtBox_OPR1.Text = "" Then Exit Sub
            If TxtBox_OPR2.Text = "" Then Exit Sub
        ElseIf type = 4 Then
            If TxtBox_OPR1.Text = "" Then Exit Sub
            If TxtBox_OPR2.Text = "" Then Exit Sub
            If TxtBox_OPR3.Text = "" Then Exit Sub
        Else
            Exit Sub
        End If
        'ニーモ等の読み込み
        ニーモ2表示()

    End Sub

    ''' <summary>
    ''' A new opcode makes everything derived from the previous one stale, so the operand and
    ''' mnemonic boxes are cleared and type is reset before オペコード読み looks the byte up again.
    ''' Clearing the operand boxes re-enters their handlers, which exit on the empty text.
    ''' </summary>
    Private Sub TxtBox_OPC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPC.TextChanged

        If CkBox_DB.Checked = True Then Exit Sub
        If TxtBox_OPC.Text = "" Then Exit Sub

        type = 0
        TxtBox_OPR1.Text = ""
        TxtBox_OPR2.Text = ""
        TxtBox_OPR3.Text = ""
        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""

        'オペコード読み
        オペコード読み()

    End Sub

    ''' <summary>
    ''' Same gating for OPR1: decoding starts only when the address and every operand that type
    ''' requires are present. For type 2 the empty branch means OPR1 alone is enough.
    ''' </summary>
    Private Sub TxtBox_OPR1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPR1.TextChanged

        If CkBox_DB.Checked = True Then Exit Sub
        If TxtBox_add.Text = "" Then Exit Sub
        If TxtBox_OPR1.Text = "" Then Exit Sub

        If type = 2 Then
        ElseIf type = 3 Then
            If TxtBox_OPR2.Text = "" Then Exit Sub
        ElseIf type = 4 Then
            If TxtBox_OPR2.Text = "" Then Exit Sub
            If TxtBox_OPR3.Text = "" Then Exit Sub
        Else
            Exit Sub
        End If
        'ニーモ等の読み込み
        ニーモ2表示()

    End Sub

    ''' <summary>
    ''' Typing OPR2 re-runs ニーモ2表示 so operand text that embeds this byte, such as a displacement or
    ''' the low half of an address, is rebuilt.
    ''' </summary>
    Private Sub TxtBox_OPR2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPR2.TextChanged

        If CkBox_DB.Checked = True Then Exit Sub
        If TxtBox_add.Text = "" Then Exit Sub
        If TxtBox_OPR1.Text = "" Then Exit Sub
        If TxtBox_OPR2.Text = "" Then Exit Sub

        If type = 2 Then
        ElseIf type = 3 Then
            If TxtBox_OPR2.Text = "" Then Exit Sub
        ElseIf type = 4 Then
            If TxtBox_OPR2.Text = "" Then Exit Sub
            If TxtBox_OPR3.Text = "" Then Exit Sub
        Else
            Exit Sub
        End If
        'ニーモ等の読み込み
        ニーモ2表示()

    End Sub

    ''' <summary>
    ''' For the DD CB and FD CB forms, OPR3 selects the entry in oc_DDCB, so their mnemonic is only
    ''' resolved once this box is filled.
    ''' </summary>
    Private Sub TxtBox_OPR3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPR3.TextChanged

        If CkBox_DB.Checked = True Then Exit Sub
        If TxtBox_add.Text = "" Then Exit Sub
        If TxtBox_OPR1.Text = "" Then Exit Sub
        If TxtBox_OPR2.Text = "" Then Exit Sub
        If TxtBox_OPR3.Text = "" Then Exit Sub

        If type = 2 Then
        ElseIf type = 3 Then
            If TxtBox_OPR2.Text = "" Then Exit Sub
        ElseIf type = 4 Then
            If TxtBox_OPR2.Text = "" Then Exit Sub
            If TxtBox_OPR3.Text = "" Then Exit Sub
        Else
            Exit Sub
        End If
        'ニーモ等の読み込み
        ニーモ2表示()

    End Sub

    ''' <summary>
    ''' Parses OPC as a hex byte and uses it as the row index into Form1.opcode. Column 3 of that
    ''' row holds the line's byte count ("1" to "4"), which decides which operand boxes are enabled
    ''' and the value of type. Column 0 is the mnemonic, lowercased when Form1's 小文字 menu item is
    ''' checked.
    ''' </summary>
    Public Sub オペコード読み()

        Dim h0 As Integer = Convert.ToInt32(TxtBox_OPC.Text, 16)

        ' These four prefix bytes cannot be resolved from the first byte alone. OPR1 is enabled
        ' and type set to 2 so the operand handlers call ニーモ2表示, which reads the real entry from
        ' the prefix table indexed by OPR1; mne1 stays empty until then.
        If TxtBox_OPC.Text = "CB" OrElse TxtBox_OPC.Text = "DD" OrElse TxtBox_OPC.Text = "ED" OrElse TxtBox_OPC.Text = "FD" Then
            '複数行
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            type = 2
            Exit Sub
        End If
        If Form1.ToolStripMenuItem_小文字.Checked = True Then
            TxtBox_mne1.Text = Form1.opcode(h0, 0).ToLower
        Else
            TxtBox_mne1.Text = Form1.opcode(h0, 0)
        End If

        ' Only a one-byte line gets its operand text here, because no operand bytes need to be
        ' spliced in. If column 3 holds none of these values, type stays 0 and the operand
        ' handlers never decode.
        If Form1.opcode(h0, 3) = "1" Then
            TxtBox_mne2.Text = Form1.opcode(h0, 1)
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            type = 1
        ElseIf Form1.opcode(h0, 3) = "2" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            type = 2
        ElseIf Form1.opcode(h0, 3) = "3" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = False
            type = 3
        ElseIf Form1.opcode(h0, 3) = "4" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = True
            type = 4
        End If

    End Sub

    ''' <summary>
    ''' Builds mne1/mne2 from OPC, OPR1 to OPR3 and the address. Callers make sure OPC, OPR1 and add
    ''' are non-empty, because all three are parsed as hex. OPR2 and OPR3 are used as text, and an
    ''' empty one pads to "00". CB, ED, DD and FD index a second table by OPR1; any other first byte
    ''' indexes Form1.opcode by OPC.
    ''' </summary>
    Public Sub ニーモ2表示()

        Dim d0 As Integer = 0
        Dim h1, h2, h3, addr As String
        Dim d3, d4 As Integer
        d0 = Convert.ToInt32(TxtBox_OPC.Text, 16)
        h1 = TxtBox_OPR1.Text
        h2 = TxtBox_OPR2.Text
        h3 = TxtBox_OPR3.Text
        Dim d1 As Integer = Convert.ToInt32(TxtBox_OPR1.Text, 16)
        Dim d2 As Integer = Convert.ToInt32(TxtBox_add.Text, 16)

        ' 203 is &HCB: the whole instruction is named by the second byte, and any OPR2/OPR3 text
        ' is cleared.
        If d0 = 203 Then
            'CB
            TxtBox_mne1.Text = Form1.opcode_CB(d1, 0)
            TxtBox_mne2.Text = Form1.opcode_CB(d1, 1)
            TxtBox_OPR2.Text = ""
            TxtBox_OPR3.Text = ""
        ElseIf d0 = 237 Then
            'ED
            If Form1.opcode_ED(d1, 3) = "2" Then
                ' For ED lines, column 3 of opcode_ED (indexed by the second byte) gives the true
                ' byte count. The operand boxes and type are reset to match it, and boxes beyond
                ' that count are emptied.
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = False
                TxtBox_OPR3.Enabled = False
                TxtBox_OPR2.Text = ""
                TxtBox_OPR3.Text = ""
                type = 2
            ElseIf Form1.opcode_ED(d1, 3) = "3" Then
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = True
                TxtBox_OPR3.Enabled = False
                TxtBox_OPR3.Text = ""
                type = 3
            ElseIf Form1.opcode_ED(d1, 3) = "4" Then
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = True
                TxtBox_OPR3.Enabled = True
                type = 4
            End If

            ' Column 2 selects the layout of the operand text. "0" uses column 1 as is; ED1 and
            ' ED2 place a four-digit address made of OPR3 then OPR2 before or after column 1.
            ' Example: OPR2 "34" and OPR3 "12" give "($1234" followed by column 1 for ED1.
            If Form1.opcode_ED(d1, 2) = "0" Then
                TxtBox_mne1.Text = Form1.opcode_ED(d1, 0)
                TxtBox_mne2.Text = Form1.opcode_ED(d1, 1)
            ElseIf Form1.opcode_ED(d1, 2) = "ED1" Then
                TxtBox_mne1.Text = Form1.opcode_ED(d1, 0)
                TxtBox_mne2.Text = "($" + h3.PadLeft(2, "0"c) + h2.PadLeft(2, "0"c) + Form1.opcode_ED(d1, 1)
            ElseIf Form1.opcode_ED(d1, 2) = "ED2" Then
                TxtBox_mne1.Text = Form1.opcode_ED(d1, 0)
                TxtBox_mne2.Text = Form1.opcode_ED(d1, 1) + h3.PadLeft(2, "0"c) + h2.PadLeft(2, "0"c) + ")"
            End If
        ElseIf d0 = &HDD Then
            'DD
            If Form1.opcode_DD(d1, 3) = "2" Then
                ' DD lines get the same byte-count reset as ED, using opcode_DD.
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = False
                TxtBox_OPR3.Enabled = False
                TxtBox_OPR2.Text = ""
                TxtBox_OPR3.Text = ""
                type = 2
            ElseIf Form1.opcode_DD(d1, 3) = "3" Then
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = True
                TxtBox_OPR3.Enabled = False
                TxtBox_OPR3.Text = ""
                type = 3
            ElseIf Form1.opcode_DD(d1, 3) = "4" Then
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = True
                TxtBox_OPR3.Enabled = True
                type = 4
            End If
            ' A second byte of 203 (&HCB) is the four-byte DD CB form. OPR2 is the displacement
            ' written after IX+, and OPR3 rather than OPR1 indexes oc_DDCB. Both must be filled,
            ' otherwise the boxes are left as they are. DDCB1 gives "(IX+" & OPR2 & ")", and DDCB2
            ' puts column 1 of oc_DDCB before "IX+" & OPR2 & ")".
            If d1 = 203 Then
                If Not TxtBox_OPR2.Text = "" AndAlso Not TxtBox_OPR3.Text = "" Then
                    d3 = Convert.ToInt32(TxtBox_OPR2.Text, 16)
                    d4 = Convert.ToInt32(TxtBox_OPR3.Text, 16)
                    TxtBox_OPR1.Enabled = True
                    TxtBox_OPR2.Enabled = True
                    TxtBox_OPR3.Enabled = True
                    type = 4
                    If Form1.oc_DDCB(d4, 2) = "DDCB1" Then
                        TxtBox_mne1.Text = Form1.oc_DDCB(d4, 0)
                        TxtBox_mne2.Text = "(IX+" + h2 + ")"
                    ElseIf Form1.oc_DDCB(d4, 2) = "DDCB2" Then
                        TxtBox_mne1.Text = Form1.oc_DDCB(d4, 0)
                        TxtBox_mne2.Text = Form1.oc_DDCB(d4, 1) + "IX+" + h2 + ")"
                    End If
                End If
            Else
                ' Column 2 of opcode_DD picks the layout. DD1 and DD2 splice OPR2 after or before
                ' column 1. DD3 to DD5 combine OPR3 and OPR2 into four digits. DD6 shows OPR2 as
                ' the IX displacement and OPR3 as an immediate. Example for DD3: OPR2 "00" and
                ' OPR3 "80" give "IX,#$8000".
                If Form1.opcode_DD(d1, 2) = "0" Then
                    TxtBox_mne1.Text = Form1.opcode_DD(d1, 0)
                    TxtBox_mne2.Text = Form1.opcode_DD(d1, 1)
                ElseIf Form1.opcode_DD(d1, 2) = "DD1" Then
                    TxtBox_mne1.Text = Form1.opcode_DD(d1, 0)
                    TxtBox_mne2.Text = Form1.opcode_DD(d1, 1) + h2.PadLeft(2, "0"c) + ")"
                ElseIf Form1.opcode_DD(d1, 2) = "DD2" Then
                    TxtBox_mne1.Text = Form1.opcode_DD(d1, 0)
                    TxtBox_mne2.Text = "(IX+" + h2.PadLeft(2, "0"c) + Form1.opcode_DD(d1, 1)
                ElseIf Form1.opcode_DD(d1, 2) = "DD3" Then
                    TxtBox_mne1.Text = Form1.opcode_DD(d1, 0)
                    TxtBox_mne2.Text = "IX,#$" + h3.PadLeft(2, "0"c) + h2.PadLeft(2, "0"c)
                ElseIf Form1.opcode_DD(d1, 2) = "DD4" Then
                    TxtBox_mne1.Text = Form1.opcode_DD(d1, 0)
                    TxtBox_mne2.Text = "($" + h3.PadLeft(2, "0"c) + h2.PadLeft(2, "0"c) + "),IX"
                ElseIf Form1.opcode_DD(d1, 2) = "DD5" Then
                    TxtBox_mne1.Text = Form1.opcode_DD(d1, 0)
                    TxtBox_mne2.Text = "IX,($" + h3.PadLeft(2, "0"c) + h2.PadLeft(2, "0"c) + ")"
                ElseIf Form1.opcode_DD(d1, 2) = "DD6" Then
                    TxtBox_mne1.Text = Form1.opcode_DD(d1, 0)
                    TxtBox_mne2.Text = "(IX+" + h2.PadLeft(2, "0"c) + "),#$" + h3.PadLeft(2, "0"c)
                End If
            End If

        ElseIf d0 = &HFD Then
            'FD
            If Form1.opcode_FD(d1, 3) = "2" Then
                ' FD mirrors the DD branch, with opcode_FD and IY.
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = False
                TxtBox_OPR3.Enabled = False
                TxtBox_OPR2.Text = ""
                TxtBox_OPR3.Text = ""
                type = 2
            ElseIf Form1.opcode_FD(d1, 3) = "3" Then
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = True
                TxtBox_OPR3.Enabled = False
                TxtBox_OPR3.Text = ""
                type = 3
            ElseIf Form1.opcode_FD(d1, 3) = "4" Then
                TxtBox_OPR1.Enabled = True
                TxtBox_OPR2.Enabled = True
                TxtBox_OPR3.Enabled = True
                type = 4
            End If
            ' The FD CB form reads the same oc_DDCB table as DD CB; only the register written into
            ' the text differs.
            If d1 = 203 Then
                If Not TxtBox_OPR2.Text = "" AndAlso Not TxtBox_OPR3.Text = "" Then
                    d3 = Convert.ToInt32(TxtBox_OPR2.Text, 16)
                    d4 = Convert.ToInt32(TxtBox_OPR3.Text, 16)
                    TxtBox_OPR1.Enabled = True
                    TxtBox_OPR2.Enabled = True
                    TxtBox_OPR3.Enabled = True
                    type = 4
                    If Form1.oc_DDCB(d4, 2) = "DDCB1" Then
                        TxtBox_mne1.Text = Form1.oc_DDCB(d4, 0)
                        TxtBox_mne2.Text = "(IY+" + h2 + ")"
                    ElseIf Form1.oc_DDCB(d4, 2) = "DDCB2" Then
                        TxtBox_mne1.Text = Form1.oc_DDCB(d4, 0)
                        TxtBox_mne2.Text = Form1.oc_DDCB(d4, 1) + "IY+" + h2 + ")"
                    End If
                End If
            Else
                If Form1.opcode_FD(d1, 2) = "0" Then
                    TxtBox_mne1.Text = Form1.opcode_FD(d1, 0)
                    TxtBox_mne2.Text = Form1.opcode_FD(d1, 1)
                ElseIf Form1.opcode_FD(d1, 2) = "FD1" Then
                    TxtBox_mne1.Text = Form1.opcode_FD(d1, 0)
                    TxtBox_mne2.Text = Form1.opcode_FD(d1, 1) + h2.PadLeft(2, "0"c) + ")"
                ElseIf Form1.opcode_FD(d1, 2) = "FD2" Then
                    TxtBox_mne1.Text = Form1.opcode_FD(d1, 0)
                    TxtBox_mne2.Text = "(IY+" + h2.PadLeft(2, "0"c) + Form1.opcode_FD(d1, 1)
                ElseIf Form1.opcode_FD(d1, 2) = "FD3" Then
                    TxtBox_mne1.Text = Form1.opcode_FD(d1, 0)
                    TxtBox_mne2.Text = "IY,#$" + h3.PadLeft(2, "0"c) + h2.PadLeft(2, "0"c)
                ElseIf Form1.opcode_FD(d1, 2) = "FD4" Then
                    TxtBox_mne1.Text = Form1.opcode_FD(d1, 0)
                    TxtBox_mne2.Text = "($" + h3.PadLeft(2, "0"c) + h2.PadLeft(2, "0"c) + "),IY"
                ElseIf Form1.opcode_FD(d1, 2) = "FD5" Then
                    TxtBox_mne1.Text = Form1.opcode_FD(d1, 0)
                    TxtBox_mne2.Text = "IY,($" + h3.PadLeft(2, "0"c) + h2.PadLeft(2, "0"c) + ")"
                ElseIf Form1.opcode_FD(d1, 2) = "FD6" Then
                    TxtBox_mne1.Text = Form1.opcode_FD(d1, 0)
                    TxtBox_mne2.Text = "(IY+" + h2.PadLeft(2, "0"c) + "),#$" + h3.PadLeft(2, "0"c)
                End If
            End If
        Else
            ' mne1 was already set by オペコード読み, so only the operand text is built here, from column
            ' 2 of Form1.opcode. "1" appends OPR1. "2" appends OPR2 then OPR1 as four digits, so
            ' OPR1 "00" and OPR2 "C0" give C000. "4" to "7" wrap the same values in the
            ' parentheses shown.
            If Form1.opcode(d0, 2) = "0" Then
                TxtBox_mne2.Text = Form1.opcode(d0, 1)
            ElseIf Form1.opcode(d0, 2) = "1" Then
                TxtBox_mne2.Text = Form1.opcode(d0, 1) + h1.PadLeft(2, "0"c)
            ElseIf Form1.opcode(d0, 2) = "2" Then
                TxtBox_mne2.Text = Form1.opcode(d0, 1) + h2.PadLeft(2, "0"c) + h1.PadLeft(2, "0"c)
            ElseIf Form1.opcode(d0, 2) = "3" Then
                ' "3" treats OPR1 as a signed displacement from the end of this two-byte
                ' instruction. Forward: address &H1000 (4096) and OPR1 &H10 give 4096+16+2 = 4114
                ' = 1012. Backward: OPR1 &HFE (254) gives 4096-(255-254)+1 = 4096 = 1000. Both
                ' branches equal address + OPR1 + 2, minus 256 when OPR1 is 128 or more.
                If d1 < 128 Then
                    addr = Hex(d2 + d1 + 2).PadLeft(4, "0"c)
                    TxtBox_mne2.Text = Form1.opcode(d0, 1) + addr
                Else
                    addr = Hex(d2 - (255 - d1) + 1).PadLeft(4, "0"c)
                    TxtBox_mne2.Text = Form1.opcode(d0, 1) + addr
                End If
            ElseIf Form1.opcode(d0, 2) = "4" Then
                TxtBox_mne2.Text = "($" + h2.PadLeft(2, "0"c) + h1.PadLeft(2, "0"c) + Form1.opcode(d0, 1)
            ElseIf Form1.opcode(d0, 2) = "5" Then
                TxtBox_mne2.Text = Form1.opcode(d0, 1) + h2.PadLeft(2, "0"c) + h1.PadLeft(2, "0"c) + ")"
            ElseIf Form1.opcode(d0, 2) = "6" Then
                TxtBox_mne2.Text = "(#$" + h1.PadLeft(2, "0"c) + Form1.opcode(d0, 1)
            ElseIf Form1.opcode(d0, 2) = "7" Then
                TxtBox_mne2.Text = Form1.opcode(d0, 1) + h1.PadLeft(2, "0"c) + ")"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checking the box makes the line a single data byte: type becomes 1, the operand boxes are
    ''' emptied and disabled, and the mnemonic is forced to DB (db under 小文字). Every decoding
    ''' handler exits early while it is checked. Unchecking it with an opcode present resets the
    ''' form as an opcode change does and re-reads the opcode.
    ''' </summary>
    Private Sub CkBox_DB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkBox_DB.CheckedChanged

        If CkBox_DB.Checked = True Then
            type = 1
            TxtBox_OPR1.Text = ""
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Text = ""
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Text = ""
            TxtBox_OPR3.Enabled = False
            If Form1.ToolStripMenuItem_小文字.Checked = True Then
                TxtBox_mne1.Text = "db"
            Else
                TxtBox_mne1.Text = "DB"
            End If
            TxtBox_mne2.Text = ""

        Else
            If TxtBox_OPC.Text = "" Then
            Else
                type = 0
                TxtBox_OPR1.Text = ""
                TxtBox_OPR2.Text = ""
                TxtBox_OPR3.Text = ""
                TxtBox_mne1.Text = ""
                TxtBox_mne2.Text = ""
                'オペコード読み
                オペコード読み()
            End If
        End If

    End Sub

    ''' <summary>
    ''' One handler covers all five hex boxes. Digits, A to F in either case and Backspace pass
    ''' through; any other character is marked Handled and never reaches the box, so typed input
    ''' holds only hex digits.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBox_add.KeyPress, TxtBox_OPC.KeyPress, TxtBox_OPR1.KeyPress, TxtBox_OPR2.KeyPress, TxtBox_OPR3.KeyPress

        Select Case True
            ' Digits match neither outer case and pass untouched.
            Case e.KeyChar < "0"c OrElse "9"c < e.KeyChar
                Select Case True
                    Case e.KeyChar = "A"c, e.KeyChar = "a"c
                    Case e.KeyChar = "B"c, e.KeyChar = "b"c
                    Case e.KeyChar = "C"c, e.KeyChar = "c"c
                    Case e.KeyChar = "D"c, e.KeyChar = "d"c
                    Case e.KeyChar = "E"c, e.KeyChar = "e"c
                    Case e.KeyChar = "F"c, e.KeyChar = "f"c
                    Case e.KeyChar = ControlChars.Back

                    Case Else
                        e.Handled = True
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Checks that every enabled box has text, then, after confirmation, inserts a row built from
    ''' the boxes. Inserting at the selected index places the new row above the selected one and
    ''' pushes that row down by one.
    ''' </summary>
    Private Sub Btn_上挿入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click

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
        If TxtBox_OPR3.Enabled = True Then
            If TxtBox_OPR3.Text = "" Then
                MsgBox("「OPR3」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
                Exit Sub
            End If
        End If

        Dim Item As New System.Windows.Forms.ListViewItem
        Dim addr As Integer
        Dim lv As System.Windows.Forms.ListView

        ' Form1.リスト is indexed by the selected tab, so the change goes into the list of the
        ' visible tab.
        lv = Form1.リスト(Form1.TabControl1.SelectedIndex)
        '項目数が「0」ならば処理終了
        If lv.Items.Count = 0 Then Exit Sub
        '項目の取得
        Item = lv.SelectedItems(0)

        '行挿入
        If MsgBox("「" & Item.Text & "」を挿入しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "行挿入") = MsgBoxResult.Yes Then
            'インデックス取得
            addr = lv.SelectedItems(0).Index
            ' Five columns in the layout 初期読込 reads back: address, hex bytes, mnemonic, operand
            ' text, other.
            Dim index1 As String() = New String(4) {}

            index1(0) = TxtBox_add.Text.PadLeft(4, "0"c)
            ' The byte column holds two-digit hex bytes separated by spaces, with their count
            ' taken from type. For example, type 3 with OPC "3", OPR1 "A" and OPR2 "10" gives "03
            ' 0A 10"; its length of 8 is what 初期読込 uses to split it again. Type 0 also falls into
            ' the four-byte Else.
            If type = 1 Then
                index1(1) = TxtBox_OPC.Text.PadLeft(2, "0"c)
            ElseIf type = 2 Then
                index1(1) = TxtBox_OPC.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR1.Text.PadLeft(2, "0"c)
            ElseIf type = 3 Then
                index1(1) = TxtBox_OPC.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR1.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR2.Text.PadLeft(2, "0"c)
            Else
                index1(1) = TxtBox_OPC.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR1.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR2.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR3.Text.PadLeft(2, "0"c)
            End If
            index1(2) = TxtBox_mne1.Text
            index1(3) = TxtBox_mne2.Text
            index1(4) = TxtBox_other.Text
            Dim insertLv As New System.Windows.Forms.ListViewItem(index1)
            '行の項目(Item)から１行を追加
            lv.Items.Insert(addr, insertLv)
            lv.Select()
        End If

    End Sub

    ''' <summary>
    ''' Uses the same checks and row building as the insert button but replaces the selected row in
    ''' place. It reselects the row at that index because the new ListViewItem is created
    ''' unselected.
    ''' </summary>
    Private Sub Btn_編集_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_編集.Click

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
        If TxtBox_OPR3.Enabled = True Then
            If TxtBox_OPR3.Text = "" Then
                MsgBox("「OPR3」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
                Exit Sub
            End If
        End If

        Dim Item As New System.Windows.Forms.ListViewItem
        Dim addr As Integer
        Dim lv As System.Windows.Forms.ListView

        lv = Form1.リスト(Form1.TabControl1.SelectedIndex)
        '項目数が「0」ならば処理終了
        If lv.Items.Count = 0 Then Exit Sub
        '項目の取得
        Item = lv.SelectedItems(0)

        '行を編集
        If MsgBox("「" & Item.Text & "」を編集しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "行編集") = MsgBoxResult.Yes Then
            'インデックス取得
            addr = lv.SelectedItems(0).Index
            Dim index1 As String() = New String(4) {}

            index1(0) = TxtBox_add.Text.PadLeft(4, "0"c)
            If type = 1 Then
                index1(1) = TxtBox_OPC.Text.PadLeft(2, "0"c)
            ElseIf type = 2 Then
                index1(1) = TxtBox_OPC.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR1.Text.PadLeft(2, "0"c)
            ElseIf type = 3 Then
                index1(1) = TxtBox_OPC.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR1.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR2.Text.PadLeft(2, "0"c)
            Else
                index1(1) = TxtBox_OPC.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR1.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR2.Text.PadLeft(2, "0"c) + " " + TxtBox_OPR3.Text.PadLeft(2, "0"c)
            End If
            index1(2) = TxtBox_mne1.Text
            index1(3) = TxtBox_mne2.Text
            index1(4) = TxtBox_other.Text
            Dim insertLv As New System.Windows.Forms.ListViewItem(index1)
            '行を編集し挿入
            lv.Items(addr) = insertLv
            lv.Items(addr).Selected = True
            lv.Select()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '終了
        Me.Close()
    End Sub

    ''' <summary>
    ''' Empties every box and disables the operand boxes. Each cleared box's handler exits on empty
    ''' text. OPC is cleared before the checkbox is unchecked, so the unchecked branch of
    ''' CkBox_DB_CheckedChanged finds no opcode and does not re-read one.
    ''' </summary>
    Private Sub Btn_クリア_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_クリア.Click

        TxtBox_add.Text = ""
        TxtBox_OPC.Text = ""
        TxtBox_OPR1.Text = ""
        TxtBox_OPR1.Enabled = False
        TxtBox_OPR2.Text = ""
        TxtBox_OPR2.Enabled = False
        TxtBox_OPR3.Text = ""
        TxtBox_OPR3.Enabled = False
        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""
        TxtBox_other.Text = ""
        CkBox_DB.Checked = False

    End Sub

    ''' <summary>
    ''' Moves the selection up one row unless it is already at the first row. The form is cleared
    ''' before 初期読込 reloads it, because 初期読込 sets only the operand boxes the new row uses and would
    ''' otherwise leave the previous row's extra bytes behind.
    ''' </summary>
    Private Sub Btn_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_UP.Click
        Dim lv As System.Windows.Forms.ListView
        Dim hindex As Integer

        lv = Form1.リスト(Form1.TabControl1.SelectedIndex)
        '項目数が「0」ならば処理終了
        If lv.Items.Count = 0 Then Exit Sub

        hindex = lv.SelectedItems(0).Index
        If Not hindex = 0 Then

            lv.Items(hindex - 1).Selected = True
            lv.Select()
            Btn_クリア.PerformClick()
            初期読込()

        End If

    End Sub

    Private Sub Btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_down.Click
        Dim lv As System.Windows.Forms.ListView
        Dim hindex As Integer

        lv = Form1.リスト(Form1.TabControl1.SelectedIndex)
        '項目数が「0」ならば処理終了
        If lv.Items.Count = 0 Then Exit Sub

        hindex = lv.SelectedItems(0).Index
        ' Count - 2 >= index is true for every row except the last: with 5 rows, indices 0 to 3
        ' move down and 4 stays.
        If lv.Items.Count - 2 >= hindex Then

            lv.Items(hindex + 1).Selected = True
            lv.Select()
            Btn_クリア.PerformClick()
            初期読込()

        End If

    End Sub

    ''' <summary>
    ''' Column 1 is split by length: 2 ("3E") is the opcode only, 5 ("3E 0A") adds OPR1 at 3, 8 adds
    ''' OPR2 at 6, and anything else adds OPR3 at 9. Setting the boxes fires their handlers, which
    ''' may re-derive type, so type is assigned after the boxes are filled. The row's own mnemonic
    ''' text then overwrites whatever the handlers decoded.
    ''' </summary>
    Public Sub 初期読込()

        Dim Item As New System.Windows.Forms.ListViewItem
        Dim lv As System.Windows.Forms.ListView

        lv = Form1.リスト(Form1.TabControl1.SelectedIndex)
        '項目数が「0」ならば処理終了
        If lv.Items.Count = 0 Then Exit Sub
        '項目の取得
        Item = lv.SelectedItems(0)

        TxtBox_add.Text = Item.Text
        If Item.SubItems(1).Text.Length = 2 Then
            'DB
            TxtBox_OPC.Text = Item.SubItems(1).Text
            type = 1
        ElseIf Item.SubItems(1).Text.Length = 5 Then
            TxtBox_OPC.Text = Item.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = Item.SubItems(1).Text.Substring(3, 2)
            type = 2
        ElseIf Item.SubItems(1).Text.Length = 8 Then
            TxtBox_OPC.Text = Item.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = Item.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Text = Item.SubItems(1).Text.Substring(6, 2)
            type = 3
        Else
            TxtBox_OPC.Text = Item.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = Item.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Text = Item.SubItems(1).Text.Substring(6, 2)
            TxtBox_OPR3.Text = Item.SubItems(1).Text.Substring(9, 2)
            type = 4
        End If
        TxtBox_mne1.Text = Item.SubItems(2).Text
        TxtBox_mne2.Text = Item.SubItems(3).Text
        TxtBox_other.Text = Item.SubItems(4).Text
        ' When this checks the box, its handler empties the operand boxes and mne2 and sets type
        ' 1, so a DB row reloads as one data byte.
        If Item.SubItems(2).Text = "DB" OrElse Item.SubItems(2).Text = "db" Then
            CkBox_DB.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Deletes the selected row after confirmation, then clears and reloads the boxes from the row
    ''' that is selected next.
    ''' </summary>
    Private Sub Btn_行削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_行削除.Click

        Dim Item As New System.Windows.Forms.ListViewItem
        Dim lv As System.Windows.Forms.ListView

        lv = Form1.リスト(Form1.TabControl1.SelectedIndex)
        '項目数が「0」ならば処理終了
        If lv.Items.Count = 0 Then Exit Sub
        '項目の取得
        Item = lv.SelectedItems(0)

        '行削除
        If MsgBox("「" & Item.Text & "」を削除しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "行削除") = MsgBoxResult.Yes Then

            'インデックス取得
            Dim addr As Integer = lv.SelectedItems(0).Index

            '行の削除
            lv.Items.RemoveAt(addr)

            ' The row that moved into the deleted index is selected, or the new last row if the
            ' last row was removed. For example, deleting index 2 of 3 rows leaves Count 2, and 2
            ' - 1 < 2, so index 1 is selected. An emptied list selects nothing, and 初期読込 then
            ' exits on zero items.
            If lv.Items.Count = 0 Then
            ElseIf lv.Items.Count - 1 < addr Then
                lv.Items(addr - 1).Selected = True
            Else
                lv.Items(addr).Selected = True
            End If
            'コントロールがアクティブになる
            lv.Select()
            Btn_クリア.PerformClick()
            初期読込()

        End If

    End Sub

End Class
