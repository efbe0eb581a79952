' Turns ROM bytes held in ArDataPCE into disassembly rows, and searches those bytes for
' instructions that address a chosen I/O register. 内部処理 decodes one instruction at an index into
' the shared ST1–ST4 strings and the length 次アドレス, driven by the opcode table OPC_SMC. アセンブラ表示
' then writes those strings as a list row and advances ROMアドレス and 開始アドレス by that length, so the
' two must be called in that order for each instruction. The A_Reg and XY_Reg flags set while
' decoding carry over to later instructions and decide operand size in auto mode. The search
' button routes to a scanner chosen by ROM_MODE; for LOROM, ROM検索_IO_LOROM compares each opcode
' and operand against the row of IO検索 picked in ComboBox_io and reports each match through
' 検索結果表示_連続スキップ.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decodes the instruction whose opcode is at index data, where data2 is the last index that
    ''' may belong to it. Column 3 of OPC_SMC gives the byte count, column 4 a kind that selects
    ''' special operand formatting or a remark, and columns 0, 1 and 2 give the mnemonic and the
    ''' text placed before and after the operand. Nothing is returned: results go to ST1 (hex
    ''' bytes), ST2, ST3, ST4 and 次アドレス.
    ''' </summary>
    Public Sub 内部処理(ByVal data As Integer, ByVal data2 As Integer)

        Dim OPCODE As Integer
        Dim byte_count As Integer

        OPCODE = ArDataPCE(data)

        '●アセンブラ表示
        If OPC_SMC(OPCODE, 3) = "2/3" Then byte_count = 3 Else byte_count = OPC_SMC(OPCODE, 3) 'AXY
        ' The instruction must end at or before data2. Example: with data = data2, a two-byte
        ' opcode gives 2 + data > data2 + 1, so the byte is shown as one DATA byte, while a
        ' one-byte opcode still decodes.
        If byte_count + data > data2 + 1 Then    'database外の時はとばす
            ST1 = Hex(OPCODE).PadLeft(2, "0")
            次アドレス = 1
            ST2 = "DATA"
            ST3 = ""
            ST4 = ""
        Else
            ' ■バイト数から割り出し
            If OPC_SMC(OPCODE, 4) = "1" Then
                ST1 = Hex(OPCODE).PadLeft(2, "0") & " " & Hex(ArDataPCE(data + 1)).PadLeft(2, "0")
                次アドレス = 2

                ' Operands below $80 go forward, the rest backward. Example at $8000: operand $05
                ' gives $8007, operand $FE gives $8000 - ($FF - $FE) + 1 = $8000. The And &HFFFF
                ' keeps the target in 16 bits even when 開始アドレス has passed $FFFF and アセンブラ表示 has
                ' not yet folded it.
                If ArDataPCE(data + 1) < &H80 Then
                    ST3 = "$" & Hex((開始アドレス + ArDataPCE(data + 1) + 2) And &HFFFF).PadLeft(4, "0")
                Else
                    ST3 = "$" & Hex((開始アドレス - (&HFF - ArDataPCE(data + 1)) + 1) And &HFFFF).PadLeft(4, "0")
                End If

            ElseIf OPC_SMC(OPCODE, 4) = "6" Then

                Dim RAND1 As Integer = ArDataPCE(data + 1)
                Dim RAND2 As Integer = ArDataPCE(data + 2)
                ' Kind "6" is a 16-bit relative branch with a low-byte-first operand, measured
                ' from the end of the three-byte instruction. Example at $8000: MIX $0010 gives
                ' $8013, MIX $FFFD gives $8000 - 2 + 2 = $8000.
                Dim MIX As Integer = RAND1 + RAND2 * 256
                ST1 = OPCR3(OPCODE, RAND1, RAND2)
                次アドレス = 3

                If MIX < &H8000 Then
                    ST3 = "$" & Hex((開始アドレス + MIX + 3) And &HFFFF).PadLeft(4, "0")
                Else
                    ST3 = "$" & Hex((開始アドレス - (&HFFFF - MIX) + 2) And &HFFFF).PadLeft(4, "0")
                End If

            ElseIf OPC_SMC(OPCODE, 4) = "4" Then
                ' Kind "4" prints its two operand bytes in stored order as two separate values,
                ' unlike the word forms below that print the high byte first.
                Dim RAND1 As Integer = ArDataPCE(data + 1)
                Dim RAND2 As Integer = ArDataPCE(data + 2)
                ST1 = OPCR3(OPCODE, RAND1, RAND2)
                ST3 = "$" & OPCR1(RAND1) & ",$" & OPCR1(RAND2)
                次アドレス = 3

            ElseIf OPC_SMC(OPCODE, 3) = "1" Then

                ' Column 4 kinds "1", "6" and "4" are tested first, so only other opcodes reach
                ' these byte-count cases; a one-byte opcode takes its operand text from column 1
                ' alone.
                ST1 = OPCR1(OPCODE)
                ST3 = OPC_SMC(OPCODE, 1)
                次アドレス = 1

            ElseIf OPC_SMC(OPCODE, 3) = "2" Then
                Dim RAND As Integer = ArDataPCE(data + 1)
                ST1 = OPCR2(OPCODE, RAND)
                ST3 = OPC_SMC(OPCODE, 1) & OPCR1(RAND) & OPC_SMC(OPCODE, 2)
                次アドレス = 2

            ElseIf OPC_SMC(OPCODE, 3) = "2/3" Then
                ' Size-dependent operand: the 16bit and 8bit buttons force 3 or 2 bytes, while
                ' auto uses A_Reg for kind "A" and XY_Reg for kinds "X" and "Y", flags set by
                ' status instructions decoded earlier.
                Dim RAND1 As Integer = ArDataPCE(data + 1)

                If RadioButton_16bit.Checked Then
                    Dim RAND2 As Integer = ArDataPCE(data + 2)
                    ST1 = OPCR3(OPCODE, RAND1, RAND2)
                    ' Operands are stored low byte first, so RAND2 is printed before RAND1 to read
                    ' as one hex number.
                    ST3 = OPC_SMC(OPCODE, 1) & OPCR1(RAND2) & OPCR1(RAND1) & OPC_SMC(OPCODE, 2)
                    次アドレス = 3
                ElseIf RadioButton_8bit.Checked Then
                    ST1 = OPCR2(OPCODE, RAND1)
                    ST3 = OPC_SMC(OPCODE, 1) & OPCR1(RAND1) & OPC_SMC(OPCODE, 2)
                    次アドレス = 2

                ElseIf RadioButton_auto.Checked Then    'AutoA Xy

                    If OPC_SMC(OPCODE, 4) = "A" Then    'Acc

                        If A_Reg Then
                            Dim RAND2 As Integer = ArDataPCE(data + 2)
                            ST1 = OPCR3(OPCODE, RAND1, RAND2)
                            ST3 = OPC_SMC(OPCODE, 1) & OPCR1(RAND2) & OPCR1(RAND1) & OPC_SMC(OPCODE, 2)
                            次アドレス = 3
                        Else
                            ST1 = OPCR2(OPCODE, RAND1)
                            ST3 = OPC_SMC(OPCODE, 1) & OPCR1(RAND1) & OPC_SMC(OPCODE, 2)
                            次アドレス = 2
                        End If

                    ElseIf OPC_SMC(OPCODE, 4) = "X" Or OPC_SMC(OPCODE, 4) = "Y" Then    'xy

                        If XY_Reg Then
                            Dim RAND2 As Integer = ArDataPCE(data + 2)
                            ST1 = OPCR3(OPCODE, RAND1, RAND2)
                            ST3 = OPC_SMC(OPCODE, 1) & OPCR1(RAND2) & OPCR1(RAND1) & OPC_SMC(OPCODE, 2)
                            次アドレス = 3
                        Else
                            ST1 = OPCR2(OPCODE, RAND1)
                            ST3 = OPC_SMC(OPCODE, 1) & OPCR1(RAND1) & OPC_SMC(OPCODE, 2)
                            次アドレス = 2
                        End If
                    End If

                End If

            ElseIf OPC_SMC(OPCODE, 3) = "3" Then
                Dim RAND1 As Integer = ArDataPCE(data + 1)
                Dim RAND2 As Integer = ArDataPCE(data + 2)
                ST1 = OPCR3(OPCODE, RAND1, RAND2)
                ST3 = OPC_SMC(OPCODE, 1) & OPCR1(RAND2) & OPCR1(RAND1) & OPC_SMC(OPCODE, 2)
                次アドレス = 3

            ElseIf OPC_SMC(OPCODE, 3) = "4" Then
                Dim RAND1 As Integer = ArDataPCE(data + 1)
                Dim RAND2 As Integer = ArDataPCE(data + 2)
                Dim RAND3 As Integer = ArDataPCE(data + 3)
                ST1 = OPCR4(OPCODE, RAND1, RAND2, RAND3)
                ' In the four-byte form, the third operand byte is the bank, printed before a
                ' colon, followed by the 16-bit address, high byte first.
                ST3 = OPC_SMC(OPCODE, 1) & OPCR1(RAND3) & ":" & OPCR1(RAND2) & OPCR1(RAND1) & OPC_SMC(OPCODE, 2)
                次アドレス = 4
            End If

            ' The lowercase menu item changes only the case of the mnemonic from column 0.
            If ToolStripMenuItem_小文字.Checked Then ST2 = OPC_SMC(ArDataPCE(data), 0).ToLower Else ST2 = OPC_SMC(ArDataPCE(data), 0)

            ' Cleared here so a remark from the previous instruction does not carry over when this
            ' one sets none.
            ST4 = ""

            'IOレジスタ
            If OPC_SMC(OPCODE, 4) = "IO" Then

                ' The high and then the low operand byte are passed so ST4備考 can look up a remark
                ' for the address.
                ST4_IO(ArDataPCE(data + 2) - 0, ArDataPCE(data + 1) - 0)

            ElseIf OPC_SMC(OPCODE, 4) = "5" Then

                ' Kind "5" also has a bank byte at data + 3, which is passed first.
                ST4_IO2(ArDataPCE(data + 3), ArDataPCE(data + 2) - 0, ArDataPCE(data + 1) - 0)

            ElseIf OPC_SMC(OPCODE, 4) = "2" Then
                ' The operand is written as eight binary digits and characters 2 and 3 are taken,
                ' which are bits 5 and 4 (values $20 and $10). Example: $30 gives 00110000, so
                ' "11", which sets both flags and writes AXY:16; $20 gives "10", for A only. "00"
                ' leaves the flags and ST4 unchanged.
                Dim Status_R1 As String = Convert.ToString(ArDataPCE(data + 1), 2).PadLeft(8, "0")
                Dim Status_R2 As String = Status_R1.Substring(2, 2)

                If Status_R2 = "00" Then
                ElseIf Status_R2 = "01" Then
                    ST4 = "XY:16"
                    XY_Reg = True
                ElseIf Status_R2 = "10" Then
                    ST4 = "A:16"
                    A_Reg = True
                ElseIf Status_R2 = "11" Then
                    ST4 = "AXY:16"
                    A_Reg = True
                    XY_Reg = True
                End If

            ElseIf OPC_SMC(OPCODE, 4) = "3" Then
                ' Kind "3" reads the same two bits but clears the flags and reports 8-bit widths.
                Dim Status_R1 As String = Convert.ToString(ArDataPCE(data + 1), 2).PadLeft(8, "0")
                Dim Status_R2 As String = Status_R1.Substring(2, 2)
                If Status_R2 = "00" Then
                ElseIf Status_R2 = "01" Then
                    ST4 = "XY:8"
                    XY_Reg = False
                ElseIf Status_R2 = "10" Then
                    ST4 = "A:8"
                    A_Reg = False
                ElseIf Status_R2 = "11" Then
                    ST4 = "AXY:8"
                    A_Reg = False
                    XY_Reg = False
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Emits the row for the instruction last decoded by 内部処理 and steps to the next one, so it must
    ''' follow each 内部処理 call.
    ''' </summary>
    Public Sub アセンブラ表示()

        Dim ST(4) As String

        ' An address past $FFFF is folded into the next bank before display. Example: at $FFFE a
        ' 3-byte instruction leaves $10001, which the next call shows as bank+1:$0001.
        If 開始アドレス >= &H10000 Then   '開始
            開始アドレス = 開始アドレス - &H10000
            バンクNo = バンクNo + 1
        End If

        ST(0) = Hex(バンクNo).PadLeft(2, "0") & ":" & Hex(開始アドレス).PadLeft(4, "0")
        ST(1) = ST1
        ST(2) = ST2
        ST(3) = ST3
        ST(4) = ST4
        list.Items.Add(New ListViewItem(ST))

        'データは色違い
        If ArDataPCE(ROMアドレス) = &H40 Or ArDataPCE(ROMアドレス) = &H60 Or ArDataPCE(ROMアドレス) = &H6B Then
            ' Colors the row just added, since ROMアドレス has not yet been advanced.
            list.Items(list.Items.Count - 1).ForeColor = Color.Blue
        End If

        'Dump先頭から2行目へのオフセット
        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス

    End Sub

    ''' <summary>
    ''' Stores the remark ST4備考 gives for the high and low operand bytes.
    ''' </summary>
    Public Sub ST4_IO(ByVal RAND2 As Integer, ByVal RAND1 As Integer)
        ST4 = ST4備考(RAND2, RAND1)
    End Sub

    ''' <summary>
    ''' Bank $7E or $7F leaves ST4 as 内部処理 cleared it. Other banks try the bank-aware ST4備考2 first
    ''' and fall back to the 16-bit lookup when that gives no text.
    ''' </summary>
    Public Sub ST4_IO2(ByVal RAND3 As Integer, ByVal RAND2 As Integer, ByVal RAND1 As Integer)
        If RAND3 = &H7E Then
        ElseIf RAND3 = &H7F Then
        Else
            ST4 = ST4備考2(RAND3, RAND2, RAND1)
            If ST4 = "" Then ST4 = ST4備考(RAND2, RAND1)
        End If
    End Sub

    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    '■■ボタン処理■ROM検索■■■■■■■■■■■■
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索.Click

        ' Any exception in a search stops the work with a message, and Finally re-enables the
        ' button in every case.
        Try

            ' A search runs only when one of the four kinds is chosen; otherwise the user is
            ' warned and nothing runs.
            If Not (RadioButton_コード3行.Checked) AndAlso Not (RadioButton_JSRバンク単位.Checked) AndAlso Not (RadioButton_コードランド.Checked) AndAlso Not (RadioButton_IOポート.Checked) Then
                MsgBox("検索するものを選択してください。", MsgBoxStyle.Exclamation, "選択エラー")
            Else
                ' Disabled during the search because the scan loops call Application.DoEvents,
                ' which would otherwise let a second click start another search.
                Button_ROM検索.Enabled = False

                If RadioButton_IOポート.Checked Then
                    ROM検索_IOレジスタ()
                ElseIf RadioButton_コード3行.Checked Then
                    ROM検索_コード3行()
                ElseIf RadioButton_JSRバンク単位.Checked Then
                    ROM検索_1000単位()
                ElseIf RadioButton_コードランド.Checked Then
                    ROM検索_コードランド()
                End If

                Button_ROM検索.Enabled = True
            End If
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR40]", MsgBoxStyle.Critical, "エラー")
        Finally
            Button_ROM検索.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Fills ComboBox_io with rows 0 to 466 of IO検索, joining columns 0 and 1, after IO_ORM検索 has
    ''' run, so IO検索 needs at least 467 rows.
    ''' </summary>
    Public Sub IOコンボ()    'IOレジスタ選択時
        Dim cha As Integer

        Call IO_ORM検索()


        For cha = 0 To 466
            ComboBox_io.Items.Add(IO検索(cha, 0) & IO検索(cha, 1))  '開始時に一般表示
        Next

        ComboBox_io.SelectedIndex = 0
    End Sub


    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    '■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■■
    Public Sub ROM検索_IOレジスタ()

        ' Column 5 of the selected row is "FF" for the placeholder entry; other rows carry the
        ' mode that the scanners read from that column.
        If IO検索(ComboBox_io.SelectedIndex, 5) = "FF" Then    '未選択
            MsgBox("I/Oレジスタを選択してください。", MsgBoxStyle.Exclamation, "選択エラー")
            Exit Sub
        End If

        検索毎クリア()

        ROM検索_IO_code()
        Label_検索中.Text = "検索中・・・"
        ' Lets the label paint before the long scan blocks the UI thread.
        Application.DoEvents()

        ' BeginUpdate stops repainting while rows are added, and the Finally runs EndUpdate and
        ' clears the label even if a scanner throws. A ROM_MODE not listed here runs no scan and
        ' adds no row.
        ListView_ROMアドレス検索.BeginUpdate()  '描写更新
        Try

        If ROM_MODE = &H20 OrElse ROM_MODE = &H30 Then     'LOROM
            Call ROM検索_IO_LOROM()
        ElseIf ROM_MODE = &H21 OrElse ROM_MODE = &H31 Then '&H22?
            Call ROM検索_IO_HIROM()
        ElseIf ROM_MODE = &H23 Then
            Call ROM検索_IO_SA1_SLOW()
        ElseIf ROM_MODE = &H33 Then
            Call ROM検索_IO_SA1_FAST()
        ElseIf ROM_MODE = &H32 Then
            Call ROM検索_IO_SDD1()
        ElseIf ROM_MODE = &H3A Then
            Call ROM検索_IO_SPC7110()
        ElseIf ROM_MODE = &H35 Then
            Call ROM検索_IO_特殊()
        End If

        Finally
        ListView_ROMアドレス検索.EndUpdate()    '描写更新終了

        Label_検索中.Text = ""
        End Try
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Scans the whole ROM for instructions whose operand falls in the selected register range.
    ''' Column 5 picks the mode: 2 matches a low-byte range under one high byte, 1 a high-byte
    ''' range, and 3 one exact 24-bit address in long-addressing opcodes only. Columns 2 to 4 give
    ''' the limits, and column 1 the name shown when nothing matches.
    ''' </summary>
    Public Sub ROM検索_IO_LOROM()
        Dim ROM_i As Integer
        Dim ROM_ii As Integer
        Dim Hit As Boolean = False
        Dim data1 As Integer
        Dim data2 As Integer
        Dim data3 As Integer     '$SS:XXXX($00:0000より増加)
        Dim data4 As String 'CC
        Dim CC285 As Integer
        Dim ROM_KIND1 As Integer    '先頭
        Dim ROM_KIND2 As Integer    '機能プラス個数分

        Dim ar() As String

        data1 = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 2), 16)
        data2 = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 3), 16)
        data3 = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 4), 16)
        data4 = IO検索(ComboBox_io.SelectedIndex, 1)
        CC285 = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 5), 16)

        ROM_KIND1 = CRAT_INFO(ROM_MODE, 0, 0)
        ROM_KIND2 = CRAT_INFO(ROM_MODE, 1, 0)

        ' Mode 2 needs an opcode from IO_検索コード, a low operand byte in data2..data3, a high byte
        ' equal to data1, and a byte at +3 other than $7E or $7F. Example: data1 $21, data2 $00
        ' and data3 $3F match operands $2100 to $213F.
        If CC285 = 2 Then    '開始アドレス+値（オペランド表示codeは直前の開始番地）

            'ORAからCMPLまで  なるべく短くすると良い
            For ROM_i = 0 To ArDataPCE.Length - 5
                ' IO_検索コード must hold at least 69 entries. A duplicate entry reports the same
                ' address twice.
                For ROM_ii = 0 To 68
                    ' The outer loop stops at Length - 5, so ROM_i + 3 stays inside the array; the
                    ' last four bytes are never taken as an opcode.
                    If ArDataPCE(ROM_i) = IO_検索コード(ROM_ii) Then

                        If ArDataPCE(ROM_i + 1) >= data2 AndAlso ArDataPCE(ROM_i + 1) <= data3 AndAlso ArDataPCE(ROM_i + 2) = data1 AndAlso ArDataPCE(ROM_i + 3) <> &H7E AndAlso ArDataPCE(ROM_i + 3) <> &H7F Then

                            ' The sixteen values are the bytes whose low nibble is F; for these
                            ' the operand is three bytes and is shown with its bank, while other
                            ' opcodes show a 16-bit word.
                            If ArDataPCE(ROM_i) = &HF OrElse ArDataPCE(ROM_i) = &H1F OrElse ArDataPCE(ROM_i) = &H2F OrElse ArDataPCE(ROM_i) = &H3F OrElse ArDataPCE(ROM_i) = &H4F OrElse ArDataPCE(ROM_i) = &H5F OrElse ArDataPCE(ROM_i) = &H6F OrElse ArDataPCE(ROM_i) = &H7F OrElse ArDataPCE(ROM_i) = &H8F OrElse ArDataPCE(ROM_i) = &H9F OrElse ArDataPCE(ROM_i) = &HAF OrElse ArDataPCE(ROM_i) = &HBF OrElse ArDataPCE(ROM_i) = &HCF OrElse ArDataPCE(ROM_i) = &HDF OrElse ArDataPCE(ROM_i) = &HEF OrElse ArDataPCE(ROM_i) = &HFF Then

                                'longのみ
                                Hit = True
                                Dim STCODE As String = "$" & トリプル(ROM_i + 3, ROM_i + 2, ROM_i + 1)  '24bitモード
                                検索結果表示_連続スキップ(ROM_i, ROM_KIND1, STCODE)

                                Application.DoEvents()    '押せるように

                            Else

                                Hit = True
                                Dim STCODE As String = "$" & ワード(ROM_i + 2, ROM_i + 1) 'long以外
                                検索結果表示_連続スキップ(ROM_i, ROM_KIND1, STCODE)

                                Application.DoEvents()    '押せるように

                            End If

                        End If

                    End If
                Next ROM_ii
            Next ROM_i

        ElseIf CC285 = 1 Then

            'ORAからCMPLまで  なるべく短くすると良い
            For ROM_i = 0 To ArDataPCE.Length - 5
                For ROM_ii = 0 To 68
                    If ArDataPCE(ROM_i) = IO_検索コード(ROM_ii) Then
                        ' Mode 1 checks only the high operand byte against data1..data2, so any
                        ' low byte matches. Example: data1 $42 and data2 $43 cover $4200 to $43FF.
                        If ArDataPCE(ROM_i + 2) >= data1 AndAlso ArDataPCE(ROM_i + 2) <= data2 Then

                            Hit = True

                            If ArDataPCE(ROM_i) = &HF OrElse ArDataPCE(ROM_i) = &H1F OrElse ArDataPCE(ROM_i) = &H2F OrElse ArDataPCE(ROM_i) = &H3F OrElse ArDataPCE(ROM_i) = &H4F OrElse ArDataPCE(ROM_i) = &H5F OrElse ArDataPCE(ROM_i) = &H6F OrElse ArDataPCE(ROM_i) = &H7F OrElse ArDataPCE(ROM_i) = &H8F OrElse ArDataPCE(ROM_i) = &H9F OrElse ArDataPCE(ROM_i) = &HAF OrElse ArDataPCE(ROM_i) = &HBF OrElse ArDataPCE(ROM_i) = &HCF OrElse ArDataPCE(ROM_i) = &HDF OrElse ArDataPCE(ROM_i) = &HEF OrElse ArDataPCE(ROM_i) = &HFF Then

                                'long
                                Dim STCODE As String = "$" & Hex(ArDataPCE(ROM_i + 3)).PadLeft(2, "0") & ":" & ワード(ROM_i + 2, ROM_i + 1)
                                検索結果表示_連続スキップ(ROM_i, ROM_KIND1, STCODE)
                                Application.DoEvents()    '押せるように

                            Else

                                'long以外
                                Dim STCODE As String = "$" & ワード(ROM_i + 2, ROM_i + 1)
                                検索結果表示_連続スキップ(ROM_i, ROM_KIND1, STCODE)
                                Application.DoEvents()    '押せるように

                            End If

                        End If

                    End If

                Next ROM_ii
            Next ROM_i

        ElseIf CC285 = 3 Then

            'ORAからCMPLまで  なるべく短くすると良い
            For ROM_i = 0 To ArDataPCE.Length - 5

                'ロングアドレス
                If ArDataPCE(ROM_i) = &HF OrElse ArDataPCE(ROM_i) = &H1F OrElse ArDataPCE(ROM_i) = &H2F OrElse ArDataPCE(ROM_i) = &H3F OrElse ArDataPCE(ROM_i) = &H4F OrElse ArDataPCE(ROM_i) = &H5F OrElse ArDataPCE(ROM_i) = &H6F OrElse ArDataPCE(ROM_i) = &H7F OrElse ArDataPCE(ROM_i) = &H8F OrElse ArDataPCE(ROM_i) = &H9F OrElse ArDataPCE(ROM_i) = &HAF OrElse ArDataPCE(ROM_i) = &HBF OrElse ArDataPCE(ROM_i) = &HCF OrElse ArDataPCE(ROM_i) = &HDF OrElse ArDataPCE(ROM_i) = &HEF OrElse ArDataPCE(ROM_i) = &HFF Then

                    ' Mode 3 needs an exact match, with data3 as the low byte, data2 as the high
                    ' byte and data1 as the bank, so data1..data3 read as one 24-bit address.
                    If ArDataPCE(ROM_i + 1) = data3 AndAlso ArDataPCE(ROM_i + 2) = data2 AndAlso ArDataPCE(ROM_i + 3) = data1 Then

                        Hit = True
                        Dim STCODE As String = "$" & トリプル(ROM_i + 3, ROM_i + 2, ROM_i + 1)   '24bitモード
                        検索結果表示_連続スキップ(ROM_i, ROM_KIND1, STCODE)

                        Application.DoEvents()    '押せるように

                    End If
                End If

            Next ROM_i
        End If

        ' When nothing matched, one row with なし and the register name is added so the empty result
        ' is still shown.
        If Hit = False Then      '一つもヒットしなかった時
            ar = New String() {"なし", data4}
            ListView_ROMアドレス検索.Items.Add(New ListViewItem(ar))
        End If

    End Sub

End Class
