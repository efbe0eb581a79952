' Scans the loaded ROM bytes in ArDataPCE for instructions whose operand matches the I/O address
' chosen in ComboBox_io, with one routine per cartridge layout (SDD1, SPC7110 and a half-split
' layout), plus a search for two or three bytes at set distances in the LOROM layout. Each IO
' routine parses the selected IO検索 row as hex, branches on its MODE column, and sends every hit to
' 検索結果表示 or 検索結果表示_ROM with an operand string built by トリプル or ワード. A flag f records whether
' anything was found; if not, one row holding なし and the search name is added to
' ListView_ROMアドレス検索. ROM検索_コード3行 picks the three-byte search routine from ROM_MODE.
Option Explicit On

Imports System.Drawing.Text
Imports Microsoft.VisualBasic.FileIO
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Searches an SDD1 image as one flat array: every start offset X from 0 to Length - 4 is
    ''' tested, and each hit is reported through 検索結果表示_ROM with 0 as the second argument, so no
    ''' per-block value is added here.
    ''' </summary>
    Sub ROM検索_IO_SDD1()   'ROMの中身を検索する(IO SDD1)
        Dim i1, j1 As Integer

        'CRTの設定値取り込み
        i1 = CRAT_INFO(ROM_MODE, 0, 0)
        j1 = CRAT_INFO(ROM_MODE, 1, 0)

        ' Set by any hit in any MODE branch; it stays False when MODE is not 1, 2 or 3, so an
        ' unsupported mode also ends with the なし row.
        Dim f As Boolean = False    '検出されたかどうか?

        Dim X, Y As Integer

        '検索文字列取り込み
        Dim IO_検索1 As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 2), 16)
        ' Columns 2, 3 and 4 of the selected row are parsed as base-16 integers; MODE 2 treats 検索1
        ' as an exact byte and 検索2..検索3 as an inclusive range, MODE 1 treats 検索1..検索2 as a range,
        ' and MODE 3 needs all three as exact bytes.
        Dim IO_検索2 As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 3), 16)
        Dim IO_検索3 As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 4), 16)
        Dim IO_名称 As String = IO検索(ComboBox_io.SelectedIndex, 1)
        ' The MODE column is also parsed as hex, so a text of 3 yields 3; only the values 1, 2 and
        ' 3 have a branch below.
        Dim MODE As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 5), 16)

        ' A hit needs four bytes: an opcode equal to one of IO_検索コード(0..68), a next byte within
        ' 検索2..検索3, then a byte equal to 検索1, and a fourth byte that is neither &H7E nor &H7F. For
        ' example with 検索1 = &H21 and range &H00..&H3F, the bytes op, &H10, &H21, &H05 match,
        ' while op, &H10, &H21, &H7E do not.
        If MODE = 2 Then    '$0000-$FF8F
            ' Stopping at Length - 4 keeps X + 3 inside the array; for an array shorter than four
            ' bytes the loop body never runs.
            For X = 0 To ArDataPCE.Length - 4
                ' Every table entry is compared against the same byte, so if IO_検索コード held one
                ' value twice the same offset would be reported twice.
                For Y = 0 To 68
                    If ArDataPCE(X) = IO_検索コード(Y) AndAlso ArDataPCE(X + 1) >= IO_検索2 AndAlso ArDataPCE(X + 1) <= IO_検索3 AndAlso ArDataPCE(X + 2) = IO_検索1 AndAlso ArDataPCE(X + 3) <> &H7E AndAlso ArDataPCE(X + 3) <> &H7F Then
                        ' Opcode bytes whose low nibble is F (&H0F, &H1F, ... &HFF) are treated as
                        ' carrying a third operand byte at X + 3, so their text is built from
                        ' three bytes instead of two.
                        If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                            Dim S3 As String
                            f = True
                            ' トリプル gets the offsets highest first (X + 3, X + 2, X + 1), so the
                            ' top operand byte leads the text.
                            S3 = "$" & トリプル(X + 3, X + 2, X + 1)
                            検索結果表示_ROM(X, &H0, S3)

                            ' Lets the form handle pending messages after each hit so the list can
                            ' repaint during a long scan; it also means UI events can run before
                            ' the scan ends.
                            System.Windows.Forms.Application.DoEvents()

                        Else
                            Dim S3 As String
                            f = True
                            ' Two-byte operand: ワード is given X + 2 then X + 1, the higher byte
                            ' first.
                            S3 = "$" & ワード(X + 2, X + 1)
                            検索結果表示_ROM(X, &H0, S3)

                            System.Windows.Forms.Application.DoEvents()

                        End If
                    End If
                Next
            Next
        ElseIf MODE = 1 Then    '$2000-$3FFF

            For X = 0 To ArDataPCE.Length - 4
                For Y = 0 To 68
                    ' In this mode only the byte at X + 2 is range-checked against 検索1..検索2 and
                    ' the byte at X + 1 is ignored, so with range &H21..&H21 every operand whose
                    ' second byte is &H21 matches whatever its first byte; the &H7E/&H7F exclusion
                    ' of MODE 2 is not applied.
                    If ArDataPCE(X) = IO_検索コード(Y) AndAlso ArDataPCE(X + 2) >= IO_検索1 AndAlso ArDataPCE(X + 2) <= IO_検索2 Then
                        Dim S3 As String
                        ' f is set before the opcode split because both branches below report the
                        ' hit.
                        f = True
                        If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                            ' For nibble-F opcodes the X + 3 byte is printed as two hex digits,
                            ' then a colon, then the two-byte text; a value of 5 there gives a
                            ' prefix of $05:.
                            S3 = "$" & Hex(ArDataPCE(X + 3)).PadLeft(2, "0"c) & ":" & ワード(X + 2, X + 1)

                            検索結果表示_ROM(X, &H0, S3)

                        Else

                            S3 = "$" & ワード(X + 2, X + 1)

                            検索結果表示_ROM(X, &H0, S3)

                        End If

                        System.Windows.Forms.Application.DoEvents()
                    End If
                Next
            Next
        ElseIf MODE = 3 Then    '拡張モード
            For X = 0 To ArDataPCE.Length - 4
                ' Only nibble-F opcodes are examined here, and the IO_検索コード table is not
                ' consulted.
                If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then   'OP_Codeのインデックス付き追加（$034B追加）
                    ' All three operand bytes must match exactly, with 検索3 at X + 1, 検索2 at X + 2
                    ' and 検索1 at X + 3; with 検索1 = &H7E, 検索2 = &H12 and 検索3 = &H34 the bytes op,
                    ' &H34, &H12, &H7E match.
                    If ArDataPCE(X + 1) = IO_検索3 AndAlso ArDataPCE(X + 2) = IO_検索2 AndAlso ArDataPCE(X + 3) = IO_検索1 Then
                        Dim S3 As String
                        f = True
                        S3 = "$" & トリプル(X + 3, X + 2, X + 1)
                        検索結果表示_ROM(X, 0, S3)

                        System.Windows.Forms.Application.DoEvents()
                    End If
                End If
            Next
        End If

        ' The placeholder row puts なし in the first column and the IO name in the second, so a
        ' search with no hits still leaves a visible entry.
        If f = False Then
            Dim inftbl2(1) As String
            inftbl2(0) = "なし"
            inftbl2(1) = IO_名称

            ListView_ROMアドレス検索.Items.Add(New ListViewItem(inftbl2))
        End If

    End Sub
    ''' <summary>
    ''' Searches an SPC7110 image in two passes per MODE: first the upper half
    ''' (&amp;H8000..&amp;HFFFF) of each of the first sixteen &amp;H10000-byte blocks, repeated for
    ''' four values of the second argument, then the whole array as one flat range through
    ''' 検索結果表示_ROM.
    ''' </summary>
    Sub ROM検索_IO_SPC7110()
        Dim i1, j1 As Integer

        'CRTの設定値取り込み
        i1 = CRAT_INFO(ROM_MODE, 0, 0)
        j1 = CRAT_INFO(ROM_MODE, 1, 0)

        Dim f As Boolean = False    '検出されたかどうか?

        Dim X, Y As Integer

        ' A (B in MODE 1) holds the block offset added to X; D (C in MODE 1) holds the amount
        ' added to i1 for the second argument of 検索結果表示.
        Dim A, B, C, D, E As Integer

        '検索文字列取り込み
        Dim IO_検索1 As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 2), 16)
        Dim IO_検索2 As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 3), 16)
        Dim IO_検索3 As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 4), 16)
        Dim IO_名称 As String = IO検索(ComboBox_io.SelectedIndex, 1)
        Dim MODE As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 5), 16)

        If MODE = 2 Then    '$0000-$FF8F
            ' A is cleared here but D is not; D starts at 0 only because it is a fresh local, so
            ' the first outer pass reports with i1 + 0.
            A = 0
            '0000-FFFF
            For B = 0 To 3
                ' The offsets read run up to &HF0000 + &HFFFC + 3 = &HFFFFF, so ArDataPCE must
                ' hold at least &H100000 bytes or the indexing throws.
                For C = 0 To 15
                    '8000-FFFF
                    For X = &H8000 To &HFFFC
                        For Y = 0 To 68
                            ' Same four-byte test as the SDD1 mode 2 search, applied at A + X; for
                            ' example B = 1, C = 2, X = &H8123 tests offset &H28123 and reports it
                            ' with i1 + &H10.
                            If ArDataPCE(A + X) = IO_検索コード(Y) AndAlso ArDataPCE(A + X + 1) >= IO_検索2 AndAlso ArDataPCE(A + X + 1) <= IO_検索3 AndAlso ArDataPCE(A + X + 2) = IO_検索1 AndAlso ArDataPCE(A + X + 3) <> &H7E AndAlso ArDataPCE(A + X + 3) <> &H7F Then
                                If ArDataPCE(A + X) = &HF _
                                    OrElse ArDataPCE(A + X) = &H1F _
                                    OrElse ArDataPCE(A + X) = &H2F _
                                    OrElse ArDataPCE(A + X) = &H3F _
                                    OrElse ArDataPCE(A + X) = &H4F _
                                    OrElse ArDataPCE(A + X) = &H5F _
                                    OrElse ArDataPCE(A + X) = &H6F _
                                    OrElse ArDataPCE(A + X) = &H7F _
                                    OrElse ArDataPCE(A + X) = &H8F _
                                    OrElse ArDataPCE(A + X) = &H9F _
                                    OrElse ArDataPCE(A + X) = &HAF _
                                    OrElse ArDataPCE(A + X) = &HBF _
                                    OrElse ArDataPCE(A + X) = &HCF _
                                    OrElse ArDataPCE(A + X) = &HDF _
                                    OrElse ArDataPCE(A + X) = &HEF _
                                    OrElse ArDataPCE(A + X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                                    Dim S3 As String
                                    f = True
                                    S3 = "$" & トリプル(A + X + 3, A + X + 2, A + X + 1)
                                    検索結果表示(A + X, i1 + D, S3)

                                    System.Windows.Forms.Application.DoEvents()

                                Else
                                    Dim S3 As String
                                    f = True
                                    S3 = "$" & ワード(A + X + 2, A + X + 1)
                                    検索結果表示(A + X, i1 + D, S3)

                                    System.Windows.Forms.Application.DoEvents()

                                End If
                            End If

                        Next
                    Next

                    ' Advances to the next &H10000-byte block once its upper half has been
                    ' scanned.
                    A += &H10000
                Next
                ' A returns to 0 for the next outer pass, so the same sixteen blocks are scanned
                ' again with D raised by &H10; each hit in them is therefore reported four times,
                ' with i1, i1 + &H10, i1 + &H20 and i1 + &H30.
                A = 0
                D += &H10
            Next

            'ローバンク
            For X = 0 To ArDataPCE.Length - 4
                ' The flat pass repeats the test over the whole array, so an offset found in the
                ' block loops above is reported once more here, with 0 as the second argument.
                For Y = 0 To 68
                    If ArDataPCE(X) = IO_検索コード(Y) AndAlso ArDataPCE(X + 1) >= IO_検索2 AndAlso ArDataPCE(X + 1) <= IO_検索3 AndAlso ArDataPCE(X + 2) = IO_検索1 AndAlso ArDataPCE(X + 3) <> &H7E AndAlso ArDataPCE(X + 3) <> &H7F Then
                        If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                            Dim S3 As String
                            f = True
                            S3 = "$" & トリプル(X + 3, X + 2, X + 1)
                            検索結果表示_ROM(X, &H0, S3)

                            System.Windows.Forms.Application.DoEvents()

                        Else
                            Dim S3 As String
                            f = True
                            S3 = "$" & ワード(X + 2, X + 1)
                            検索結果表示_ROM(X, &H0, S3)

                            System.Windows.Forms.Application.DoEvents()

                        End If
                    End If

                Next
            Next

        ElseIf MODE = 1 Then    '$2000-$3FFF
            ' Here C steps 0, &H10, &H20, &H30 and is itself the amount added to i1, while B
            ' carries the block offset; the nesting mirrors MODE 2 with the roles renamed.
            B = 0
            '0000-FFFF
            For C = 0 To &H3F Step &H10
                ' E only counts the sixteen blocks; B supplies the offset.
                For E = 0 To 15
                    '8000-FFFF
                    For X = &H8000 To &HFFFC
                        For Y = 0 To 68
                            ' Range test on the byte at B + X + 2 only, as in the flat MODE 1
                            ' search.
                            If ArDataPCE(B + X) = IO_検索コード(Y) AndAlso ArDataPCE(B + X + 2) >= IO_検索1 AndAlso ArDataPCE(B + X + 2) <= IO_検索2 Then
                                Dim S3 As String
                                f = True
                                If ArDataPCE(B + X) = &HF _
                                    OrElse ArDataPCE(B + X) = &H1F _
                                    OrElse ArDataPCE(B + X) = &H2F _
                                    OrElse ArDataPCE(B + X) = &H3F _
                                    OrElse ArDataPCE(B + X) = &H4F _
                                    OrElse ArDataPCE(B + X) = &H5F _
                                    OrElse ArDataPCE(B + X) = &H6F _
                                    OrElse ArDataPCE(B + X) = &H7F _
                                    OrElse ArDataPCE(B + X) = &H8F _
                                    OrElse ArDataPCE(B + X) = &H9F _
                                    OrElse ArDataPCE(B + X) = &HAF _
                                    OrElse ArDataPCE(B + X) = &HBF _
                                    OrElse ArDataPCE(B + X) = &HCF _
                                    OrElse ArDataPCE(B + X) = &HDF _
                                    OrElse ArDataPCE(B + X) = &HEF _
                                    OrElse ArDataPCE(B + X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                                    S3 = "$" & Hex(ArDataPCE(B + X + 3)).PadLeft(2, "0"c) & ":" & ワード(B + X + 2, B + X + 1)

                                    検索結果表示(B + X, i1 + C, S3)

                                Else

                                    S3 = "$" & ワード(B + X + 2, B + X + 1)

                                    検索結果表示(B + X, i1 + C, S3)

                                End If

                                System.Windows.Forms.Application.DoEvents()
                            End If
                        Next
                    Next

                    B += &H10000
                Next
                ' B returns to 0 after sixteen blocks so the next C pass scans from offset 0
                ' again.
                B = 0
            Next

            '$2000-$3FFF
            For X = 0 To ArDataPCE.Length - 4
                ' Flat pass over the whole array with 0 as the second argument, using the same
                ' range rule and the same two-digit prefix for nibble-F opcodes.
                For Y = 0 To 68
                    If ArDataPCE(X) = IO_検索コード(Y) AndAlso ArDataPCE(X + 2) >= IO_検索1 AndAlso ArDataPCE(X + 2) <= IO_検索2 Then
                        Dim S3 As String
                        f = True
                        If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                            S3 = "$" & Hex(ArDataPCE(X + 3)).PadLeft(2, "0"c) & ":" & ワード(X + 2, X + 1)

                            検索結果表示_ROM(X, &H0, S3)

                        Else

                            S3 = "$" & ワード(X + 2, X + 1)

                            検索結果表示_ROM(X, &H0, S3)

                        End If

                        System.Windows.Forms.Application.DoEvents()
                    End If
                Next
            Next
        ElseIf MODE = 3 Then    '拡張モード
            ' A and D are both cleared before the block loops, so this mode starts at block 0 with
            ' i1.
            A = 0
            D = 0
            '0000-FFFF
            For B = 0 To 3
                For C = 0 To 15
                    '8000-FFFF
                    For X = &H8000 To &HFFFC
                        If ArDataPCE(A + X) = &HF _
                            OrElse ArDataPCE(A + X) = &H1F _
                            OrElse ArDataPCE(A + X) = &H2F _
                            OrElse ArDataPCE(A + X) = &H3F _
                            OrElse ArDataPCE(A + X) = &H4F _
                            OrElse ArDataPCE(A + X) = &H5F _
                            OrElse ArDataPCE(A + X) = &H6F _
                            OrElse ArDataPCE(A + X) = &H7F _
                            OrElse ArDataPCE(A + X) = &H8F _
                            OrElse ArDataPCE(A + X) = &H9F _
                            OrElse ArDataPCE(A + X) = &HAF _
                            OrElse ArDataPCE(A + X) = &HBF _
                            OrElse ArDataPCE(A + X) = &HCF _
                            OrElse ArDataPCE(A + X) = &HDF _
                            OrElse ArDataPCE(A + X) = &HEF _
                            OrElse ArDataPCE(A + X) = &HFF Then   'OP_Codeのインデックス付き追加（$034B追加）
                            ' Exact three-byte operand match, as in the SDD1 mode 3 search, at
                            ' offset A + X.
                            If ArDataPCE(A + X + 1) = IO_検索3 AndAlso ArDataPCE(A + X + 2) = IO_検索2 AndAlso ArDataPCE(A + X + 3) = IO_検索1 Then
                                Dim S3 As String
                                f = True
                                S3 = "$" & トリプル(A + X + 3, A + X + 2, A + X + 1)
                                検索結果表示(A + X, i1 + D, S3)

                                System.Windows.Forms.Application.DoEvents()
                            End If
                        End If
                    Next

                    A += &H10000
                Next
                A = 0
                ' D grows by &H10 per outer pass, giving i1, i1 + &H10, i1 + &H20 and i1 + &H30 as
                ' the second argument.
                D += &H10
            Next

            'ローバンク
            For X = 0 To ArDataPCE.Length - 4
                ' The flat pass checks nibble-F opcodes over the whole array and reports through
                ' 検索結果表示_ROM with 0.
                If ArDataPCE(X) = &HF _
                        OrElse ArDataPCE(X) = &H1F _
                        OrElse ArDataPCE(X) = &H2F _
                        OrElse ArDataPCE(X) = &H3F _
                        OrElse ArDataPCE(X) = &H4F _
                        OrElse ArDataPCE(X) = &H5F _
                        OrElse ArDataPCE(X) = &H6F _
                        OrElse ArDataPCE(X) = &H7F _
                        OrElse ArDataPCE(X) = &H8F _
                        OrElse ArDataPCE(X) = &H9F _
                        OrElse ArDataPCE(X) = &HAF _
                        OrElse ArDataPCE(X) = &HBF _
                        OrElse ArDataPCE(X) = &HCF _
                        OrElse ArDataPCE(X) = &HDF _
                        OrElse ArDataPCE(X) = &HEF _
                        OrElse ArDataPCE(X) = &HFF Then   'OP_Codeのインデックス付き追加（$034B追加）
                    If ArDataPCE(X + 1) = IO_検索3 AndAlso ArDataPCE(X + 2) = IO_検索2 AndAlso ArDataPCE(X + 3) = IO_検索1 Then
                        Dim S3 As String
                        f = True
                        S3 = "$" & トリプル(X + 3, X + 2, X + 1)
                        検索結果表示_ROM(X, 0, S3)

                        System.Windows.Forms.Application.DoEvents()
                    End If
                End If
            Next

        End If

        If f = False Then
            Dim inftbl2(1) As String
            inftbl2(0) = "なし"
            inftbl2(1) = IO_名称

            ListView_ROMアドレス検索.Items.Add(New ListViewItem(inftbl2))
        End If

    End Sub
    ''' <summary>
    ''' Splits the image into two halves and reports hits in the first half with &amp;H40 and in the
    ''' second with &amp;H80 as the second argument, passing the raw array offset X in both cases.
    ''' </summary>
    Sub ROM検索_IO_特殊()
        'IO検索(0,1) = IO名 | IO検索(0,2) = アドレス | IO検索(0,3) = アドレス前 | IO検索(0,4) = アドレス後 | IO検索(0,5) = モード
        'モード説明
        '0=未実装
        '1=RAMとROMと共通
        '2=RAM(特殊バッタ)
        '3=ROM(特殊バッタ)
        '4=ラウンドロビン?? (SFC-Z80通信用)
        '5=GSUレジスタ

        Dim i1, j1 As Integer

        'CRTの設定値取り込み
        i1 = CRAT_INFO(ROM_MODE, 0, 0)
        j1 = CRAT_INFO(ROM_MODE, 1, 0)

        Dim f As Boolean = False    '検出されたかどうか?

        Dim X, Y As Integer

        '検索文字列取り込み
        Dim IO_検索1 As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 2), 16)
        Dim IO_検索2 As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 3), 16)
        Dim IO_検索3 As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 4), 16)
        Dim IO_名称 As String = IO検索(ComboBox_io.SelectedIndex, 1)
        Dim MODE As Integer = Convert.ToInt32(IO検索(ComboBox_io.SelectedIndex, 5), 16)

        If MODE = 2 Then    '$0000-$FF8F
            ' Length / 2 is floating-point division and is converted to the Integer bound, so for
            ' an odd length it is rounded; the first half is scanned from offset 0 with the MODE 2
            ' rule.
            For X = 0 To ArDataPCE.Length / 2 - 4
                For Y = 0 To 68
                    If ArDataPCE(X) = IO_検索コード(Y) AndAlso ArDataPCE(X + 1) >= IO_検索2 AndAlso ArDataPCE(X + 1) <= IO_検索3 AndAlso ArDataPCE(X + 2) = IO_検索1 AndAlso ArDataPCE(X + 3) <> &H7E AndAlso ArDataPCE(X + 3) <> &H7F Then
                        If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                            Dim S3 As String
                            f = True
                            ' Hits in the lower half are reported with &H40.
                            S3 = "$" & トリプル(X + 3, X + 2, X + 1)
                            検索結果表示(X, &H40, S3)

                            System.Windows.Forms.Application.DoEvents()

                        Else
                            Dim S3 As String
                            f = True
                            S3 = "$" & ワード(X + 2, X + 1)
                            検索結果表示(X, &H40, S3)

                            System.Windows.Forms.Application.DoEvents()

                        End If
                    End If
                Next
            Next
            ' The second half starts at Length / 2 and ends at Length - 4; for a &H100000-byte
            ' image it covers offsets &H80000..&HFFFFC.
            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                For Y = 0 To 68
                    If ArDataPCE(X) = IO_検索コード(Y) AndAlso ArDataPCE(X + 1) >= IO_検索2 AndAlso ArDataPCE(X + 1) <= IO_検索3 AndAlso ArDataPCE(X + 2) = IO_検索1 AndAlso ArDataPCE(X + 3) <> &H7E AndAlso ArDataPCE(X + 3) <> &H7F Then
                        If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                            Dim S3 As String
                            f = True
                            ' Hits in the upper half are reported with &H80; X is not rebased, so
                            ' an offset of &H80010 is passed as it is.
                            S3 = "$" & トリプル(X + 3, X + 2, X + 1)
                            検索結果表示(X, &H80, S3)

                            System.Windows.Forms.Application.DoEvents()

                        Else
                            Dim S3 As String
                            f = True
                            S3 = "$" & ワード(X + 2, X + 1)
                            検索結果表示(X, &H80, S3)

                            System.Windows.Forms.Application.DoEvents()

                        End If
                    End If
                Next
            Next

        ElseIf MODE = 1 Then    '$2000-$3FFF

            ' MODE 1 follows the same two-half split, with the range rule on the byte at X + 2.
            For X = 0 To ArDataPCE.Length / 2 - 4
                For Y = 0 To 68
                    If ArDataPCE(X) = IO_検索コード(Y) AndAlso ArDataPCE(X + 2) >= IO_検索1 AndAlso ArDataPCE(X + 2) <= IO_検索2 Then
                        Dim S3 As String
                        f = True
                        If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                            S3 = "$" & Hex(ArDataPCE(X + 3)).PadLeft(2, "0"c) & ":" & ワード(X + 2, X + 1)

                            検索結果表示(X, &H40, S3)

                        Else

                            S3 = "$" & ワード(X + 2, X + 1)

                            検索結果表示(X, &H40, S3)

                        End If

                        System.Windows.Forms.Application.DoEvents()
                    End If
                Next
            Next
            ' Upper half for MODE 1, reported with &H80.
            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                For Y = 0 To 68
                    If ArDataPCE(X) = IO_検索コード(Y) AndAlso ArDataPCE(X + 2) >= IO_検索1 AndAlso ArDataPCE(X + 2) <= IO_検索2 Then
                        Dim S3 As String
                        f = True
                        If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then 'OP_Codeのインデックス付き追加（$034B追加）

                            S3 = "$" & Hex(ArDataPCE(X + 3)).PadLeft(2, "0"c) & ":" & ワード(X + 2, X + 1)

                            検索結果表示(X, &H80, S3)

                        Else

                            S3 = "$" & ワード(X + 2, X + 1)

                            検索結果表示(X, &H80, S3)

                        End If

                        System.Windows.Forms.Application.DoEvents()
                    End If
                Next
            Next
        ElseIf MODE = 3 Then    '拡張モード
            ' MODE 3 applies the exact three-byte rule to nibble-F opcodes in each half.
            For X = 0 To ArDataPCE.Length / 2 - 4
                If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then   'OP_Codeのインデックス付き追加（$034B追加）
                    If ArDataPCE(X + 1) = IO_検索3 AndAlso ArDataPCE(X + 2) = IO_検索2 AndAlso ArDataPCE(X + 3) = IO_検索1 Then
                        Dim S3 As String
                        f = True
                        S3 = "$" & トリプル(X + 3, X + 2, X + 1)
                        検索結果表示(X, &H40, S3)

                        System.Windows.Forms.Application.DoEvents()
                    End If
                End If
            Next
            For X = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                If ArDataPCE(X) = &HF _
                            OrElse ArDataPCE(X) = &H1F _
                            OrElse ArDataPCE(X) = &H2F _
                            OrElse ArDataPCE(X) = &H3F _
                            OrElse ArDataPCE(X) = &H4F _
                            OrElse ArDataPCE(X) = &H5F _
                            OrElse ArDataPCE(X) = &H6F _
                            OrElse ArDataPCE(X) = &H7F _
                            OrElse ArDataPCE(X) = &H8F _
                            OrElse ArDataPCE(X) = &H9F _
                            OrElse ArDataPCE(X) = &HAF _
                            OrElse ArDataPCE(X) = &HBF _
                            OrElse ArDataPCE(X) = &HCF _
                            OrElse ArDataPCE(X) = &HDF _
                            OrElse ArDataPCE(X) = &HEF _
                            OrElse ArDataPCE(X) = &HFF Then   'OP_Codeのインデックス付き追加（$034B追加）
                    If ArDataPCE(X + 1) = IO_検索3 AndAlso ArDataPCE(X + 2) = IO_検索2 AndAlso ArDataPCE(X + 3) = IO_検索1 Then
                        Dim S3 As String
                        f = True
                        S3 = "$" & トリプル(X + 3, X + 2, X + 1)
                        検索結果表示(X, &H80, S3)

                        System.Windows.Forms.Application.DoEvents()
                    End If
                End If
            Next
        End If

        ' No hit in either half, or a MODE without a branch, leaves the なし row.
        If f = False Then
            Dim inftbl2(1) As String
            inftbl2(0) = "なし"
            inftbl2(1) = IO_名称

            ListView_ROMアドレス検索.Items.Add(New ListViewItem(inftbl2))
        End If

    End Sub

    ''' <summary>
    ''' Clears earlier results, checks the two required opcode fields, then calls the routine for
    ''' the current ROM_MODE; a ROM_MODE not listed below runs no search and adds no row.
    ''' </summary>
    Sub ROM検索_コード3行()
        検索毎クリア()

        ' Only the first two fields are required; an empty third field selects the two-byte form
        ' of the search.
        If TextBox_コード3行_1行.Text = "" OrElse TextBox_コード3行_2行.Text = "" Then
            MsgBox("1行目または2行目のオペコードを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
        Else
            ' ROM_MODE &H20 and &H30 share the LOROM routine, &H21 and &H31 share the HIROM
            ' routine, and each remaining value has its own routine.
            If ROM_MODE = &H20 OrElse ROM_MODE = &H30 Then
                ROM検索_コード3行_LOROM()
            ElseIf ROM_MODE = &H21 OrElse ROM_MODE = &H31 Then
                ROM検索_コード3行_HIROM()
            ElseIf ROM_MODE = &H23 Then
                ROM検索_コード3行_SA1_SLOW()
            ElseIf ROM_MODE = &H33 Then
                ROM検索_コード3行_SA1_FAST()
            ElseIf ROM_MODE = &H32 Then
                ROM検索_コード3行_SDD1()
            ElseIf ROM_MODE = &H3A Then
                ROM検索_コード3行_SPC7110()
            ElseIf ROM_MODE = &H35 Then
                ROM検索_コード3行_特殊()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Finds every offset j where byte j equals the first code and byte j + Line3 equals the
    ''' second, and, when the third field is filled, byte j + Line3 + Line4 equals the third; each
    ''' hit goes to 検索結果表示_連続スキップ labelled OPcode3行.
    ''' </summary>
    Sub ROM検索_コード3行_LOROM()
        Dim Text1 As String = "OPcode3行"
        Dim i, j, k, Line1, Line2, Line3 As Integer
        Dim f As Boolean = False

        ' The two code fields are parsed as hex, so A9 becomes &HA9; text that is not valid hex
        ' makes Convert.ToInt32 throw a FormatException.
        Line1 = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
        Line2 = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
        ' Line3 and Line4 are byte distances from the numeric boxes, not codes: Line3 runs from
        ' the first byte to the second, Line4 from the second to the third.
        Line3 = CInt(NumericUpDown_コード3行_1行.Value)
        Dim Line4 As Integer = CInt(NumericUpDown_コード3行_2行.Value)
        ' The CRAT_INFO value for ROM_MODE is passed along with each hit.
        i = CRAT_INFO(ROM_MODE, 0, 0)

        ' An empty third field means only two bytes are compared.
        If TextBox_コード3行_3行.Text = "" Then

            ' The loop bound alone keeps only j + 3 inside the array. Reads at j + Line3, and at j
            ' + Line3 + Line4, are checked against Length first.
            For j = 0 To ArDataPCE.Length - 4
                If ArDataPCE(j) = Line1 Then
                    If Line3 + j < ArDataPCE.Length AndAlso ArDataPCE(Line3 + j) = Line2 Then
                        f = True

                        検索結果表示_連続スキップ(j, i, Text1)

                    End If
                End If
            Next
        Else
            ' The third code is parsed as hex like the first two.
            k = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
            For j = 0 To ArDataPCE.Length - 4
                If ArDataPCE(j) = Line1 Then
                    ' For example fields A9, 8D and 60 with Line3 = 2 and Line4 = 3 match at j
                    ' when byte j is &HA9, byte j + 2 is &H8D and byte j + 5 is &H60.
                    If Line3 + j < ArDataPCE.Length AndAlso ArDataPCE(Line3 + j) = Line2 AndAlso Line3 + Line4 + j < ArDataPCE.Length AndAlso ArDataPCE(Line3 + Line4 + j) = k Then
                        f = True

                        検索結果表示_連続スキップ(j, i, Text1)

                    End If
                End If
            Next
        End If

        ' The placeholder row names the search OPcode3行, the same label given to each hit.
        If f = False Then
            Dim inftbl2(1) As String
            inftbl2(0) = "なし"
            inftbl2(1) = "OPcode3行"
            ListView_ROMアドレス検索.Items.Add(New ListViewItem(inftbl2))
        End If

    End Sub

End Class
