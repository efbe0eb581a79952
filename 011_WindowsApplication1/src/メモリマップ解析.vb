''' <summary>
''' Scans the ROM image in Form1.ArDataPCE for byte patterns and fills ListView_メモリマップ with guessed
''' memory-map rows. The Load handler builds three columns. It enables Button1 only for images that
''' are a whole number of 16384-byte banks and longer than 49152 bytes. Button1_Click looks for a
''' three-byte pattern starting with &amp;H32, whose last two bytes pick one of four count tables.
''' It tallies the value placed before each match and lists every nonzero tally with its address
''' range. Btn_推測開始_Click cuts the image into 8 KB or 16 KB blocks and classifies the byte two
''' positions after any of eighteen listed values. It reports the most and second most frequent
''' range for each block. Both analysis handlers clear the list first, so each run replaces the
''' previous result.
''' </summary>
Public Class メモリマップ解析

    ''' <summary>
    ''' Sets up the details view and decides from the image length alone whether Button1 may run.
    ''' </summary>
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        'ListViewの表示設定
        ListView_メモリマップ.View = View.Details

        ' Columns are added in index order, and both analysis handlers fill rows by position, so
        ' this order fixes which value lands under which header.
        For i = 0 To 2
            Select Case i

                Case 0
                    ListView_メモリマップ.Columns.Add("Memory Map", 100, HorizontalAlignment.Left)

                Case 1
                    ListView_メモリマップ.Columns.Add("[BANK_No] ROM ADD", 180, HorizontalAlignment.Left)

                Case 2
                    ListView_メモリマップ.Columns.Add("回数", 40, HorizontalAlignment.Left)
            End Select
        Next

        ' Button1 stays enabled only for a whole number of 16 KB banks and at least four of them.
        ' 65536 bytes (4 banks) passes, while 49152 bytes (3 banks) or 50000 bytes does not.
        ' Button1_Click still reports なし for exactly four banks.
        If (Form1.ArDataPCE.Length Mod 16384) <> 0 OrElse Form1.ArDataPCE.Length <= 49152 Then
            Button1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' For each block of the image, finds which address window appears most and second most often
    ''' in the byte two positions after one of eighteen listed byte values. Images that are not a
    ''' multiple of 16384 bytes use 8 KB blocks with eight 32-value ranges. The rest use 16 KB
    ''' blocks with four 64-value ranges. Each block yields one row: block range, top window, second
    ''' window.
    ''' </summary>
    Private Sub Btn_推測開始_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Integer, j As Integer, k As Integer, n As Integer

        ' Per-range counters; ReDim resizes and zeroes them at the start of every block, to eight
        ' entries in the 8 KB path and four in the 16 KB path.
        Dim arRomCount(7) As Integer    'ROMカウントテーブル
        Dim c As Integer
        Dim d As Integer

        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ' The bar steps once per tested byte, and the last two bytes of each block are never
        ' tested, so it ends slightly short of Maximum before being reset at the end.
        ProgressBar1.Maximum = Form1.ArDataPCE.Length
        Label_コメント.Text = "解析中・・・"

        ' Lets the label text and cleared bar repaint before the scan occupies the UI thread.
        Application.DoEvents()

        ListView_メモリマップ.Items.Clear()

        ' stack counts 4 KB units for the printed block range, and bank is the byte offset of the
        ' current block; both advance once per block.
        Dim stack As Integer = 0
        Dim bank As Integer = 0
        Dim j_size As Integer

        Dim MK_Hex As String

        Dim MK_MapName As String
        Dim ING00_MapName As String

        If (Form1.ArDataPCE.Length Mod 16384) <> 0 Then 'メモリーバンク切り替え無し
            ' The block count is rounded up so that a final partial block is scanned as well.
            c = (Form1.ArDataPCE.Length + 8191) \ 8192 - 1

            ' The For bound is read once when the loop starts, so reusing c for the counts below
            ' does not change the number of blocks. A 40960-byte image gives c = 4, that is, five
            ' 8 KB blocks.
            For i = 0 To c

                'メモリマップとメモリマップアドレスの表示
                MK_MapName = ""
                ' Both names are reset per block, so a block with no second range shows an empty
                ' cell rather than the previous block's value.
                ING00_MapName = ""
                ' Block with stack = 6 prints as "$06000-07FFF", two 4 KB units per 8 KB block.
                MK_Hex = "$" & Hex(stack).PadLeft(2, "0"c) & "000-" & Hex(stack + 1).PadLeft(2, "0"c) & "FFF"
                stack = stack + 2

                ReDim arRomCount(7)

                ' j stops three before the block end (or the image end for a short last block), so
                ' the read at j + 2 stays inside the same block; the last two bytes of a block are
                ' never tested as a start.
                For j = bank To Math.Min(bank + 8192, Form1.ArDataPCE.Length) - 3
                    If Form1.ArDataPCE(j) = &HC2 OrElse Form1.ArDataPCE(j) = &HC3 OrElse Form1.ArDataPCE(j) = &HC4 _
                        OrElse Form1.ArDataPCE(j) = &HCA OrElse Form1.ArDataPCE(j) = &HCC OrElse Form1.ArDataPCE(j) = &HCD _
                        OrElse Form1.ArDataPCE(j) = &HD2 OrElse Form1.ArDataPCE(j) = &HD4 OrElse Form1.ArDataPCE(j) = &HDA _
                        OrElse Form1.ArDataPCE(j) = &HDC OrElse Form1.ArDataPCE(j) = &HE2 OrElse Form1.ArDataPCE(j) = &HE4 _
                        OrElse Form1.ArDataPCE(j) = &HEA OrElse Form1.ArDataPCE(j) = &HEC OrElse Form1.ArDataPCE(j) = &HF2 _
                        OrElse Form1.ArDataPCE(j) = &HF4 OrElse Form1.ArDataPCE(j) = &HFA OrElse Form1.ArDataPCE(j) = &HFC Then

                        ' The byte at j + 2 falls into exactly one of eight 32-value ranges, e.g.
                        ' &H45 counts toward arRomCount(2).
                        If Form1.ArDataPCE(j + 2) >= 0 AndAlso Form1.ArDataPCE(j + 2) <= &H1F Then arRomCount(0) += 1
                        If Form1.ArDataPCE(j + 2) >= &H20 AndAlso Form1.ArDataPCE(j + 2) <= &H3F Then arRomCount(1) += 1
                        If Form1.ArDataPCE(j + 2) >= &H40 AndAlso Form1.ArDataPCE(j + 2) <= &H5F Then arRomCount(2) += 1
                        If Form1.ArDataPCE(j + 2) >= &H60 AndAlso Form1.ArDataPCE(j + 2) <= &H7F Then arRomCount(3) += 1
                        If Form1.ArDataPCE(j + 2) >= &H80 AndAlso Form1.ArDataPCE(j + 2) <= &H9F Then arRomCount(4) += 1
                        If Form1.ArDataPCE(j + 2) >= &HA0 AndAlso Form1.ArDataPCE(j + 2) <= &HBF Then arRomCount(5) += 1
                        If Form1.ArDataPCE(j + 2) >= &HC0 AndAlso Form1.ArDataPCE(j + 2) <= &HDF Then arRomCount(6) += 1
                        If Form1.ArDataPCE(j + 2) >= &HE0 AndAlso Form1.ArDataPCE(j + 2) <= &HFF Then arRomCount(7) += 1
                    End If

                    ProgressBar1.Step = 1
                    ProgressBar1.PerformStep()
                Next j
                ' The next block may be shorter than 8 KB only at the image end, which the
                ' Math.Min bound above covers.
                bank = bank + 8192

                '最大カウント数求める
                c = arRomCount(0) : d = 0 : n = -1

                ' Takes the largest count c and its index d; the strict > keeps the lowest index
                ' on ties. n starts at -1, so a block whose counts are all equal gets no second
                ' range.
                For k = 1 To 7
                    If arRomCount(k) > c Then
                        c = arRomCount(k)
                        d = k
                    End If
                Next k

                '2番目にカウント数が多いテーブルを求める
                For k = 0 To 7
                    ' Seeds the second-place search with the first count below the maximum; if
                    ' every count equals c, n stays -1.
                    If arRomCount(k) < c Then
                        j_size = arRomCount(k)
                        n = k
                        Exit For
                    End If
                Next k
                ' Picks the largest count that differs from the maximum, keeping the earlier index
                ' on a tie. Counts {0,5,12,3,0,0,0,0} give d = 2 and n = 1, shown as $4000-5FFF
                ' and $2000-3FFF.
                For k = 0 To 7
                    If arRomCount(k) <> c AndAlso arRomCount(k) > j_size Then
                        j_size = arRomCount(k)
                        n = k
                    End If
                Next k

                'Map名の生成
                If d = 0 Then
                    ' Indices 0 to 5 name consecutive 8 KB windows; 6 and 7 are shown as "?".
                    MK_MapName = "$0000-1FFF"
                ElseIf d = 1 Then
                    MK_MapName = "$2000-3FFF"
                ElseIf d = 2 Then
                    MK_MapName = "$4000-5FFF"
                ElseIf d = 3 Then
                    MK_MapName = "$6000-7FFF"
                ElseIf d = 4 Then
                    MK_MapName = "$8000-9FFF"
                ElseIf d = 5 Then
                    MK_MapName = "$A000-BFFF"
                ElseIf d = 6 Then
                    MK_MapName = "?"
                ElseIf d = 7 Then
                    MK_MapName = "?"
                End If

                ' Same table for the second range; n = -1 matches no branch and leaves the cell
                ' empty.
                If n = 0 Then
                    ING00_MapName = "$0000-1FFF"
                ElseIf n = 1 Then
                    ING00_MapName = "$2000-3FFF"
                ElseIf n = 2 Then
                    ING00_MapName = "$4000-5FFF"
                ElseIf n = 3 Then
                    ING00_MapName = "$6000-7FFF"
                ElseIf n = 4 Then
                    ING00_MapName = "$8000-9FFF"
                ElseIf n = 5 Then
                    ING00_MapName = "$A000-BFFF"
                ElseIf n = 6 Then
                    ING00_MapName = "?"
                ElseIf n = 7 Then
                    ING00_MapName = "?"
                End If


                '最終出力定義
                Dim lvi1 As String() = {MK_Hex, MK_MapName, ING00_MapName}

                ' One row per block, in the order block range, top window, second window.
                ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))
            Next i
        Else 'メモリーバンク切り替え有り
            ' Exact bank count minus one, because the length is a multiple of 16384 here; 131072
            ' bytes gives 7, eight blocks. Reusing j_size below for the second-place count does
            ' not alter this loop, since the bound is read once.
            j_size = (Form1.ArDataPCE.Length / 16384) - 1

            For i = 0 To j_size

                'メモリマップ名とメモリマップアドレスの表示
                MK_MapName = ""
                ING00_MapName = ""
                ' Each 16 KB block spans four 4 KB units, so the block with stack = 4 prints
                ' "$04000-07FFF".
                MK_Hex = "$" & Hex(stack).PadLeft(2, "0"c) & "000-" & Hex(stack + 3).PadLeft(2, "0"c) & "FFF"
                stack = stack + 4

                ReDim arRomCount(3)

                ' Blocks are full 16 KB here, so no Math.Min bound is needed, and j + 2 reaches at
                ' most the block's last byte.
                For j = bank To bank + 16384 - 3
                    If Form1.ArDataPCE(j) = &HC2 OrElse Form1.ArDataPCE(j) = &HC3 OrElse Form1.ArDataPCE(j) = &HC4 _
                        OrElse Form1.ArDataPCE(j) = &HCA OrElse Form1.ArDataPCE(j) = &HCC OrElse Form1.ArDataPCE(j) = &HCD _
                        OrElse Form1.ArDataPCE(j) = &HD2 OrElse Form1.ArDataPCE(j) = &HD4 OrElse Form1.ArDataPCE(j) = &HDA _
                        OrElse Form1.ArDataPCE(j) = &HDC OrElse Form1.ArDataPCE(j) = &HE2 OrElse Form1.ArDataPCE(j) = &HE4 _
                        OrElse Form1.ArDataPCE(j) = &HEA OrElse Form1.ArDataPCE(j) = &HEC OrElse Form1.ArDataPCE(j) = &HF2 _
                        OrElse Form1.ArDataPCE(j) = &HF4 OrElse Form1.ArDataPCE(j) = &HFA OrElse Form1.ArDataPCE(j) = &HFC Then

                        ' &H9A at j + 2 lies in &H80-&HBF and counts toward arRomCount(2).
                        If Form1.ArDataPCE(j + 2) >= 0 AndAlso Form1.ArDataPCE(j + 2) <= &H3F Then arRomCount(0) += 1
                        If Form1.ArDataPCE(j + 2) >= &H40 AndAlso Form1.ArDataPCE(j + 2) <= &H7F Then arRomCount(1) += 1
                        If Form1.ArDataPCE(j + 2) >= &H80 AndAlso Form1.ArDataPCE(j + 2) <= &HBF Then arRomCount(2) += 1
                        If Form1.ArDataPCE(j + 2) >= &HC0 AndAlso Form1.ArDataPCE(j + 2) <= &HFF Then arRomCount(3) += 1
                    End If
                    ProgressBar1.Step = 1
                    ProgressBar1.PerformStep()
                Next j
                bank = bank + 16384

                '最大カウント数求める
                c = arRomCount(0) : d = 0 : n = -1

                ' Same maximum and second-place rules as the 8 KB path, over four counters.
                For k = 1 To 3
                    If arRomCount(k) > c Then
                        c = arRomCount(k)
                        d = k
                    End If
                Next k

                '2番目にカウント数が多いテーブルを求める
                For k = 0 To 3
                    If arRomCount(k) < c Then
                        j_size = arRomCount(k)
                        n = k
                        Exit For
                    End If
                Next k
                For k = 0 To 3
                    If arRomCount(k) <> c AndAlso arRomCount(k) > j_size Then
                        j_size = arRomCount(k)
                        n = k
                    End If
                Next k

                'Map名の生成
                If d = 0 Then
                    ' 16 KB windows for indices 0 to 2; index 3 is shown as "?".
                    MK_MapName = "$0000-3FFF"
                ElseIf d = 1 Then
                    MK_MapName = "$4000-7FFF"
                ElseIf d = 2 Then
                    MK_MapName = "$8000-BFFF"
                ElseIf d = 3 Then
                    MK_MapName = "?"
                End If

                If n = 0 Then
                    ING00_MapName = "$0000-3FFF"
                ElseIf n = 1 Then
                    ING00_MapName = "$4000-7FFF"
                ElseIf n = 2 Then
                    ING00_MapName = "$8000-BFFF"
                ElseIf n = 3 Then
                    ING00_MapName = "?"
                End If

                '最終出力定義
                Dim lvi1() As String = {MK_Hex, MK_MapName, ING00_MapName}

                ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))
            Next i
        End If
        ' Clears the status text and rewinds the bar once all blocks are listed.
        Label_コメント.Text = ""
        ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Counts, for each selected value, the places where &amp;H32 is followed by FD FF, FE FF, FF
    ''' FF or FC FF, then lists each nonzero count as a row. The value comes from a &amp;H3E two
    ''' bytes back, or from a &amp;H3E five bytes back with &amp;H32 three bytes back, or is 0 when
    ''' the previous byte is &amp;HAF.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer, j As Integer

        ListView_メモリマップ.Items.Clear()

        Dim flg_romOvf As Boolean = False

        Dim str_1 As String = ""
        Dim str_2 As String = ""
        Dim str_3 As String = ""

        ' Number of 16 KB banks; when the Load check let the button run, the length is an exact
        ' multiple, e.g. 262144 bytes gives 16.
        Dim rombank As Integer = CInt(Form1.ArDataPCE.Length / 16384)

        ' One counter per bank for the FD FF, FE FF and FF FF targets; SRC_8000 instead has 31
        ' fixed slots, 0 to 30, for FC FF.
        Dim PZC_0000 As Integer() = New Integer(rombank - 1) {}
        Dim PZC_2000 As Integer() = New Integer(rombank - 1) {}
        Dim PZC_4000 As Integer() = New Integer(rombank - 1) {}

        Dim SRC_8000 As Integer() = New Integer(30) {}  'STA (SELECT)(SelectCount)

        PZC_0000 = New Integer(rombank - 1) {}
        PZC_2000 = New Integer(rombank - 1) {}
        PZC_4000 = New Integer(rombank - 1) {}
        SRC_8000 = New Integer(30) {}

        ' Four or fewer banks give a single なし row and skip the scan.
        If rombank <= 4 Then
            str_1 = "なし"
            Dim lvi1 As String() = {str_1}

            ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))

            Exit Sub

        End If

        ' Starting at 5 and ending three before the end keeps every look-back to i - 5 and
        ' look-ahead to i + 2 inside the array.
        For i = 5 To Form1.ArDataPCE.Length - 3

            'ROM内の命令一致するトレース

            If Form1.ArDataPCE(i) = &H32 AndAlso Form1.ArDataPCE(i + 1) = &HFD AndAlso Form1.ArDataPCE(i + 2) = &HFF Then
                ' The &H3E two bytes back wins over the five-byte form, and &HAF counts only as
                ' value 0. The value is masked with &H7F, so &H85 counts as 5, and masked values
                ' above rombank - 1 are dropped. With rombank 8, bytes 3E 05 32 FD FF add one to
                ' PZC_0000(5).
                If Form1.ArDataPCE(i - 2) = &H3E AndAlso ((Form1.ArDataPCE(i - 1)) And (&H7F)) <= rombank - 1 Then
                    'STA (SELECT)(SelectCount)
                    PZC_0000((Form1.ArDataPCE(i - 1)) And (&H7F)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &H3E AndAlso Form1.ArDataPCE(i - 3) = &H32 AndAlso ((Form1.ArDataPCE(i - 4)) And (&H7F)) <= rombank - 1 Then
                    'LD A,(SELECT)
                    'STA (SELECT)(SelectCount)
                    PZC_0000((Form1.ArDataPCE(i - 4)) And (&H7F)) += 1
                    'READ 0
                ElseIf Form1.ArDataPCE(i - 1) = &HAF Then
                    PZC_0000(0) += 1
                End If
            ElseIf Form1.ArDataPCE(i) = &H32 AndAlso Form1.ArDataPCE(i + 1) = &HFE AndAlso Form1.ArDataPCE(i + 2) = &HFF Then
                ' Same rules for FE FF. Bytes 3E 02 32 xx yy 32 FE FF, with xx not &H3E, add one
                ' to PZC_2000(2) through the five-byte form.
                If Form1.ArDataPCE(i - 2) = &H3E AndAlso ((Form1.ArDataPCE(i - 1)) And (&H7F)) <= rombank - 1 Then
                    'STA (SELECT)(SelectCount)
                    PZC_2000((Form1.ArDataPCE(i - 1)) And (&H7F)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &H3E AndAlso Form1.ArDataPCE(i - 3) = &H32 AndAlso ((Form1.ArDataPCE(i - 4)) And (&H7F)) <= rombank - 1 Then
                    'STA (SELECT)(SelectCount)
                    PZC_2000((Form1.ArDataPCE(i - 4)) And (&H7F)) += 1
                    'READ 0
                ElseIf Form1.ArDataPCE(i - 1) = &HAF Then
                    PZC_2000(0) += 1
                End If
            ElseIf Form1.ArDataPCE(i) = &H32 AndAlso Form1.ArDataPCE(i + 1) = &HFF AndAlso Form1.ArDataPCE(i + 2) = &HFF Then
                ' FF FF goes to PZC_4000 by the same rules.
                If Form1.ArDataPCE(i - 2) = &H3E AndAlso ((Form1.ArDataPCE(i - 1)) And (&H7F)) <= rombank - 1 Then
                    'STA (SELECT)(SelectCount)
                    PZC_4000((Form1.ArDataPCE(i - 1)) And (&H7F)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &H3E AndAlso Form1.ArDataPCE(i - 3) = &H32 AndAlso ((Form1.ArDataPCE(i - 4)) And (&H7F)) <= rombank - 1 Then
                    'STA (SELECT)(SelectCount)
                    PZC_4000((Form1.ArDataPCE(i - 4)) And (&H7F)) += 1
                    'READ 0
                ElseIf Form1.ArDataPCE(i - 1) = &HAF Then
                    PZC_4000(0) += 1
                End If
                'ドラゴンリアレコードフォーエバーかも
            ElseIf Form1.ArDataPCE(i) = &H32 AndAlso Form1.ArDataPCE(i + 1) = &HFC AndAlso Form1.ArDataPCE(i + 2) = &HFF Then
                ' For FC FF the masked value is capped at 30, the last index of SRC_8000, instead
                ' of at the bank count.
                If Form1.ArDataPCE(i - 2) = &H3E AndAlso ((Form1.ArDataPCE(i - 1)) And (&H7F)) <= 30 Then
                    'STA (SELECT)(SelectCount)
                    SRC_8000((Form1.ArDataPCE(i - 1)) And (&H7F)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &H3E AndAlso Form1.ArDataPCE(i - 3) = &H32 AndAlso ((Form1.ArDataPCE(i - 4)) And (&H7F)) <= 30 Then
                    'STA (SELECT)(SelectCount)
                    SRC_8000((Form1.ArDataPCE(i - 4)) And (&H7F)) += 1
                    'READ 0
                ElseIf Form1.ArDataPCE(i - 1) = &HAF Then
                    SRC_8000(0) += 1
                End If

            End If
        Next i

        'ROM
        For i = 0 To rombank - 1
            ' A bank with a nonzero count becomes one row, its range printed as 4 KB units i*4 to
            ' i*4+3, so bank 5 gives "[05] 14000-17FFF".
            If PZC_0000(i) <> 0 Then
                ' Marks that at least one row was listed, so the final なし row is skipped.
                flg_romOvf = True
                str_1 = "ROM  0000-3FFF"
                str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] " & Hex(i * 4).PadLeft(2, "0"c) & "000-" & Hex((i * 4) + 3).PadLeft(2, "0"c) & "FFF"
                str_3 = PZC_0000(i)
                Dim lvi1 As String() = {str_1, str_2, str_3}

                ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))
            End If

        Next i
        ' PZC_0000 rows come first, then PZC_2000 and PZC_4000, each in ascending bank order.
        For i = 0 To rombank - 1
            If PZC_2000(i) <> 0 Then
                flg_romOvf = True

                str_1 = "ROM  4000-7FFF"
                str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] " & Hex(i * 4).PadLeft(2, "0"c) & "000-" & Hex((i * 4) + 3).PadLeft(2, "0"c) & "FFF"
                str_3 = PZC_2000(i)
                Dim lvi1 As String() = {str_1, str_2, str_3}

                ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))
            End If

        Next i
        For i = 0 To rombank - 1
            If PZC_4000(i) <> 0 Then
                flg_romOvf = True


                str_1 = "ROM  8000-BFFF"
                str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] " & Hex(i * 4).PadLeft(2, "0"c) & "000-" & Hex((i * 4) + 3).PadLeft(2, "0"c) & "FFF"
                str_3 = PZC_4000(i)
                Dim lvi1 As String() = {str_1, str_2, str_3}

                ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))
            End If

        Next i

        'SRAM
        'ドラゴンリアレコードフォーエバーかも
        For i = 0 To 30
            ' Each nonzero SRC_8000 value adds two rows, one for 8000-BFFF and one for C000-DFFF,
            ' labelled by the value's group.
            If SRC_8000(i) <> 0 Then
                flg_romOvf = True
                ' Values 0 to 7 form one group of eight; the rest go in groups of four.
                If (i >= 0 AndAlso i <= 7) Then
                    'ROM00 0-3FFF
                    'ROM04 0-3FFF
                    'SRAM00 800F-9FFF
                    'SRAM04 800F-9FFF

                    str_1 = "SRAM 8000-BFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:ROM"
                    str_3 = SRC_8000(i)
                    Dim lvi1 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))

                    str_1 = "SRAM C000-DFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:内部RAM"
                    str_3 = SRC_8000(i)
                    Dim lvi2 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi2))


                ElseIf (i >= 8 AndAlso i <= 11) Then
                    'bank0 A000-AFFFF    ←　bank0でデータ移動
                    'bank1 A000-AFFFF    ←　bank0でデータ移動          

                    str_1 = "SRAM 8000-BFFF"
                    ' Values 8 to 11 label the upper row SRAM(0000-3FFF), while the lower row
                    ' stays 内部RAM.
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:SRAM(0000-3FFF)"
                    str_3 = SRC_8000(i)
                    Dim lvi1 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))

                    str_1 = "SRAM C000-DFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:内部RAM"
                    str_3 = SRC_8000(i)
                    Dim lvi2 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi2))

                ElseIf (i >= 12 AndAlso i <= 15) Then
                    'bank 0 8000-9FFF

                    str_1 = "SRAM 8000-BFFF"
                    ' Values 12 to 15 differ from the previous group only in the upper label
                    ' SRAM(4000-7FFF).
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:SRAM(4000-7FFF)"
                    str_3 = SRC_8000(i)
                    Dim lvi1 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))

                    str_1 = "SRAM C000-DFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:内部RAM"
                    str_3 = SRC_8000(i)
                    Dim lvi2 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi2))

                ElseIf (i >= 16 AndAlso i <= 19) Then
                    'ROM00 0-3FFF
                    'ROM04 0-3FFF
                    'SRAM00 800F-9FFF
                    'SRAM04 800F-9FFF

                    str_1 = "SRAM 8000-BFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:ROM"
                    str_3 = SRC_8000(i)
                    Dim lvi1 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))

                    str_1 = "SRAM C000-DFFF"
                    ' From 16 on, the lower row names an SRAM range instead of 内部RAM.
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:SRAM(0000-1FFF)"
                    str_3 = SRC_8000(i)
                    Dim lvi2 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi2))


                ElseIf (i >= 20 AndAlso i <= 23) Then
                    'or bank0 800F-9FFF
                    'or bank1 800F-9FFF

                    str_1 = "SRAM 8000-BFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:ROM"
                    str_3 = SRC_8000(i)
                    Dim lvi1 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))

                    str_1 = "SRAM C000-DFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:SRAM(4000-5FFF)"
                    str_3 = SRC_8000(i)
                    Dim lvi2 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi2))


                ElseIf (i >= 24 AndAlso i <= 27) Then
                    'bank0 800F-9FFF
                    'bank1 800F-9FFF

                    str_1 = "SRAM 8000-BFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:SRAM(0000-3FFF)"
                    str_3 = SRC_8000(i)
                    Dim lvi1 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))

                    str_1 = "SRAM C000-DFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:SRAM(0000-1FFF)"
                    str_3 = SRC_8000(i)
                    Dim lvi2 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi2))

                ElseIf (i >= 28 AndAlso i <= 31) Then
                    'bank0 8000-9999
                    'bank1 8000-9999
                    str_1 = "SRAM 8000-BFFF"
                    ' SRC_8000 ends at index 30, so this group only ever sees 28 to 30.
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:SRAM(4000-7FFF)"
                    str_3 = SRC_8000(i)
                    Dim lvi1 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))

                    str_1 = "SRAM C000-DFFF"
                    str_2 = "[" & Hex(i).PadLeft(2, "0"c) & "] SELECT:SRAM(4000-5FFF)"
                    str_3 = SRC_8000(i)
                    Dim lvi2 As String() = {str_1, str_2, str_3}

                    ListView_メモリマップ.Items.Add(New ListViewItem(lvi2))

                End If
            End If
        Next
        ' When every counter stayed zero, a single なし row shows that no pattern was found.
        If flg_romOvf = False Then
            Dim lvi1 As String() = {"なし"}

            ListView_メモリマップ.Items.Add(New ListViewItem(lvi1))

        End If

    End Sub

End Class
