''' <summary>
''' Scans the image in Form1.ArDataPCE for byte patterns and lists what it finds in ListView_メモリマップ.
''' On load the list gets three detail columns, and Button1 is disabled unless the image is a whole
''' number of 8 KB (&amp;H2000) banks. Button1_Click finds each &amp;H53 byte followed by a one-bit
''' mask and works out the bank value set just before it. It tallies hits per mask bit and bank,
''' then prints one row per nonzero tally with the bank's label or ROM range. Btn_推測開始_Click walks
''' the image bank by bank and bins the byte two after each &amp;H20 or &amp;H4C by its top three
''' bits, showing the most and second-most frequent 8 KB windows per bank. Both handlers clear the
''' list first, so each run replaces the previous rows.
''' </summary>
Public Class メモリマップ解析

    ''' <summary>
    ''' Column widths are in pixels, and the three columns receive, in order, the three strings of
    ''' each row built by the click handlers.
    ''' </summary>
    Private Sub Form6_Load( _
    ByVal sender As System.Object, _
    ByVal e As System.EventArgs) _
    Handles MyBase.Load

        '表示形式をレポート(詳細)を表形式に設定

        ListView_メモリマップ.View = View.Details

        ' A ListViewItem built from a string array fills the columns left to right, so this order
        ' fixes which column each handler's values appear in.
        With ListView_メモリマップ.Columns
            .Add("Memory Map", 110, HorizontalAlignment.Left)
            .Add("[BANK_No] ROM ADD", 120, HorizontalAlignment.Left)
            .Add("回数", 40, HorizontalAlignment.Left)
        End With

        ' The check is on the raw byte count: &H40000 bytes (32 banks) passes, while an image with
        ' 512 extra bytes leaves Button1 disabled, and this class never re-enables it.
        If Form1.ArDataPCE.Length Mod 8192 <> 0 Then Button1.Enabled = False

    End Sub


    ''' <summary>
    ''' Produces one row per 8 KB bank: the bank's ROM offset range, then the address window that
    ''' the bank's candidate operands point into most often, then the second most often.
    ''' </summary>
    Private Sub Btn_推測開始_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'CPU推測解析したのが
        'BNKごとにしか保管していないので
        'マッピング状況をMPRごとにして表示する
        ListView_メモリマップ.Items.Clear()
        ' Eight counters, one per 0x2000-wide window; index j stands for addresses j*&H2000
        ' through j*&H2000+&H1FFF, matching the labels chosen further down.
        Dim Ar(7) As Integer
        ' Counts 4 KB units of ROM offset; each bank spans two of them, so Add grows by 2 per bank
        ' and supplies the leading hex digits of the row label.
        Dim Add As Integer = 0


        ' Byte offset where the current bank starts in the image; it grows by &H2000 after each
        ' bank, so it always equals i*&H2000 inside the loop.
        Dim Sum実装BNK数 As Integer = 0

        ' The division yields a Double that VB converts to the Integer loop limit; for a
        ' &H40000-byte image the limit is 31, giving 32 rows.
        For i As Integer = 0 To Form1.ArDataPCE.Length / (&H2000) - 1
            Dim Str_ROMADD As String
            Dim Str_BNKNo As String = ""
            Dim Str_BNKNo2 As String = ""
            ' Worked labels: bank 0 gives "$00000-01FFF", bank 1 gives "$02000-03FFF", and bank 8
            ' (Add = 16, Hex "10") gives "$10000-11FFF".
            Str_ROMADD = "$" + Hex(Add).PadLeft(2, "0") + "000-" + Hex(Add + 1).PadLeft(2, "0") + "FFF"
            Add += 2

            ' Reset for every bank so counts never carry from one bank into the next.
            Ar = {0, 0, 0, 0, 0, 0, 0, 0}

            ' Stopping three bytes short keeps k+2 inside the current bank, so a trigger byte in
            ' the last two positions of a bank is never examined.
            For k As Integer = Sum実装BNK数 + 0 To Sum実装BNK数 + &H2000 - 3

                ' A match reads the byte two positions later and bins it by its top three bits;
                ' the eight ranges tile 00 through FF with no gaps.
                If Form1.ArDataPCE(k) = &H20 OrElse Form1.ArDataPCE(k) = &H4C Then
                    If Form1.ArDataPCE(k + 2) >= &H0 AndAlso Form1.ArDataPCE(k + 2) <= &H1F Then
                        Ar(0) += 1
                    ElseIf Form1.ArDataPCE(k + 2) >= &H20 AndAlso Form1.ArDataPCE(k + 2) <= &H3F Then
                        Ar(1) += 1
                    ElseIf Form1.ArDataPCE(k + 2) >= &H40 AndAlso Form1.ArDataPCE(k + 2) <= &H5F Then
                        Ar(2) += 1
                    ElseIf Form1.ArDataPCE(k + 2) >= &H60 AndAlso Form1.ArDataPCE(k + 2) <= &H7F Then
                        Ar(3) += 1
                    ElseIf Form1.ArDataPCE(k + 2) >= &H80 AndAlso Form1.ArDataPCE(k + 2) <= &H9F Then
                        Ar(4) += 1
                    ElseIf Form1.ArDataPCE(k + 2) >= &HA0 AndAlso Form1.ArDataPCE(k + 2) <= &HBF Then
                        Ar(5) += 1
                    ElseIf Form1.ArDataPCE(k + 2) >= &HC0 AndAlso Form1.ArDataPCE(k + 2) <= &HDF Then
                        Ar(6) += 1
                    ElseIf Form1.ArDataPCE(k + 2) >= &HE0 AndAlso Form1.ArDataPCE(k + 2) <= &HFF Then
                        Ar(7) += 1
                    End If

                End If
            Next
            ' Advance to the start of the next bank before the tallies are ranked.
            Sum実装BNK数 += &H2000
            ' Strict > keeps the lowest index on a tie, and a bank with no matches at all ends
            ' with iMAX位置 = 0.
            Dim iMAX値 As Integer = Ar(0)
            Dim iMAX位置 As Integer = 0
            For j As Integer = 1 To 7
                If Ar(j) > iMAX値 Then
                    iMAX値 = Ar(j)
                    iMAX位置 = j
                End If
            Next

            ' These two loops find the runner-up: the largest count strictly below the maximum, at
            ' its first index. Example: Ar = {0,0,12,0,0,0,3,0} gives max at 2 and runner-up at 6.
            Dim iMIN値 As Integer
            Dim iMIN位置 As Integer
            ' Seeds the runner-up with the first bin below the maximum; if every bin equals the
            ' maximum, no seed is set and both stay 0.
            For j As Integer = 0 To 7
                If Ar(j) < iMAX値 Then
                    iMIN値 = Ar(j)
                    iMIN位置 = j
                    Exit For
                End If
            Next
            ' Bins equal to the maximum, including tied ones, are skipped, so the runner-up value
            ' is always below iMAX値; with strict >, later bins holding the same value do not
            ' replace the first.
            For j As Integer = 0 To 7
                If Ar(j) <> iMAX値 Then
                    If Ar(j) > iMIN値 Then
                        iMIN値 = Ar(j)
                        iMIN位置 = j
                    End If
                End If
            Next


            ' Bins 0 and 1 are shown as "?" rather than as a range; bins 2 to 7 map to their 8 KB
            ' window.
            If iMAX位置 = 0 Then
                Str_BNKNo = "?"
            ElseIf iMAX位置 = 1 Then
                Str_BNKNo = "?"
            ElseIf iMAX位置 = 2 Then
                Str_BNKNo = "$4000-5FFF"
            ElseIf iMAX位置 = 3 Then
                Str_BNKNo = "$6000-7FFF"
            ElseIf iMAX位置 = 4 Then
                Str_BNKNo = "$8000-9FFF"
            ElseIf iMAX位置 = 5 Then
                Str_BNKNo = "$A000-BFFF"
            ElseIf iMAX位置 = 6 Then
                Str_BNKNo = "$C000-DFFF"
            ElseIf iMAX位置 = 7 Then
                Str_BNKNo = "$E000-FFFF"
            End If

            ' Same mapping for the runner-up. When only one bin is nonzero, the runner-up is the
            ' first zero bin, so {0,0,12,0,0,0,0,0} gives index 0 and "?".
            If iMIN位置 = 0 Then
                Str_BNKNo2 = "?"
            ElseIf iMIN位置 = 1 Then
                Str_BNKNo2 = "?"
            ElseIf iMIN位置 = 2 Then
                Str_BNKNo2 = "$4000-5FFF"
            ElseIf iMIN位置 = 3 Then
                Str_BNKNo2 = "$6000-7FFF"
            ElseIf iMIN位置 = 4 Then
                Str_BNKNo2 = "$8000-9FFF"
            ElseIf iMIN位置 = 5 Then
                Str_BNKNo2 = "$A000-BFFF"
            ElseIf iMIN位置 = 6 Then
                Str_BNKNo2 = "$C000-DFFF"
            ElseIf iMIN位置 = 7 Then
                Str_BNKNo2 = "$E000-FFFF"
            End If

            ' Row order matches the columns: ROM range, most frequent window, runner-up window.
            ' The third column is headed 回数 but holds a range here.
            Dim sth As String() = {Str_ROMADD, Str_BNKNo, Str_BNKNo2}

            ListView_メモリマップ.Items.Add(New ListViewItem(sth))

        Next
    End Sub


    ''' <summary>
    ''' Counts, for each mask bit and bank number, how often the image sets that bank through one of
    ''' the three shapes described below. Results are listed grouped by mask bit.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ListView_メモリマップ.Items.Clear()


        ' Set by any nonzero tally; if it stays False, a single "なし" row is shown instead.
        Dim 何かメモリマップがある As Boolean = False
        Dim str_MPRNo As String = ""
        Dim str_做位置 As String = ""
        Dim str_回数 As String = ""
        ' Eight tables of 256 counters, indexed by bank number 00-FF. MPR0 collects mask &H01,
        ' MPR1 &H02, and so on, with each later table taking the next higher bit up to MPR7 for
        ' &H80.
        Dim Ar_回数_MPR0(255) As Integer, Ar_回数_MPR1(255) As Integer, Ar_回数_MPR2(255) As Integer, Ar_回数_MPR3(255) As Integer, Ar_回数_MPR4(255) As Integer, Ar_回数_MPR5(255) As Integer, Ar_回数_MPR6(255) As Integer, Ar_回数_MPR7(255) As Integer

        ReDim Ar_回数_MPR0(255), Ar_回数_MPR1(255), Ar_回数_MPR2(255), Ar_回数_MPR3(255), Ar_回数_MPR4(255), Ar_回数_MPR5(255), Ar_回数_MPR6(255), Ar_回数_MPR7(255)


        ' Starting at 8 also keeps the longest backward look (i - 8) at index 0 or above.
        Dim i開始 As Integer = 8 '先頭ヘッダ分飛ばす
        ' Ending at Length - 3 keeps the i + 1 read in range, and the final byte of the image is
        ' never read.
        For i As Integer = i開始 To Form1.ArDataPCE.Length - 3
            ' Only masks with exactly one bit set are counted, so a value such as &H03 or &H00
            ' after &H53 matches no branch, and each hit adds to at most one table.
            If Form1.ArDataPCE(i) = &H53 AndAlso Form1.ArDataPCE(i + 1) = &H1 Then
                ' Three shapes are tried, shortest first. &HA9 nn directly before the hit counts
                ' bank nn. &HA9 nn &H53 xx &H1A counts nn + 1. &HA9 nn &H53 xx &H1A &H53 xx &H1A
                ' counts nn + 2. INC A wraps at 8 bits, so FF + 1 counts bank 00. Once a shorter shape
                ' matches, the longer ones are not checked.
                If Form1.ArDataPCE(i - 2) = &HA9 Then
                    ' The operand byte is used directly as the bank index, which always falls
                    ' within 0 to 255.
                    Ar_回数_MPR0(Form1.ArDataPCE(i - 1)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    ' Example: A9 05 53 04 1A 53 01 fails the first test, because the byte at i -
                    ' 2 is 04, then matches here and counts bank 06 in MPR0.
                    Ar_回数_MPR0((Form1.ArDataPCE(i - 4) + 1) And &HFF) += 1
                ElseIf Form1.ArDataPCE(i - 8) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 6) = &H53 AndAlso
                        Form1.ArDataPCE(i - 4) = &H1A AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    ' Example: A9 FF 53 xx 1A 53 xx 1A 53 01 counts (FF + 2) And FF = bank 01.
                    Ar_回数_MPR0((Form1.ArDataPCE(i - 7) + 2) And &HFF) += 1
                End If
            ElseIf Form1.ArDataPCE(i) = &H53 AndAlso Form1.ArDataPCE(i + 1) = &H2 Then
                ' Same three shapes as the &H01 case, tallied into MPR1 for mask &H02.
                If Form1.ArDataPCE(i - 2) = &HA9 Then
                    Ar_回数_MPR1(Form1.ArDataPCE(i - 1)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR1((Form1.ArDataPCE(i - 4) + 1) And &HFF) += 1
                ElseIf Form1.ArDataPCE(i - 8) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 6) = &H53 AndAlso
                        Form1.ArDataPCE(i - 4) = &H1A AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR1((Form1.ArDataPCE(i - 7) + 2) And &HFF) += 1
                End If
            ElseIf Form1.ArDataPCE(i) = &H53 AndAlso Form1.ArDataPCE(i + 1) = &H4 Then
                ' Mask &H04 goes to MPR2; the tests are identical to those above.
                If Form1.ArDataPCE(i - 2) = &HA9 Then
                    Ar_回数_MPR2(Form1.ArDataPCE(i - 1)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR2((Form1.ArDataPCE(i - 4) + 1) And &HFF) += 1
                ElseIf Form1.ArDataPCE(i - 8) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 6) = &H53 AndAlso
                        Form1.ArDataPCE(i - 4) = &H1A AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR2((Form1.ArDataPCE(i - 7) + 2) And &HFF) += 1
                End If
            ElseIf Form1.ArDataPCE(i) = &H53 AndAlso Form1.ArDataPCE(i + 1) = &H8 Then
                ' Mask &H08 goes to MPR3.
                If Form1.ArDataPCE(i - 2) = &HA9 Then
                    Ar_回数_MPR3(Form1.ArDataPCE(i - 1)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &HA9 AndAlso
                       Form1.ArDataPCE(i - 3) = &H53 AndAlso
                       Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR3((Form1.ArDataPCE(i - 4) + 1) And &HFF) += 1
                ElseIf Form1.ArDataPCE(i - 8) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 6) = &H53 AndAlso
                        Form1.ArDataPCE(i - 4) = &H1A AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR3((Form1.ArDataPCE(i - 7) + 2) And &HFF) += 1
                End If
            ElseIf Form1.ArDataPCE(i) = &H53 AndAlso Form1.ArDataPCE(i + 1) = &H10 Then
                ' Mask &H10 goes to MPR4.
                If Form1.ArDataPCE(i - 2) = &HA9 Then
                    Ar_回数_MPR4(Form1.ArDataPCE(i - 1)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &HA9 AndAlso
                       Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR4((Form1.ArDataPCE(i - 4) + 1) And &HFF) += 1
                ElseIf Form1.ArDataPCE(i - 8) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 6) = &H53 AndAlso
                        Form1.ArDataPCE(i - 4) = &H1A AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR4((Form1.ArDataPCE(i - 7) + 2) And &HFF) += 1
                End If
            ElseIf Form1.ArDataPCE(i) = &H53 AndAlso Form1.ArDataPCE(i + 1) = &H20 Then
                ' Mask &H20 goes to MPR5.
                If Form1.ArDataPCE(i - 2) = &HA9 Then
                    Ar_回数_MPR5(Form1.ArDataPCE(i - 1)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &HA9 AndAlso
                       Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR5((Form1.ArDataPCE(i - 4) + 1) And &HFF) += 1
                ElseIf Form1.ArDataPCE(i - 8) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 6) = &H53 AndAlso
                        Form1.ArDataPCE(i - 4) = &H1A AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR5((Form1.ArDataPCE(i - 7) + 2) And &HFF) += 1
                End If
            ElseIf Form1.ArDataPCE(i) = &H53 AndAlso Form1.ArDataPCE(i + 1) = &H40 Then
                ' Mask &H40 goes to MPR6.
                If Form1.ArDataPCE(i - 2) = &HA9 Then
                    Ar_回数_MPR6(Form1.ArDataPCE(i - 1)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &HA9 AndAlso
                       Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR6((Form1.ArDataPCE(i - 4) + 1) And &HFF) += 1
                ElseIf Form1.ArDataPCE(i - 8) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 6) = &H53 AndAlso
                        Form1.ArDataPCE(i - 4) = &H1A AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR6((Form1.ArDataPCE(i - 7) + 2) And &HFF) += 1
                End If
            ElseIf Form1.ArDataPCE(i) = &H53 AndAlso Form1.ArDataPCE(i + 1) = &H80 Then
                ' Mask &H80 goes to MPR7, the last branch; any other second byte leaves this
                ' position uncounted.
                If Form1.ArDataPCE(i - 2) = &HA9 Then
                    Ar_回数_MPR7(Form1.ArDataPCE(i - 1)) += 1
                ElseIf Form1.ArDataPCE(i - 5) = &HA9 AndAlso
                       Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR7((Form1.ArDataPCE(i - 4) + 1) And &HFF) += 1
                ElseIf Form1.ArDataPCE(i - 8) = &HA9 AndAlso
                        Form1.ArDataPCE(i - 6) = &H53 AndAlso
                        Form1.ArDataPCE(i - 4) = &H1A AndAlso
                        Form1.ArDataPCE(i - 3) = &H53 AndAlso
                        Form1.ArDataPCE(i - 1) = &H1A Then
                    Ar_回数_MPR7((Form1.ArDataPCE(i - 7) + 2) And &HFF) += 1
                End If
            End If
        Next


        ' Comparing an Integer with Nothing compares it with 0, so only banks with at least one
        ' hit produce a row. Rows come out in ascending bank order within each table, and tables
        ' run from MPR0 to MPR7.
        For i As Integer = 0 To 255
            If Ar_回数_MPR0(i) <> Nothing Then
                何かメモリマップがある = True
                str_MPRNo = "[MPR0] 0000-1FFF"
                ' Banks FF, FC-FE, F8-FB and F7 get fixed text labels; every other bank is
                ' labelled by its ROM offset range.
                If i = &HFF Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (I/O)"
                ElseIf i >= &HFC AndAlso i <= &HFE Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (?)"
                ElseIf i >= &HF8 AndAlso i <= &HFB Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (WORK RAM)"
                ElseIf i = &HF7 Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (BACKUP RAM)"
                Else
                    ' Bank i covers ROM offsets i*&H2000 onward, written as two 4 KB units.
                    ' Example: bank 05 gives "[05] 0A000-0BFFF", and bank 80 gives "[80]
                    ' 100000-101FFF", where the hex part grows past two digits.
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] " + Hex(i * 2).PadLeft(2, "0") + "000-" + Hex(i * 2 + 1).PadLeft(2, "0") + "FFF"
                End If
                ' The Integer count is converted to its decimal string for the third column.
                str_回数 = Ar_回数_MPR0(i)
                Dim da As String() = {str_MPRNo, str_做位置, str_回数}
                ListView_メモリマップ.Items.Add(New ListViewItem(da))
            End If
        Next

        ' Same labelling as the MPR0 loop, with the CPU window text of MPR1.
        For i As Integer = 0 To 255
            If Ar_回数_MPR1(i) <> Nothing Then
                何かメモリマップがある = True
                str_MPRNo = "[MPR1] 2000-3FFF"
                If i = &HFF Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (I/O)"
                ElseIf i >= &HFC AndAlso i <= &HFE Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (?)"
                ElseIf i >= &HF8 AndAlso i <= &HFB Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (WORK RAM)"
                ElseIf i = &HF7 Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (BACKUP RAM)"
                Else
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] " + Hex(i * 2).PadLeft(2, "0") + "000-" + Hex(i * 2 + 1).PadLeft(2, "0") + "FFF"
                End If
                str_回数 = Ar_回数_MPR1(i)
                Dim da As String() = {str_MPRNo, str_做位置, str_回数}
                ListView_メモリマップ.Items.Add(New ListViewItem(da))
            End If
        Next

        ' Same labelling with the CPU window text of MPR2.
        For i As Integer = 0 To 255
            If Ar_回数_MPR2(i) <> Nothing Then
                何かメモリマップがある = True
                str_MPRNo = "[MPR2] 4000-5FFF"
                If i = &HFF Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (I/O)"
                ElseIf i >= &HFC AndAlso i <= &HFE Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (?)"
                ElseIf i >= &HF8 AndAlso i <= &HFB Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (WORK RAM)"
                ElseIf i = &HF7 Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (BACKUP RAM)"
                Else
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] " + Hex(i * 2).PadLeft(2, "0") + "000-" + Hex(i * 2 + 1).PadLeft(2, "0") + "FFF"
                End If
                str_回数 = Ar_回数_MPR2(i)
                Dim da As String() = {str_MPRNo, str_做位置, str_回数}
                ListView_メモリマップ.Items.Add(New ListViewItem(da))
            End If
        Next

        ' Same labelling with the CPU window text of MPR3.
        For i As Integer = 0 To 255
            If Ar_回数_MPR3(i) <> Nothing Then
                何かメモリマップがある = True
                str_MPRNo = "[MPR3] 6000-7FFF"
                If i = &HFF Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (I/O)"
                ElseIf i >= &HFC AndAlso i <= &HFE Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (?)"
                ElseIf i >= &HF8 AndAlso i <= &HFB Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (WORK RAM)"
                ElseIf i = &HF7 Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (BACKUP RAM)"
                Else
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] " + Hex(i * 2).PadLeft(2, "0") + "000-" + Hex(i * 2 + 1).PadLeft(2, "0") + "FFF"
                End If
                str_回数 = Ar_回数_MPR3(i)
                Dim da As String() = {str_MPRNo, str_做位置, str_回数}
                ListView_メモリマップ.Items.Add(New ListViewItem(da))
            End If
        Next

        ' Same labelling with the CPU window text of MPR4.
        For i As Integer = 0 To 255
            If Ar_回数_MPR4(i) <> Nothing Then
                何かメモリマップがある = True
                str_MPRNo = "[MPR4] 8000-9FFF"
                If i = &HFF Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (I/O)"
                ElseIf i >= &HFC AndAlso i <= &HFE Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (?)"
                ElseIf i >= &HF8 AndAlso i <= &HFB Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (WORK RAM)"
                ElseIf i = &HF7 Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (BACKUP RAM)"
                Else
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] " + Hex(i * 2).PadLeft(2, "0") + "000-" + Hex(i * 2 + 1).PadLeft(2, "0") + "FFF"
                End If
                str_回数 = Ar_回数_MPR4(i)
                Dim da As String() = {str_MPRNo, str_做位置, str_回数}
                ListView_メモリマップ.Items.Add(New ListViewItem(da))
            End If
        Next

        ' Same labelling with the CPU window text of MPR5.
        For i As Integer = 0 To 255
            If Ar_回数_MPR5(i) <> Nothing Then
                何かメモリマップがある = True
                str_MPRNo = "[MPR5] A000-BFFF"
                If i = &HFF Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (I/O)"
                ElseIf i >= &HFC AndAlso i <= &HFE Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (?)"
                ElseIf i >= &HF8 AndAlso i <= &HFB Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (WORK RAM)"
                ElseIf i = &HF7 Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (BACKUP RAM)"
                Else
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] " + Hex(i * 2).PadLeft(2, "0") + "000-" + Hex(i * 2 + 1).PadLeft(2, "0") + "FFF"
                End If
                str_回数 = Ar_回数_MPR5(i)
                Dim da As String() = {str_MPRNo, str_做位置, str_回数}
                ListView_メモリマップ.Items.Add(New ListViewItem(da))
            End If
        Next

        ' Same labelling with the CPU window text of MPR6.
        For i As Integer = 0 To 255
            If Ar_回数_MPR6(i) <> Nothing Then
                何かメモリマップがある = True
                str_MPRNo = "[MPR6] C000-DFFF"
                If i = &HFF Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (I/O)"
                ElseIf i >= &HFC AndAlso i <= &HFE Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (?)"
                ElseIf i >= &HF8 AndAlso i <= &HFB Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (WORK RAM)"
                ElseIf i = &HF7 Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (BACKUP RAM)"
                Else
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] " + Hex(i * 2).PadLeft(2, "0") + "000-" + Hex(i * 2 + 1).PadLeft(2, "0") + "FFF"
                End If
                str_回数 = Ar_回数_MPR6(i)
                Dim da As String() = {str_MPRNo, str_做位置, str_回数}
                ListView_メモリマップ.Items.Add(New ListViewItem(da))
            End If
        Next

        ' Same labelling with the CPU window text of MPR7, the last table listed.
        For i As Integer = 0 To 255
            If Ar_回数_MPR7(i) <> Nothing Then
                何かメモリマップがある = True
                str_MPRNo = "[MPR7] E000-FFFF"
                If i = &HFF Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (I/O)"
                ElseIf i >= &HFC AndAlso i <= &HFE Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (?)"
                ElseIf i >= &HF8 AndAlso i <= &HFB Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (WORK RAM)"
                ElseIf i = &HF7 Then
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] (BACKUP RAM)"
                Else
                    str_做位置 = "[" + Hex(i).PadLeft(2, "0") + "] " + Hex(i * 2).PadLeft(2, "0") + "000-" + Hex(i * 2 + 1).PadLeft(2, "0") + "FFF"
                End If
                str_回数 = Ar_回数_MPR7(i)
                Dim da As String() = {str_MPRNo, str_做位置, str_回数}
                ListView_メモリマップ.Items.Add(New ListViewItem(da))
            End If
        Next

        ' Reached with the flag still False only when all 2048 counters are zero, including when
        ' the image is too short for the scan loop to run.
        If 何かメモリマップがある = False Then
            ' A one-element array fills only the first column, leaving the other two empty.
            Dim da As String() = {"なし"}
            ListView_メモリマップ.Items.Add(New ListViewItem(da))
        End If

    End Sub

End Class
