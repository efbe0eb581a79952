' Finds where in the loaded ROM bytes (ArDataPCE) a chosen address is called or jumped to, and
' hands each hit to a results display routine. JSR検索 and JMP検索 both read a bank and an address
' from the selected list row, add the shared offset field to the address, and split it into its
' two operand bytes in stored order. They then scan ArDataPCE with loops chosen by ROM_MODE,
' matching three-byte JSR or JMP/BRL forms and four-byte JSL or JML forms. Each hit goes to
' 検索結果表示, 検索結果表示_連続スキップ or 検索結果表示_ROM, together with a number that depends on the mode. The menu
' handlers write offset (0 to 3) before starting a search, and jump_target and jump_name let JMP検索
' turn a JMP or BRL into its destination and mnemonic.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '====================================================
    '====================================================




#Region "JSR元検索"
    ''' <summary>
    ''' Searches for JSR and JSL instructions whose target is the selected address plus offset. It
    ''' returns early if the list check fails and clears earlier results only after the row has been
    ''' read. It then scans by ROM_MODE and ends by running 検索ボタン or by showing a not-found message.
    ''' </summary>
    Sub JSR検索()

        Dim File_PC, File_SNES As Integer
        ' JSR_bank holds the full 16-bit target address after offset, not a bank number.
        ' JSR_bank_16 holds the bank byte. JSR_addr_H and JSR_addr_L are the operand bytes in the
        ' order they sit in the file.
        Dim JSR_bank, JSR_bank_16, JSR_addr_H, JSR_addr_L As Integer
        Dim X, Q, R As Integer
        ' bank_16 is the two-digit bank and bank_8 the four-digit address, both in upper-case hex.
        ' Both are used in the result text and in the not-found message.
        Dim bank_16, bank_8 As String

        リスト判定()
        ' The search goes on only when リスト表示 is True after リスト判定 has run. Returning here leaves
        ' the previous results in place, because 検索毎クリア has not run yet.
        If リスト表示 = False Then
            Exit Sub
        End If


        Dim item As New System.Windows.Forms.ListViewItem()
        ' SelectedItems(0) needs at least one selected row. The row text must hold two hex digits
        ' at index 0 and four at index 3, or Substring or Convert.ToInt32 throws. The new
        ' ListViewItem made on the line above is simply replaced.
        item = list.SelectedItems(0)
        Dim TEXT1 As String = item.Text 'リスト1行目を取り出して変数に格納

        ' 16進数→数値変換
        '----------------------------------------------------

        ' 16進数 文字列を10進数に
        JSR_bank_16 = Convert.ToInt32(TEXT1.Substring(0, 2), 16) '16進数
        ' Hex() plus PadLeft makes a normalized two-digit upper-case form, so bank 1 is shown as
        ' "01".
        bank_16 = Hex(JSR_bank_16).PadLeft(2, "0"c) '16進数

        ' 10進数 文字列を16進数に
        JSR_bank = (Convert.ToInt32(TEXT1.Substring(3, 4), 16) + offset) And &HFFFF
        ' Offset is added before the mask, so the address wraps inside the bank and the bank byte
        ' is never changed. For example, FFFE plus offset 3 gives &H10001, which is masked to
        ' 0001.
        bank_8 = Hex(JSR_bank).PadLeft(4, "0"c) '16進数


        ' Operands are stored low byte first, so the byte right after the opcode must equal the
        ' last two digits. For "9A3C", JSR_addr_H is &H3C and JSR_addr_L is &H9A, and a JSR there
        ' reads 20 3C 9A. The split assumes exactly four digits, so the address plus offset is
        ' kept within the bank's 16 bits.
        JSR_addr_H = Convert.ToInt32(bank_8.Substring(2, 2), 16)
        JSR_addr_L = Convert.ToInt32(bank_8.Substring(0, 2), 16)
        ' Rows 0 and 1 of CRAT_INFO for the current mode give the numbers passed with hits from
        ' the PC-labelled and the SNES-labelled scans.
        File_PC = CRAT_INFO(ROM_MODE, 0, 0)
        File_SNES = CRAT_INFO(ROM_MODE, 1, 0)

        ' Any match in any branch sets this flag. If it is still False at the end, the not-found
        ' message is shown, and that also happens when ROM_MODE matches none of the branches
        ' below.
        Dim 見つかった As Boolean

        見つかった = False
        検索毎クリア()

        Dim TMP_TEXT As String

        ' Each mode has its own If on distinct values, so at most one branch runs. Modes 32 and 48
        ' scan the whole file once for JSR and once for JSL, and report every hit with File_PC
        ' through 検索結果表示_連続スキップ.
        If ROM_MODE = 32 Or ROM_MODE = 48 Then

            '【LOROM】
            For X = 0 To ArDataPCE.Length - 4

                ' A JSR matches when opcode &H20 is followed by the operand bytes in stored order,
                ' so a call to 9A3C reads 20 3C 9A. The loop stops at Length - 4, which keeps X +
                ' 3 inside the array.
                If ArDataPCE(X) = &H20 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L Then
                    見つかった = True
                    TMP_TEXT = "JSR " & bank_8
                    検索結果表示_連続スキップ(X, File_PC, TMP_TEXT)
                End If
            Next

            For X = 0 To ArDataPCE.Length - 4

                ' JSL adds the bank byte as a fourth operand byte, so a call to 01:9A3C reads 22
                ' 3C 9A 01. A JSL to the same address in another bank does not match.
                If ArDataPCE(X) = &H22 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                    ArDataPCE(X + 3) = JSR_bank_16 Then

                    見つかった = True
                    ' The result text carries the searched target, not the bytes found, for
                    ' example "JSL 01:9A3C".
                    TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                    検索結果表示_連続スキップ(X, File_PC, TMP_TEXT)
                End If
            Next
        End If

        ' HIROM modes 33 and 49 scan each form twice. One pass walks each 64 KiB block at offsets
        ' &H8000 to 65532 and reports with File_PC. The other covers the whole file and reports
        ' with File_SNES. A hit in the upper half of a block is therefore passed to 検索結果表示 twice.
        If ROM_MODE = 33 Or ROM_MODE = 49 Then

            '【HIROM】

            'PCでコメント
            Q = 0
            For R = 0 To ArDataPCE.Length / 65536 - 1
                ' Q is the file offset of block R and grows by 65536 after each block. X stops at
                ' 65532 so that Q + X + 3 stays inside the block.
                For X = &H8000 To 65532
                    If ArDataPCE(Q + X) = &H20 And _
                    ArDataPCE(Q + X + 1) = JSR_addr_H And _
                    ArDataPCE(Q + X + 2) = JSR_addr_L Then

                        見つかった = True
                        TMP_TEXT = "JSR " & bank_8
                        検索結果表示(Q + X, File_PC, TMP_TEXT)
                    End If
                Next
                Q = Q + 65536
            Next

            'SNESでコメント
            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H20 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L Then
                    見つかった = True
                    TMP_TEXT = "JSR " & bank_8
                    検索結果表示(X, File_SNES, TMP_TEXT)
                End If
            Next


            '【HIROM JSL】

            'PCでコメント
            Q = 0
            ' Same block walk as the JSR pass above, now matching the four-byte JSL.
            For R = 0 To ArDataPCE.Length / 65536 - 1
                For X = &H8000 To 65532
                    If ArDataPCE(Q + X) = &H22 And _
                    ArDataPCE(Q + X + 1) = JSR_addr_H And _
                    ArDataPCE(Q + X + 2) = JSR_addr_L And _
                    ArDataPCE(Q + X + 3) = JSR_bank_16 Then
                        見つかった = True
                        TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                        検索結果表示(Q + X, File_PC, TMP_TEXT)
                    End If
                Next
                Q = Q + 65536
            Next

            'SNESでコメント
            For X = 0 To ArDataPCE.Length - 4

                ' The whole-file JSL pass includes the lower half of every block and reports with
                ' File_SNES.
                If ArDataPCE(X) = &H22 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                    検索結果表示(X, File_SNES, TMP_TEXT)

                End If
            Next
        End If


        ' Mode 35 splits the file at Length / 2. Hits in the first half are reported with File_PC,
        ' and hits in the second half with File_PC + 64.
        If ROM_MODE = 35 Then
            '【LOROM RAT】
            For X = 0 To ArDataPCE.Length / 2 - 3

                If ArDataPCE(X) = &H20 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L Then
                    見つかった = True
                    TMP_TEXT = "JSR " & bank_8
                    検索結果表示_連続スキップ(X, File_PC, TMP_TEXT)
                End If
            Next

            'ROMを2分割する
            '後半部分はスキップ数を変えてコメント
            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4

                ' This second-half loop starts exactly at Length / 2, where the first-half loop
                ' stopped.
                If ArDataPCE(X) = &H20 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L Then
                    見つかった = True
                    TMP_TEXT = "JSR " & bank_8
                    検索結果表示_連続スキップ(X, File_PC + 64, TMP_TEXT)

                End If
            Next


            '【 RAT JSL】
            For X = 0 To ArDataPCE.Length / 2 - 4

                If ArDataPCE(X) = &H22 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                    検索結果表示_連続スキップ(X, File_PC, TMP_TEXT)
                End If
            Next

            'ROMを2分割する
            '後半部分はスキップ数を変えてコメント
            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H22 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                    検索結果表示_連続スキップ(X, File_PC + 64, TMP_TEXT)

                End If
            Next
        End If

        ' Mode 51 scans the whole file once for each form and reports every hit with File_PC
        ' through 検索結果表示, with no halves or blocks.
        If ROM_MODE = 51 Then
            '----------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------
            '【 EX JSR】

            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H20 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L Then
                    見つかった = True
                    TMP_TEXT = "JSR " & bank_8
                    検索結果表示(X, File_PC, TMP_TEXT)
                End If
            Next

            '【EX JSL】
            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H22 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then

                    見つかった = True
                    TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                    検索結果表示(X, File_PC, TMP_TEXT)
                End If
            Next
        End If


        ' Mode 50 scans the whole file and sends each hit to 検索結果表示_ROM with 0 instead of a
        ' CRAT_INFO value.
        If ROM_MODE = 50 Then
            '----------------------------------------------------------------------------------------
            '【RAT-LO+HI】　 【 EX JSR】こっちを先にしてください
            '           EXとHIROMのJSR JSL用
            '----------------------------------------------------------------------------------------

            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H20 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L Then

                    見つかった = True

                    TMP_TEXT = "JSR " & bank_8
                    検索結果表示_ROM(X, 0, TMP_TEXT)
                End If
            Next

            '【EX JSL】
            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H22 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                    検索結果表示_ROM(X, 0, TMP_TEXT)
                End If

            Next
        End If

        ' Mode 58 makes four passes, with bank_ex set to 0, 16, 32 and 48. Each pass walks 16
        ' blocks of 64 KiB starting from offset 0, so the same first 16 * 65536 bytes are scanned
        ' four times. Each hit is reported with File_PC + bank_ex. The file must hold at least
        ' that many bytes, or the indexing fails.
        If ROM_MODE = 58 Then

            ' bank_Q is the file offset of the current 64 KiB block inside a pass.
            Dim bank_ex, bank_R, bank_Q As Integer

            '----------------------------------------------------------------------------------------
            '【LOROM】
            '----------------------------------------------------------------------------------------


            'PCでコメント
            '----------------------------------------------------------------------------------------
            bank_Q = 0
            For bank_ex = 0 To 63 Step 16
                For bank_R = 0 To 15
                    For X = &H8000 To 65532

                        If ArDataPCE(bank_Q + X) = &H20 And _
                        ArDataPCE(bank_Q + X + 1) = JSR_addr_H And _
                        ArDataPCE(bank_Q + X + 2) = JSR_addr_L Then
                            見つかった = True
                            TMP_TEXT = "JSR " & bank_8
                            検索結果表示(bank_Q + X, File_PC + bank_ex, TMP_TEXT)
                        End If
                    Next
                    ' Moves to the next block. After 16 blocks bank_Q is 16 * 65536.
                    bank_Q = bank_Q + 65536
                Next

                ' Resetting here sends the next pass back to offset 0. Without the reset it would
                ' start at 16 * 65536.
                bank_Q = 0
            Next

            '----------------------------------------------------------------------------------------
            'SNESでコメント
            '----------------------------------------------------------------------------------------
            For X = 0 To ArDataPCE.Length - 4

                ' The whole-file pass uses 検索結果表示_ROM with 0, as mode 50 does, rather than
                ' File_SNES.
                If ArDataPCE(X) = &H20 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L Then
                    見つかった = True
                    TMP_TEXT = "JSR " & bank_8
                    検索結果表示_ROM(X, 0, TMP_TEXT)
                End If
            Next


            '【LOROM JSL】
            'PCでコメント
            '----------------------------------------------------------------------------------------
            bank_Q = 0
            ' Same four passes as the JSR part above, matching JSL with its bank byte.
            For bank_ex = 0 To 63 Step 16
                For bank_R = 0 To 15
                    For X = &H8000 To 65532

                        If ArDataPCE(bank_Q + X) = &H22 And _
                        ArDataPCE(bank_Q + X + 1) = JSR_addr_H And _
                        ArDataPCE(bank_Q + X + 2) = JSR_addr_L And _
                        ArDataPCE(bank_Q + X + 3) = JSR_bank_16 Then
                            見つかった = True
                            TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                            検索結果表示(bank_Q + X, File_PC + bank_ex, TMP_TEXT)
                        End If
                    Next
                    bank_Q = bank_Q + 65536
                Next

                bank_Q = 0
            Next
            '----------------------------------------------------------------------------------------
            'SNESでコメント
            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H22 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                    検索結果表示_ROM(X, 0, TMP_TEXT)
                End If
            Next

        End If

        ' Mode 53 splits the file at Length / 2 and passes the fixed numbers 64 for the first half
        ' and 128 for the second. The 【UPPER EX】 loops match JSR and the 【LOWER EX】 loops match
        ' JSL, each over both halves.
        If ROM_MODE = 53 Then

            '----------------------------------------------------------------------------------------
            '【UPPER EX】
            '----------------------------------------------------------------------------------------
            For X = 0 To ArDataPCE.Length / 2 - 3

                If ArDataPCE(X) = &H20 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L Then
                    見つかった = True
                    TMP_TEXT = "JSR " & bank_8
                    検索結果表示(X, 64, TMP_TEXT)
                End If
            Next

            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H20 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L Then
                    見つかった = True
                    TMP_TEXT = "JSR " & bank_8
                    検索結果表示(X, 128, TMP_TEXT)
                End If
            Next


            '----------------------------------------------------------------------------------------
            '【LOWER EX】
            '----------------------------------------------------------------------------------------
            For X = 0 To ArDataPCE.Length / 2 - 4

                If ArDataPCE(X) = &H22 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                    検索結果表示(X, 64, TMP_TEXT)
                End If
            Next

            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H22 And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JSL " & bank_16 & ":" & bank_8
                    検索結果表示(X, 128, TMP_TEXT)
                End If
            Next

        End If

        ' 検索ボタン runs only when something matched. The message shows the address after offset was
        ' added, for example $01:9A3C.
        If 見つかった = True Then
            検索ボタン()
        Else
            MsgBox("「$" & bank_16 & ":" & bank_8 & "」のJSR/JSL元はありません。", MsgBoxStyle.Exclamation, "JSR/JSL元検索")
        End If
    End Sub

#End Region

#Region "JSR,JML,BRL"
    ''' <summary>
    ''' Menu items 1 to 4 set offset to 0 to 3, so JMP検索 looks for jumps to the selected address
    ''' plus that many bytes. offset must be written before the search reads it.
    ''' </summary>
    Private Sub TSMenu_JMP_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JMP_1.Click
        offset = 0
        JMP検索()
    End Sub
    Private Sub TSMenu_JMP_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JMP_2.Click
        offset = 1
        JMP検索()
    End Sub
    Private Sub TSMenu_JMP_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JMP_3.Click
        offset = 2
        JMP検索()
    End Sub
    Private Sub TSMenu_JMP_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JMP_4.Click
        offset = 3
        JMP検索()
    End Sub
    ''' <summary>
    ''' Called only after the opcode was found to be &amp;H4C or &amp;H82, so any byte other than
    ''' &amp;H4C is named BRL.
    ''' </summary>
    Function jump_name(ByVal data As Int32) As String
        If ArDataPCE(data) = &H4C Then
            jump_name = "JMP "
        Else
            jump_name = "BRL "
        End If

    End Function

    ''' <summary>
    ''' The in-bank address that the JMP (&amp;H4C) or BRL (&amp;H82) at data goes to. JMP holds it as
    ''' its operand. BRL holds a signed displacement from the next line, so it is added to address +
    ''' 3, where address is data's place as the results list shows it (only its low 16 bits count).
    ''' Example: 82 15 FF listed at 8100 goes to 8018.
    ''' </summary>
    Function jump_target(ByVal data As Int32, ByVal address As Integer) As Integer
        ' The two operand bytes are read low byte first. For JMP this value is the result as it
        ' stands, from 0 to 65535.
        jump_target = ArDataPCE(data + 1) + ArDataPCE(data + 2) * 256
        If ArDataPCE(data) = &H82 Then
            ' The displacement is added as an unsigned value, and the mask turns the sum into
            ' signed arithmetic. Adding FF15 and dropping bit 16 is the same as subtracting 235.
            jump_target = (address + 3 + jump_target) And &HFFFF
        End If
    End Function

    ''' <summary>
    ''' Same flow, layouts and reporting as JSR検索, but it matches JMP (&amp;H4C) and BRL (&amp;H82)
    ''' by the address they go to (jump_target), and JML (&amp;H5C) with a bank byte.
    ''' </summary>
    Sub JMP検索()

        Dim File_PC, File_SNES As Integer
        ' JSR_bank is compared directly with jump_target, so it must stay the full 16-bit address
        ' after offset.
        Dim JSR_bank, JSR_bank_16, JSR_addr_H, JSR_addr_L As Integer
        Dim X, Q, R As Integer
        Dim bank_8, bank_16 As String

        リスト判定()
        If リスト表示 = False Then
            Exit Sub
        End If


        Dim item As New System.Windows.Forms.ListViewItem()
        item = list.SelectedItems(0)
        Dim TEXT1 As String = item.Text 'リスト1行目を取り出して変数に格納

        ' 16進数→数値変換
        '----------------------------------------------------

        ' 16進数 文字列を10進数に
        JSR_bank_16 = Convert.ToInt32(TEXT1.Substring(0, 2), 16) '16進数
        ' The header, parsing and operand-byte split match JSR検索 step for step. A change to the
        ' row format has to be made in both methods.
        bank_16 = Hex(JSR_bank_16).PadLeft(2, "0"c) '16進数

        ' 10進数 文字列を16進数に
        JSR_bank = (Convert.ToInt32(TEXT1.Substring(3, 4), 16) + offset) And &HFFFF
        bank_8 = Hex(JSR_bank).PadLeft(4, "0"c) '16進数


        JSR_addr_H = Convert.ToInt32(bank_8.Substring(2, 2), 16)
        JSR_addr_L = Convert.ToInt32(bank_8.Substring(0, 2), 16)
        File_PC = CRAT_INFO(ROM_MODE, 0, 0)
        File_SNES = CRAT_INFO(ROM_MODE, 1, 0)

        Dim 見つかった As Boolean

        見つかった = False
        検索毎クリア()

        Dim TMP_TEXT As String

        If ROM_MODE = 32 Or ROM_MODE = 48 Then

            '【LOROM】
            For X = 0 To ArDataPCE.Length - 4

                ' The opcode is tested in its own If, so the target is worked out only when it is
                ' &H4C or &H82.
                If ArDataPCE(X) = &H4C Or ArDataPCE(X) = &H82 Then
                    ' In LOROM the listed address is X Or &H8000, and jump_target keeps only its
                    ' low 16 bits. For X = &H12345 that is A345, so a BRL there with operand FF FF
                    ' targets A347.
                    If jump_target(X, X Or &H8000) = JSR_bank Then
                        見つかった = True
                        TMP_TEXT = jump_name(X) & bank_8
                        検索結果表示_連続スキップ(X, File_PC, TMP_TEXT)
                    End If
                End If
            Next

            For X = 0 To ArDataPCE.Length - 4

                ' JML is matched by its four bytes, as JSL is in JSR検索, and it never goes through
                ' jump_target. Its bank byte must equal the selected bank.
                If ArDataPCE(X) = &H5C And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                    ArDataPCE(X + 3) = JSR_bank_16 Then

                    見つかった = True
                    TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                    検索結果表示_連続スキップ(X, File_PC, TMP_TEXT)
                End If
            Next
        End If

        If ROM_MODE = 33 Or ROM_MODE = 49 Then

            '【HIROM】

            'PCでコメント
            Q = 0
            For R = 0 To ArDataPCE.Length / 65536 - 1
                For X = &H8000 To 65532

                    If ArDataPCE(Q + X) = &H4C Or ArDataPCE(Q + X) = &H82 Then
                        ' In the HIROM block pass the listed address is the file offset itself.
                        ' Because Q is a multiple of 65536, its low 16 bits equal X, which always
                        ' lies in &H8000 to 65532.
                        If jump_target(Q + X, Q + X) = JSR_bank Then
                            見つかった = True
                            TMP_TEXT = jump_name(Q + X) & bank_8
                            検索結果表示(Q + X, File_PC, TMP_TEXT)
                        End If
                    End If
                Next
                Q = Q + 65536
            Next

            'SNESでコメント
            For X = 0 To ArDataPCE.Length - 4
                If ArDataPCE(X) = &H4C Or ArDataPCE(X) = &H82 Then
                    ' The whole-file pass also resolves against X. A BRL in the lower half of a
                    ' block is therefore measured from an address below &H8000, and the block pass
                    ' never sees it.
                    If jump_target(X, X) = JSR_bank Then
                        見つかった = True
                        TMP_TEXT = jump_name(X) & bank_8
                        検索結果表示(X, File_SNES, TMP_TEXT)
                    End If
                End If
            Next


            '【HIROM JSL】

            'PCでコメント
            Q = 0
            For R = 0 To ArDataPCE.Length / 65536 - 1
                For X = &H8000 To 65532
                    If ArDataPCE(Q + X) = &H5C And _
                    ArDataPCE(Q + X + 1) = JSR_addr_H And _
                    ArDataPCE(Q + X + 2) = JSR_addr_L And _
                    ArDataPCE(Q + X + 3) = JSR_bank_16 Then
                        見つかった = True
                        TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                        検索結果表示(Q + X, File_PC, TMP_TEXT)
                    End If
                Next
                Q = Q + 65536
            Next

            'SNESでコメント
            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H5C And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                    検索結果表示(X, File_SNES, TMP_TEXT)

                End If
            Next
        End If


        If ROM_MODE = 35 Then
            '【LOROM RAT】
            For X = 0 To ArDataPCE.Length / 2 - 3

                If ArDataPCE(X) = &H4C Or ArDataPCE(X) = &H82 Then
                    ' Both halves of mode 35 use X Or &H8000 as the address, as modes 32 and 48
                    ' do. Only the number passed to the display differs.
                    If jump_target(X, X Or &H8000) = JSR_bank Then
                        見つかった = True
                        TMP_TEXT = jump_name(X) & bank_8
                        検索結果表示_連続スキップ(X, File_PC, TMP_TEXT)
                    End If
                End If
            Next

            'ROMを2分割する
            '後半部分はスキップ数を変えてコメント
            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                If ArDataPCE(X) = &H4C Or ArDataPCE(X) = &H82 Then
                    If jump_target(X, X Or &H8000) = JSR_bank Then
                        見つかった = True
                        TMP_TEXT = jump_name(X) & bank_8
                        検索結果表示_連続スキップ(X, File_PC + 64, TMP_TEXT)

                    End If
                End If
            Next


            '【 RAT JSL】
            For X = 0 To ArDataPCE.Length / 2 - 4

                If ArDataPCE(X) = &H5C And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                    検索結果表示_連続スキップ(X, File_PC, TMP_TEXT)
                End If
            Next

            'ROMを2分割する
            '後半部分はスキップ数を変えてコメント
            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                If ArDataPCE(X) = &H5C And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                    検索結果表示_連続スキップ(X, File_PC + 64, TMP_TEXT)

                End If
            Next
        End If

        If ROM_MODE = 51 Then
            '----------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------
            '【 EX JMP/BRL】

            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H4C Or ArDataPCE(X) = &H82 Then
                    ' Mode 51 resolves each BRL against the raw file offset X, with no &H8000
                    ' added.
                    If jump_target(X, X) = JSR_bank Then
                        見つかった = True
                        TMP_TEXT = jump_name(X) & bank_8
                        検索結果表示(X, File_PC, TMP_TEXT)
                    End If
                End If
            Next

            '【EX JML】
            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H5C And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then

                    見つかった = True
                    TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                    検索結果表示(X, File_PC, TMP_TEXT)
                End If
            Next
        End If


        If ROM_MODE = 50 Then
            '----------------------------------------------------------------------------------------
            '【RAT-LO+HI】　 【 EX JMP/BRL】こっちを先にしてください
            '           EXとHIROMのJSR JSL用
            '----------------------------------------------------------------------------------------

            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H4C Or ArDataPCE(X) = &H82 Then
                    ' Mode 50 likewise resolves against the raw offset X before handing the hit to
                    ' 検索結果表示_ROM.
                    If jump_target(X, X) = JSR_bank Then
                        見つかった = True

                        TMP_TEXT = jump_name(X) & bank_8
                        検索結果表示_ROM(X, 0, TMP_TEXT)
                    End If
                End If
            Next

            '【EX JML】
            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H5C And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                    検索結果表示_ROM(X, 0, TMP_TEXT)
                End If

            Next
        End If

        If ROM_MODE = 58 Then

            Dim bank_ex, bank_R, bank_Q As Integer

            '----------------------------------------------------------------------------------------
            '【LOROM】
            '----------------------------------------------------------------------------------------


            'PCでコメント
            '----------------------------------------------------------------------------------------
            bank_Q = 0
            For bank_ex = 0 To 63 Step 16
                For bank_R = 0 To 15
                    For X = &H8000 To 65532

                        If ArDataPCE(bank_Q + X) = &H4C Or ArDataPCE(bank_Q + X) = &H82 Then
                            ' bank_Q + X is used as the address. Each of the four passes over the
                            ' same bytes therefore resolves a BRL to the same target, and a match
                            ' is reported once per pass.
                            If jump_target(bank_Q + X, bank_Q + X) = JSR_bank Then
                                見つかった = True
                                TMP_TEXT = jump_name(bank_Q + X) & bank_8
                                検索結果表示(bank_Q + X, File_PC + bank_ex, TMP_TEXT)

                            End If
                        End If
                    Next
                    bank_Q = bank_Q + 65536
                Next

                bank_Q = 0
            Next

            '----------------------------------------------------------------------------------------
            'SNESでコメント
            '----------------------------------------------------------------------------------------
            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H4C Or ArDataPCE(X) = &H82 Then
                    ' The whole-file pass resolves against the raw offset X and reports through
                    ' 検索結果表示_ROM with 0.
                    If jump_target(X, X) = JSR_bank Then
                        見つかった = True
                        TMP_TEXT = jump_name(X) & bank_8
                        検索結果表示_ROM(X, 0, TMP_TEXT)
                    End If

                End If
            Next


            '【LOROM JML】
            'PCでコメント
            '----------------------------------------------------------------------------------------
            bank_Q = 0
            For bank_ex = 0 To 63 Step 16
                For bank_R = 0 To 15
                    For X = &H8000 To 65532

                        If ArDataPCE(bank_Q + X) = &H5C And _
                        ArDataPCE(bank_Q + X + 1) = JSR_addr_H And _
                        ArDataPCE(bank_Q + X + 2) = JSR_addr_L And _
                        ArDataPCE(bank_Q + X + 3) = JSR_bank_16 Then
                            見つかった = True
                            TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                            検索結果表示(bank_Q + X, File_PC + bank_ex, TMP_TEXT)
                        End If
                    Next
                    bank_Q = bank_Q + 65536
                Next

                bank_Q = 0
            Next
            '----------------------------------------------------------------------------------------
            'SNESでコメント
            For X = 0 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H5C And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                    検索結果表示_ROM(X, 0, TMP_TEXT)
                End If
            Next

        End If

        If ROM_MODE = 53 Then

            '----------------------------------------------------------------------------------------
            '【UPPER EX】
            '----------------------------------------------------------------------------------------
            For X = 0 To ArDataPCE.Length / 2 - 3

                If ArDataPCE(X) = &H4C Or ArDataPCE(X) = &H82 Then
                    ' Mode 53 resolves against the raw offset X in both halves. The fixed 64 or
                    ' 128 only goes to the display.
                    If jump_target(X, X) = JSR_bank Then
                        見つかった = True
                        TMP_TEXT = jump_name(X) & bank_8
                        検索結果表示(X, 64, TMP_TEXT)
                    End If
                End If
            Next

            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                If ArDataPCE(X) = &H4C Or ArDataPCE(X) = &H82 Then
                    If jump_target(X, X) = JSR_bank Then
                        見つかった = True
                        TMP_TEXT = jump_name(X) & bank_8
                        検索結果表示(X, 128, TMP_TEXT)
                    End If
                End If
            Next


            '----------------------------------------------------------------------------------------
            '【LOWER EX】
            '----------------------------------------------------------------------------------------
            For X = 0 To ArDataPCE.Length / 2 - 4

                If ArDataPCE(X) = &H5C And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                    検索結果表示(X, 64, TMP_TEXT)
                End If
            Next

            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4

                If ArDataPCE(X) = &H5C And _
                ArDataPCE(X + 1) = JSR_addr_H And _
                ArDataPCE(X + 2) = JSR_addr_L And _
                ArDataPCE(X + 3) = JSR_bank_16 Then
                    見つかった = True
                    TMP_TEXT = "JML " & bank_16 & ":" & bank_8
                    検索結果表示(X, 128, TMP_TEXT)
                End If
            Next
        End If

        ' The not-found text names the searched target after offset, in the same $bank:address
        ' form as in JSR検索.
        If 見つかった = True Then
            検索ボタン()
        Else
            MsgBox("「$" & bank_16 & ":" & bank_8 & "」のJMP/JML/BRL元はありません。", MsgBoxStyle.Exclamation, "JMP/JML/BRL元検索")
        End If

    End Sub

#End Region

#Region "分岐命令"
    ''' <summary>
    ''' These handlers follow the JMP items: menu items 1 to 4 write offset 0 to 3, and then 分岐検索
    ''' runs with that value.
    ''' </summary>
    Private Sub TSMenu_分岐_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_分岐_1.Click
        offset = 0
        分岐検索()
    End Sub
    Private Sub TSMenu_分岐_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_分岐_2.Click
        offset = 1
        分岐検索()
    End Sub
    Private Sub TSMenu_分岐_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_分岐_3.Click
        offset = 2
        分岐検索()
    End Sub
    Private Sub TSMenu_分岐_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_分岐_4.Click
        offset = 3
        分岐検索()
    End Sub


#End Region

End Class
