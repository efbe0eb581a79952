' Searches the ROM bytes held in ArDataPCE for short byte patterns and adds each hit to
' ListView_ROMアドレス検索. The three-line code searches read a first and second hex byte and an
' optional third byte from text boxes, and the gaps between them from two numeric boxes. Each of
' those variants differs only in which offsets it walks and what bank value it hands to the result
' display helpers. ROM検索_1000単位 and ROM検索_コードランド_バンク単位 limit the scan to one area whose start,
' length and bank values come from ROM検索_JUMP for the current ROM_MODE. ROM検索_コードランド picks between
' the per-mode routines and the area search while list redrawing is suspended. Each search method
' except that dispatcher adds one "なし" row when nothing matched.
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'LOROM:10000系{10000,8000,200000,400000} HiROM:よくわからんコードが混じる
    'ROM検索_JUMP


    'ROM検索_XREFアドレス検索メソッド(2014/04/10)----------------------------------------------------------------------------------
    Public Sub ROM検索_コード3行_HIROM()'2014.01.25
        ' Label passed with every hit and also used for the "なし" row, so all rows from this search
        ' share it.
        Dim OPC20 As String = "OPcode3行"
        Dim OROM_16進, ROM_16進, 検索バイト, OPbytes1, OPbytes2, ABNK_16進, RBNK_16進 As Integer
        Dim FLAG_検索OK As Boolean = False

        ' Convert.ToInt32 with base 16 throws on text that is not hexadecimal, so the first two
        ' boxes must hold hex bytes before this runs.
        OROM_16進 = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
        ROM_16進 = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
        ' OPbytes1 is the distance from the first byte to the second, and OPbytes2 is the further
        ' distance to the third. With 1 and 1 the pattern is three consecutive bytes; with 2 and 1
        ' it checks offsets A, A+2 and A+3.
        OPbytes1 = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
        OPbytes2 = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)

        ' Two bank values from CRAT_INFO for the current ROM_MODE: RBNK goes with the per-bank
        ' pass and ABNK with the whole-array pass.
        RBNK_16進 = CRAT_INFO(ROM_MODE, 0, 0)
        ABNK_16進 = CRAT_INFO(ROM_MODE, 1, 0)

        ' An empty third box means only the first two bytes have to match.
        If TextBox_コード3行_3行.Text = "" Then
            Dim Bankbytes As Integer = 0
            Dim A As Integer
            ' One iteration per 64 KB bank of the array; i only counts, and Bankbytes holds the
            ' file offset of the bank start.
            For i As Integer = 0 To ArDataPCE.Length / 65536 - 1
                ' Only the upper half of each bank is scanned. For example, in bank 2 the offsets
                ' &H28000 to &H2FFFC are checked.
                For j = &H8000 To &HFFFC
                    ' AndAlso short-circuits, so the bound check on the second byte runs before
                    ' that byte is read.
                    If ArDataPCE(Bankbytes + j) = OROM_16進 AndAlso _
                    OPbytes1 + Bankbytes + j < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + Bankbytes + j) = ROM_16進 Then

                        FLAG_検索OK = True
                        検索結果表示(Bankbytes + j, RBNK_16進, OPC20)
                    End If
                Next
                ' Move to the start of the next bank, for example from &H20000 to &H30000.
                Bankbytes += &H10000
            Next
            ' Second pass over the whole array, reported with ABNK. It also covers the upper
            ' halves, so a hit there is listed twice, once with each bank value.
            For A = 0 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 Then
                    FLAG_検索OK = True
                    検索結果表示(A, ABNK_16進, OPC20)
                End If
            Next
        Else
            検索バイト = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)

            Dim Bankbytes As Integer = 0
            Dim A As Integer
            ' Same per-bank walk as above, but a hit also needs the third byte at OPbytes1 +
            ' OPbytes2 past the first.
            For i As Integer = 0 To ArDataPCE.Length / 65536 - 1
                For j = &H8000 To &HFFFC
                    ' Three-byte test, with each read guarded by the length check before it. For
                    ' example, bytes A9 00 80 at &H18000 with gaps 1 and 1 match first A9, second
                    ' 00, third 80.
                    If ArDataPCE(Bankbytes + j) = OROM_16進 AndAlso _
                    OPbytes1 + Bankbytes + j < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + Bankbytes + j) = ROM_16進 AndAlso _
                    OPbytes1 + OPbytes2 + Bankbytes + j < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + OPbytes2 + Bankbytes + j) = 検索バイト Then

                        FLAG_検索OK = True
                        検索結果表示(Bankbytes + j, RBNK_16進, OPC20)
                    End If
                Next
                Bankbytes += &H10000
            Next
            ' Whole-array three-byte pass, again reported with ABNK.
            For A = 0 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 AndAlso _
                   OPbytes1 + OPbytes2 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + OPbytes2 + A) = 検索バイト Then
                    FLAG_検索OK = True
                    検索結果表示(A, ABNK_16進, OPC20)
                End If
            Next
        End If

        ' Nothing matched in any pass, so one "なし" row tells the user the search ran.
        If FLAG_検索OK = False Then
            Dim itm As String() = New String(1) {"なし", OPC20}
            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(itm))
        End If
    End Sub

    Public Sub ROM検索_コード3行_SA1_SLOW()'2014.01.25
        Dim OPC20 As String = "OPcode3行"
        Dim OROM_16進, ROM_16進, 検索バイト, OPbytes1, OPbytes2, ABNK_16進, RBNK_16進 As Integer
        Dim FLAG_検索OK As Boolean = False

        OROM_16進 = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
        ROM_16進 = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
        OPbytes1 = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
        OPbytes2 = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)

        ' Only one bank value is read here; the upper half of the array is reported with it raised
        ' by &H40.
        RBNK_16進 = CRAT_INFO(ROM_MODE, 0, 0)

        If TextBox_コード3行_3行.Text = "" Then
            Dim A As Integer
            ' Lower half of the array, reported with RBNK through 検索結果表示_連続スキップ. For a
            ' &H200000-byte array this walks offsets 0 to &HFFFFC.
            For A = 0 To ArDataPCE.Length / 2 - 4
                If ArDataPCE(A) = OROM_16進 AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 Then
                    FLAG_検索OK = True
                    検索結果表示_連続スキップ(A, RBNK_16進, OPC20)
                End If
            Next
            ' Upper half, starting at Length / 2 (for example &H100000), with the bank argument
            ' raised by &H40.
            For A = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 Then
                    FLAG_検索OK = True
                    検索結果表示_連続スキップ(A, RBNK_16進 + &H40, OPC20)
                End If
            Next
        Else
            検索バイト = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
            Dim A As Integer
            ' Same split into halves as the two-byte branch, with the third byte also required.
            For A = 0 To ArDataPCE.Length / 2 - 4
                If ArDataPCE(A) = OROM_16進 AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 AndAlso _
                   ArDataPCE(OPbytes1 + OPbytes2 + A) = 検索バイト Then
                    FLAG_検索OK = True
                    検索結果表示_連続スキップ(A, RBNK_16進, OPC20)
                End If
            Next
            ' Upper half with the three-byte test and bank + &H40.
            For A = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 AndAlso _
                   OPbytes1 + OPbytes2 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + OPbytes2 + A) = 検索バイト Then
                    FLAG_検索OK = True
                    検索結果表示_連続スキップ(A, RBNK_16進 + &H40, OPC20)
                End If
            Next
        End If

        If FLAG_検索OK = False Then
            Dim itm As String() = New String(1) {"なし", OPC20}
            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(itm))
        End If
    End Sub

    Public Sub ROM検索_コード3行_SA1_FAST()'2014.01.25
        Dim OPC20 As String = "OPcode3行"
        Dim OROM_16進, ROM_16進, 検索バイト, OPbytes1, OPbytes2, ABNK_16進, RBNK_16進 As Integer
        Dim FLAG_検索OK As Boolean = False

        OROM_16進 = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
        ROM_16進 = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
        OPbytes1 = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
        OPbytes2 = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)

        ' A single bank value covers the whole array, because this variant scans it in one pass.
        RBNK_16進 = CRAT_INFO(ROM_MODE, 0, 0)

        If TextBox_コード3行_3行.Text = "" Then
            Dim A As Integer
            ' One pass over every offset up to Length - 4, each hit reported with RBNK.
            For A = 0 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 Then
                    FLAG_検索OK = True
                    検索結果表示(A, RBNK_16進, OPC20)
                End If
            Next
        Else
            検索バイト = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
            Dim A As Integer
            ' Three-byte version of the same single pass.
            For A = 0 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 AndAlso _
                   OPbytes1 + OPbytes2 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + OPbytes2 + A) = 検索バイト Then
                    FLAG_検索OK = True
                    検索結果表示(A, RBNK_16進, OPC20)
                End If
            Next
        End If

        If FLAG_検索OK = False Then
            Dim itm As String() = New String(1) {"なし", OPC20}
            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(itm))
        End If
    End Sub

    Public Sub ROM検索_コード3行_SDD1()'2014.01.25
        Dim OPC20 As String = "OPcode3行"
        Dim OROM_16進, ROM_16進, 検索バイト, OPbytes1, OPbytes2, ABNK_16進, RBNK_16進 As Integer
        Dim FLAG_検索OK As Boolean = False

        OROM_16進 = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
        ROM_16進 = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
        OPbytes1 = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
        OPbytes2 = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)

        ' RBNK is read, but hits below are passed to 検索結果表示_ROM with a bank argument of 0.
        RBNK_16進 = CRAT_INFO(ROM_MODE, 0, 0)

        If TextBox_コード3行_3行.Text = "" Then
            Dim A As Integer
            ' Single pass over the whole array, handing raw offsets to 検索結果表示_ROM.
            For A = 0 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 Then
                    FLAG_検索OK = True
                    検索結果表示_ROM(A, 0, OPC20)
                End If
            Next
        Else
            検索バイト = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
            Dim A As Integer
            ' Three-byte version; the third byte is at A + OPbytes1 + OPbytes2.
            For A = 0 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 AndAlso _
                   OPbytes1 + OPbytes2 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + OPbytes2 + A) = 検索バイト Then
                    FLAG_検索OK = True
                    検索結果表示_ROM(A, 0, OPC20)
                End If
            Next
        End If

        If FLAG_検索OK = False Then
            Dim itm As String() = New String(1) {"なし", OPC20}
            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(itm))
        End If
    End Sub

    Public Sub ROM検索_コード3行_SPC7110()'2014.01.25
        Dim OPC20 As String = "OPcode3行"
        Dim OROM_16進, ROM_16進, 検索バイト, OPbytes1, OPbytes2, ABNK_16進, RBNK_16進 As Integer
        Dim FLAG_検索OK As Boolean = False

        OROM_16進 = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
        ROM_16進 = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
        OPbytes1 = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
        OPbytes2 = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)

        RBNK_16進 = CRAT_INFO(ROM_MODE, 0, 0)

        If TextBox_コード3行_3行.Text = "" Then
            Dim A As Integer
            ' Bankbytes restarts at 0 for each outer pass, so every pass covers the same first 16
            ' banks.
            Dim Bankbytes As Integer = 0
            Dim i, j As Integer
            ' i takes the values 0, 16, 32 and 48, so the first 16 banks are scanned four times.
            ' Their hits are reported with RBNK + 0, + 16, + 32 and + 48.
            For i = 0 To 63 Step &H10
                ' Sixteen 64 KB banks per pass, covering offsets 0 to &HFFFFF. The first byte read
                ' has no length check, so the array must reach that far.
                For j = 0 To 15
                    ' Upper half of each bank, as in the HIROM walk.
                    For A = &H8000 To &HFFFC
                        If ArDataPCE(Bankbytes + A) = OROM_16進 AndAlso _
                        OPbytes1 + Bankbytes + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + Bankbytes + A) = ROM_16進 Then

                            FLAG_検索OK = True
                            検索結果表示(Bankbytes + A, RBNK_16進 + i, OPC20)
                        End If
                    Next
                    Bankbytes += &H10000
                Next
                ' Reset so the next bank value maps onto the same bytes again.
                Bankbytes = 0
            Next
            ' Whole-array pass through 検索結果表示_ROM with bank argument 0, after the four banked
            ' passes.
            For A = 0 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 Then
                    FLAG_検索OK = True
                    検索結果表示_ROM(A, 0, OPC20)
                End If
            Next
        Else
            検索バイト = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
            Dim A As Integer
            Dim Bankbytes As Integer = 0
            Dim i, j As Integer
            ' Same four repeated 16-bank passes as above, with the three-byte test.
            For i = 0 To 63 Step &H10
                For j = 0 To 15
                    For A = &H8000 To &HFFFC
                        If ArDataPCE(Bankbytes + A) = OROM_16進 AndAlso _
                        OPbytes1 + Bankbytes + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + Bankbytes + A) = ROM_16進 AndAlso _
                        OPbytes1 + OPbytes2 + Bankbytes + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + OPbytes2 + Bankbytes + A) = 検索バイト Then

                            FLAG_検索OK = True
                            検索結果表示(Bankbytes + A, RBNK_16進 + i, OPC20)
                        End If
                    Next
                    Bankbytes += &H10000
                Next
                Bankbytes = 0
            Next
            ' Whole-array three-byte pass, reported through 検索結果表示_ROM.
            For A = 0 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 AndAlso _
                   OPbytes1 + OPbytes2 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + OPbytes2 + A) = 検索バイト Then

                    FLAG_検索OK = True
                    検索結果表示_ROM(A, 0, OPC20)
                End If
            Next
        End If

        If FLAG_検索OK = False Then
            Dim itm As String() = New String(1) {"なし", OPC20}
            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(itm))
        End If
    End Sub

    Public Sub ROM検索_コード3行_特殊()'2014.01.19
        Dim OPC20 As String = "OPcode3行"
        Dim OROM_16進, ROM_16進, 検索バイト, OPbytes1, OPbytes2, ABNK_16進, RBNK_16進 As Integer
        Dim FLAG_検索OK As Boolean = False

        OROM_16進 = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
        ROM_16進 = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
        OPbytes1 = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
        OPbytes2 = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)

        ' RBNK is read but not used below; the bank values for this variant are the fixed numbers
        ' &H40 and &H80.
        RBNK_16進 = CRAT_INFO(ROM_MODE, 0, 0)

        If TextBox_コード3行_3行.Text = "" Then
            Dim A As Integer
            ' Lower half of the array, reported with bank &H40.
            For A = 0 To ArDataPCE.Length / 2 - 4
                If ArDataPCE(A) = OROM_16進 AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 Then
                    FLAG_検索OK = True
                    検索結果表示(A, &H40, OPC20)
                End If
            Next
            ' Upper half, starting at Length / 2, reported with bank &H80.
            For A = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 Then
                    FLAG_検索OK = True
                    検索結果表示(A, &H80, OPC20)
                End If
            Next
        Else
            検索バイト = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
            Dim A As Integer
            ' Lower half three-byte test, bank &H40.
            For A = 0 To ArDataPCE.Length / 2 - 4
                If ArDataPCE(A) = OROM_16進 AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 AndAlso _
                   ArDataPCE(OPbytes1 + OPbytes2 + A) = 検索バイト Then
                    FLAG_検索OK = True
                    検索結果表示(A, &H40, OPC20)
                End If
            Next
            ' Upper half three-byte test, bank &H80.
            For A = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                If ArDataPCE(A) = OROM_16進 AndAlso OPbytes1 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + A) = ROM_16進 AndAlso _
                   OPbytes1 + OPbytes2 + A < ArDataPCE.Length AndAlso ArDataPCE(OPbytes1 + OPbytes2 + A) = 検索バイト Then
                    FLAG_検索OK = True
                    検索結果表示(A, &H80, OPC20)
                End If
            Next
        End If

        If FLAG_検索OK = False Then
            Dim itm As String() = New String(1) {"なし", OPC20}
            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(itm))
        End If
    End Sub

    '●Form1_JSR間接ジャンプ先アドレス検索[JSR_address_search_button](2014/04/10)JUMP系4種
    Public Sub ROM検索_1000単位()'2014.04.15
        検索毎クリア()

        ' Single-byte opcode search inside one area. The byte searched for is the index selected
        ' in ComboBox_JSRバンク単位_4, and OPC_SMC for that index supplies the label and the operand
        ' length.
        Dim A As Integer
        Dim FLAG_検索OK As Boolean
        Dim sort_key As String
        ' Column 0 of OPC_SMC is the text shown for each hit and for the "なし" row.
        Dim OPCR_N As String = OPC_SMC(ComboBox_JSRバンク単位_4.SelectedIndex, 0)

        Dim ROM_RAM_INDEX, RBNK_10進, ABNK_10進 As Integer

        FLAG_検索OK = False
        ' The combo index doubles as the byte value, so the combo's order must follow the byte
        ' order of OPC_SMC's rows.
        ROM_RAM_INDEX = ComboBox_JSRバンク単位_4.SelectedIndex

        ' Column 3 tells how many bytes the instruction spans, and so how many operand bytes
        ' follow the match.
        sort_key = OPC_SMC(ComboBox_JSRバンク単位_4.SelectedIndex, 3)


        ' Runs before the four ROM検索_JUMP lookups below.
        ROM検索_JUMP_code()
        'バンクから1000単位↓

        Dim InitialOFFSET As Integer = CInt(ROM検索_JUMP(ROM_MODE, ComboBox_JSRバンク単位_2.SelectedIndex, 0))
        ' The ROM検索_JUMP row for ROM_MODE and the chosen area gives the start offset (0), the area
        ' length (1) and the two bank values (2 and 3).
        Dim ABNK_AREA_STEP As Integer = CInt(ROM検索_JUMP(ROM_MODE, ComboBox_JSRバンク単位_2.SelectedIndex, 1))
        RBNK_10進 = CInt(ROM検索_JUMP(ROM_MODE, ComboBox_JSRバンク単位_2.SelectedIndex, 2))
        ABNK_10進 = CInt(ROM検索_JUMP(ROM_MODE, ComboBox_JSRバンク単位_2.SelectedIndex, 3))
        Dim 検索結果 As String

        ' The loop stops at start + length - 4, so the operand reads at up to A + 3 stay inside
        ' the area.
        For A = InitialOFFSET To InitialOFFSET + ABNK_AREA_STEP - 4
            If ArDataPCE(A) = ROM_RAM_INDEX Then

                FLAG_検索OK = True

                ' Builds the row text from the operand bytes after the match. Arguments go from
                ' high to low, for example 20 34 12 at A passes A+2 then A+1 to ワード_備考, and "2/3"
                ' is formatted as a word.
                If sort_key = "1" Then
                    検索結果 = OPCR_N
                ElseIf sort_key = "2" Then
                    検索結果 = バイト_備考(OPCR_N, A + 1)
                ElseIf sort_key = "3" OrElse sort_key = "2/3" Then
                    検索結果 = ワード_備考(OPCR_N, A + 2, A + 1)
                ElseIf sort_key = "4" Then
                    検索結果 = トリプル_備考(OPCR_N, A + 3, A + 2, A + 1)
                Else
                    検索結果 = OPCR_N
                End If

                ' With the checkbox on, a result is skipped if any existing item or subitem begins
                ' with the same text. FindItemWithText is called with subitems included, starting
                ' at 0, as a prefix search.
                If CheckBox_JSRバンク単位_5.Checked = True Then
                    ' An empty list cannot hold a duplicate, so the first hit is added without a
                    ' lookup.
                    If ListView_ROMアドレス検索.Items.Count = 0 Then
                        検索結果表示_JUMP(A, RBNK_10進, ABNK_10進, 検索結果)
                    Else
                        Dim foundItem As ListViewItem = _
                                ListView_ROMアドレス検索.FindItemWithText(検索結果, True, 0, True)
                        ' A match was found, so this result is not added.
                        If Not foundItem Is Nothing Then

                        Else
                            検索結果表示_JUMP(A, RBNK_10進, ABNK_10進, 検索結果)
                        End If
                    End If
                Else
                    検索結果表示_JUMP(A, RBNK_10進, ABNK_10進, 検索結果)
                End If

            End If
        Next

        ' No byte in the area matched, so one "なし" row is added with the opcode label.
        If FLAG_検索OK = False Then
            Dim itm As String() = New String(1) {"なし", OPCR_N}
            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(itm))
        End If
    End Sub

    'Form1_コードランド18向上↓
    Public Sub ROM検索_コードランド()'2014.04.01
        検索毎クリア()
        ' The operand text is required, because コードランド builds the pattern from it; an empty box
        ' ends the search before anything is changed.
        If TextBox_RAND_OPCR_9.Text = "" Then
            MsgBox("オペランドを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If

        ' DoEvents lets the label repaint before the search blocks the UI thread.
        Label_検索中.Text = "検索中・・・"
        Application.DoEvents()
        ' BeginUpdate suspends list redrawing while rows are added. The Finally below always pairs
        ' it with EndUpdate, even if a search throws.
        ListView_ROMアドレス検索.BeginUpdate()
        Try
        ' Whole-ROM mode chooses a routine by ROM_MODE. A mode not listed here runs no search and
        ' adds no row.
        If CheckBox_ALL_OPCR_1.Checked = True Then
            If ROM_MODE = &H20 OrElse ROM_MODE = &H30 Then
                ROM検索_コードランド_LOROM()
            ElseIf ROM_MODE = &H21 OrElse ROM_MODE = &H31 Then
                ROM検索_コードランド_HIROM()
            ElseIf ROM_MODE = &H23 Then
                ROM検索_コードランド_SA1_SLOW()
            ElseIf ROM_MODE = &H33 Then
                ROM検索_コードランド_SA1_FAST()
            ElseIf ROM_MODE = &H32 Then
                ROM検索_コードランド_SDD1()
            ElseIf ROM_MODE = &H3A Then
                ROM検索_コードランド_SPC7110()
            ElseIf ROM_MODE = &H35 Then
                ROM検索_コードランド_特殊()
            End If
        Else
            ' Otherwise only one area is searched; ROM検索_JUMP_code runs first, as in ROM検索_1000単位.
            ROM検索_JUMP_code()

            ROM検索_コードランド_バンク単位()
        End If
        Finally
        ' Restores drawing and clears the busy label whether or not the search succeeded.
        ListView_ROMアドレス検索.EndUpdate()
        Label_検索中.Text = ""
        End Try
        ' Lets the list and label repaint after drawing resumes.
        Application.DoEvents()
    End Sub

    'Form1_コードランド18向上↓
    Public Sub ROM検索_コードランド_バンク単位()
        Dim A As Integer
        ' Late-bound result of コードランド: elements 0 to 3 are pattern bytes, 4 is how many of them to
        ' match (1 to 4), and 5 is the row label.
        Dim bankXX As Object '2014.06.02
        Dim FLAG_検索OK As Boolean = False

        ' Area start, length and bank values for the area chosen in ComboBox_OPCR_4, read from the
        ' same table as ROM検索_1000単位.
        Dim ABNK_AREA_INITIAL_OFFSET As Integer = CInt(ROM検索_JUMP(ROM_MODE, ComboBox_OPCR_4.SelectedIndex, 0))
        Dim ABNK_AREA_STEP As Integer = CInt(ROM検索_JUMP(ROM_MODE, ComboBox_OPCR_4.SelectedIndex, 1))
        Dim RBNK As Integer = CInt(ROM検索_JUMP(ROM_MODE, ComboBox_OPCR_4.SelectedIndex, 2))
        Dim ABNK As Integer = CInt(ROM検索_JUMP(ROM_MODE, ComboBox_OPCR_4.SelectedIndex, 3))
        ' The combo index is shifted down by one before it is passed to コードランド.
        bankXX = コードランド(ComboBox_OPOR_ROM検索.SelectedIndex - 1, TextBox_RAND_OPCR_9.Text)

        'RAND型18の場合↓
        If bankXX(4) = 4 Then
            '2014.02.26_LOROM/HIROM _4E9E24 49 4F AF EA 96 B9 2A 49 6F (EOR $F096EA,X [$009E24])
            For A = ABNK_AREA_INITIAL_OFFSET To ABNK_AREA_INITIAL_OFFSET + ABNK_AREA_STEP - 5
                ' For a four-byte pattern, A stops at start + length - 5, so the last byte read is
                ' at start + length - 2. With length &H8000 the last match begins at start +
                ' &H7FFB.
                If ArDataPCE(A) = bankXX(0) AndAlso ArDataPCE(A + 1) = bankXX(1) AndAlso _
                ArDataPCE(A + 2) = bankXX(2) AndAlso ArDataPCE(A + 3) = bankXX(3) Then

                    FLAG_検索OK = True
                    検索結果表示_JUMP(A, RBNK, ABNK, bankXX(5))
                End If
            Next
        ElseIf bankXX(4) = 3 Then
            'HIROM用のコード3行追加 2014.01.23
            '2014.02.26_LOROM/HIROM _C9002A 40 51 80 3E 94 20 2A (CMP #$802A)
            For A = ABNK_AREA_INITIAL_OFFSET To ABNK_AREA_INITIAL_OFFSET + ABNK_AREA_STEP - 4
                ' Three-byte pattern; the loop end is one later than in the four-byte case, so the
                ' last byte read is again at start + length - 2.
                If ArDataPCE(A) = bankXX(0) AndAlso ArDataPCE(A + 1) = bankXX(1) AndAlso _
                    ArDataPCE(A + 2) = bankXX(2) Then

                    FLAG_検索OK = True
                    検索結果表示_JUMP(A, RBNK, ABNK, bankXX(5))
                End If
            Next
        ElseIf bankXX(4) = 2 Then
            '2014.02.26_LOROM/HIROM LDA #$42,AAA
            For A = ABNK_AREA_INITIAL_OFFSET To ABNK_AREA_INITIAL_OFFSET + ABNK_AREA_STEP - 3
                ' Two-byte pattern, for example an opcode followed by a one-byte operand.
                If ArDataPCE(A) = bankXX(0) AndAlso ArDataPCE(A + 1) = bankXX(1) Then

                    FLAG_検索OK = True
                    検索結果表示_JUMP(A, RBNK, ABNK, bankXX(5))
                End If
            Next
        ElseIf bankXX(4) = 1 Then
            '2014.02.26_LOROM/HIROM LDA #$42
            For A = ABNK_AREA_INITIAL_OFFSET To ABNK_AREA_INITIAL_OFFSET + ABNK_AREA_STEP - 2
                ' A single byte only, so every occurrence of that opcode value in the area is
                ' listed.
                If ArDataPCE(A) = bankXX(0) Then

                    FLAG_検索OK = True
                    検索結果表示_JUMP(A, RBNK, ABNK, bankXX(5))
                End If
            Next
        End If

        ' Also reached when element 4 is not 1 to 4, since then no loop runs.
        If FLAG_検索OK = False Then
            Dim itm As String() = New String(1) {"なし", bankXX(5)}
            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(itm))
        End If
    End Sub

End Class
