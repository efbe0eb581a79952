''' <summary>
''' Estimates which ROM and SRAM banks a Game Boy image selects, by scanning the shared byte array
''' Form1.ArDataPCE and showing tallies in a three-column ListView. The Load handler builds the
''' columns and enables Button1 only for images that are a whole number of 16K banks and larger than
''' 0xC000 bytes. Button1_Click picks a pattern set from Form1.MAP_chip and Form1.SRAM_size, counts
''' bank numbers stored into mapper register ranges, and adds one row per nonzero counter.
''' Btn_推測開始_Click instead splits the image into 8K or 16K chunks and reports, per chunk, the
''' address ranges its jump operands hit most and second most. Both handlers clear the list first,
''' so results never pile up across clicks.
''' </summary>
Public Class メモリマップ解析

    ''' <summary>
    ''' Runs before either analysis, so the column layout and the Button1 gate are fixed by the
    ''' image loaded when the form opens.
    ''' </summary>
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '項目の追加
        ListView_メモリマップ.View = View.Details
        ' Every row added later supplies strings in this column order: region or chunk, bank or
        ' target range, count; the "なし" rows fill only the first column.
        Me.ListView_メモリマップ.Columns.Add("Memory Map", 120, HorizontalAlignment.Left)
        Me.ListView_メモリマップ.Columns.Add("[BANK_No] ROM ADD", 120, HorizontalAlignment.Left)
        Me.ListView_メモリマップ.Columns.Add("回数", 40, HorizontalAlignment.Left)

        ' Button1 needs whole 16K banks and more than three of them: a 0x10000-byte image passes,
        ' while 0xC000 (too small) and 0x10800 (not a multiple of 0x4000) disable it.
        If Form1.ArDataPCE.Length Mod &H4000 <> 0 OrElse Form1.ArDataPCE.Length <= &HC000 Then
            Button1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Heuristic per-chunk view: for each chunk it tallies the high byte of the address operand
    ''' that follows certain opcodes, then names the busiest target range and the runner-up.
    ''' </summary>
    Private Sub Btn_推測開始_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '解析処理####################################################################################
        Dim cnt1 As Integer '0で初期化
        Dim cnt2 As Integer
        Dim cnt3 As Integer
        Dim cnt4 As Integer


        ' BeginUpdate here and EndUpdate at the end suspend list redraw during the scan; DoEvents
        ' lets the "解析中" label paint before the long loop starts.
        Me.ListView_メモリマップ.BeginUpdate()
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Minimum = 0
        ' Maximum is the whole image length and each scanned byte advances the bar by one step, so
        ' the bar tracks position in the file.
        Me.ProgressBar1.Maximum = Form1.ArDataPCE.Length
        Me.Label_コメント.Text = "解析中・・・"
        Application.DoEvents()


        Dim str_result(2) As String

        Dim str1 As String
        Dim str2 As String
        Dim str3 As String

        '出力用の文字列初期化
        ListView_メモリマップ.Items.Clear()

        '解析処理####################################################################################

        '結果格納
        Dim ResultArray8k(7) As Integer
        ' Counts file offset in 0x1000 units for the chunk label: it grows by 2 per 8K chunk and
        ' by 4 per 16K chunk.
        Dim cnt6 As Integer = 0 'バンク番号のカウント用

        '回数を数える
        Dim ResultArray16k_1() As Integer

        Dim result_max8k As Integer
        Dim num_max8k As Integer

        Dim result_min2k As Integer
        Dim num_min2k As Integer

        Dim str_bank16k_1 As String

        ' Chunk size follows the image length: 0x6000 bytes (not a multiple of 0x4000) gives three
        ' 8K chunks, while 0x8000 bytes gives two 16K chunks.
        If Form1.ArDataPCE.Length Mod &H4000 <> 0 Then

            ' Integer division, so bytes past the last whole 8K boundary are never scanned.
            For cnt3 = 0 To (Form1.ArDataPCE.Length \ &H2000) - 1

                str1 = ""
                str2 = ""

                ' Label is a file offset range; for the fourth chunk cnt6 is 6, giving
                ' "$06000-07FFF".
                str3 = "$" + Hex(cnt6).PadLeft(2, "0"c) + "000-" + Hex(cnt6 + 1).PadLeft(2, "0"c) + "FFF"
                cnt6 = cnt6 + 2

                ' Counters are recreated for every chunk, so each row reflects only that chunk's
                ' bytes.
                ResultArray8k = New Integer(7) {}


                'forの中で上位を判定する

                For cnt2 = cnt1 To cnt1 + &H2000 - 3
                    'ROMの外部アドレス空間 4000-7FFF にジャンプしているものを抽出する
                    If Form1.ArDataPCE(cnt2) = &HC2 OrElse Form1.ArDataPCE(cnt2) = &HC3 OrElse Form1.ArDataPCE(cnt2) = &HC4 _
                     OrElse Form1.ArDataPCE(cnt2) = &HCA OrElse Form1.ArDataPCE(cnt2) = &HCC OrElse Form1.ArDataPCE(cnt2) = &HCD _
                     OrElse Form1.ArDataPCE(cnt2) = &HD2 OrElse Form1.ArDataPCE(cnt2) = &HD4 _
                     OrElse Form1.ArDataPCE(cnt2) = &HDA OrElse Form1.ArDataPCE(cnt2) = &HDC _
                     OrElse Form1.ArDataPCE(cnt2) = &HE2 OrElse Form1.ArDataPCE(cnt2) = &HE4 _
                     OrElse Form1.ArDataPCE(cnt2) = &HEA OrElse Form1.ArDataPCE(cnt2) = &HEC _
                     OrElse Form1.ArDataPCE(cnt2) = &HF2 OrElse Form1.ArDataPCE(cnt2) = &HF4 _
                     OrElse Form1.ArDataPCE(cnt2) = &HFA OrElse Form1.ArDataPCE(cnt2) = &HFC Then

                        ' Each matched opcode is read as followed by a little-endian 16-bit
                        ' address, so cnt2 + 2 is its high byte; the inner loop stops three bytes
                        ' before the chunk end to keep that read inside the chunk. The high byte
                        ' picks one of eight 8K buckets, e.g. operand 0x4123 has high byte 0x41
                        ' and lands in bucket 2 ($4000-5FFF).
                        If Form1.ArDataPCE(cnt2 + 2) >= &H0 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H1F Then

                            ResultArray8k(0) = ResultArray8k(0) + 1

                        ElseIf Form1.ArDataPCE(cnt2 + 2) >= &H20 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H3F Then

                            ResultArray8k(1) = ResultArray8k(1) + 1

                        ElseIf Form1.ArDataPCE(cnt2 + 2) >= &H40 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H5F Then

                            ResultArray8k(2) = ResultArray8k(2) + 1

                        ElseIf Form1.ArDataPCE(cnt2 + 2) >= &H60 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H7F Then

                            ResultArray8k(3) = ResultArray8k(3) + 1

                        ElseIf Form1.ArDataPCE(cnt2 + 2) >= &H80 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H9F Then

                            ResultArray8k(4) = ResultArray8k(4) + 1

                        ElseIf Form1.ArDataPCE(cnt2 + 2) >= &HA0 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &HBF Then

                            ResultArray8k(5) = ResultArray8k(5) + 1

                        ElseIf Form1.ArDataPCE(cnt2 + 2) >= &HC0 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &HDF Then

                            ResultArray8k(6) = ResultArray8k(6) + 1

                        ElseIf Form1.ArDataPCE(cnt2 + 2) >= &HE0 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &HFF Then

                            ResultArray8k(7) = ResultArray8k(7) + 1

                        End If

                    End If

                    ProgressBar1.Step = 1
                    ProgressBar1.PerformStep()

                Next
                ' cnt1 is never reset inside the handler; it starts at 0 on each click because it
                ' is a local, and this step moves it to the next chunk start.
                cnt1 = cnt1 + &H2000 '次へ

                '最大数を見つける
                result_max8k = ResultArray8k(0)
                ' Strict ">" means ties keep the lower bucket, and a chunk with no hits reports
                ' bucket 0.
                num_max8k = 0

                For cnt4 = 1 To 7
                    If ResultArray8k(cnt4) > result_max8k Then
                        result_max8k = ResultArray8k(cnt4)
                        num_max8k = cnt4
                    End If
                Next cnt4

                '最小数を見つける
                For cnt4 = 0 To 7
                    ' Seeds the runner-up with the first bucket below the maximum. If all buckets
                    ' equal the maximum, nothing is assigned and num_min2k keeps the previous
                    ' chunk's value (0 for the first chunk).
                    If ResultArray8k(cnt4) < result_max8k Then
                        result_min2k = ResultArray8k(cnt4)
                        num_min2k = cnt4
                        Exit For
                    End If
                Next cnt4

                For cnt4 = 0 To 7
                    ' Raises the seed to the largest count that differs from the maximum, so the
                    ' third column holds the second-busiest bucket: counts [5,3,7,1,0,0,0,0] give
                    ' maximum bucket 2 and runner-up bucket 0.
                    If (ResultArray8k(cnt4) <> result_max8k) AndAlso (ResultArray8k(cnt4) > result_min2k) Then
                        result_min2k = ResultArray8k(cnt4)
                        num_min2k = cnt4
                    End If
                Next cnt4

                '最大数を見つける####

                If num_max8k = 0 Then  '$0000-1FFF bank0?
                    ' Only buckets 0-3 get an address label; buckets 4-7 are shown as "?".
                    str1 = "$0000-1FFF"
                ElseIf num_max8k = 1 Then  '$2000-3FFF bank1?
                    str1 = "$2000-3FFF"
                ElseIf num_max8k = 2 Then  '$4000-5FFF bank2?
                    str1 = "$4000-5FFF"
                ElseIf num_max8k = 3 Then  '$6000-7FFF bank3?
                    str1 = "$6000-7FFF"
                ElseIf num_max8k = 4 Then  '$8000-9FFF bank4?
                    str1 = "?"
                ElseIf num_max8k = 5 Then  '$A000-BFFF bank5?
                    str1 = "?"
                ElseIf num_max8k = 6 Then  '$C000-DFFF bank6?
                    str1 = "?"
                ElseIf num_max8k = 7 Then  '$E000-FFFF bank7?
                    str1 = "?"
                End If

                '最小数を見つける####

                If num_min2k = 0 Then  '$0000-1FFF bank0?
                    str2 = "$0000-1FFF"
                ElseIf num_min2k = 1 Then  '$2000-3FFF bank1?
                    str2 = "$2000-3FFF"
                ElseIf num_min2k = 2 Then  '$4000-5FFF bank2?
                    str2 = "$4000-5FFF"
                ElseIf num_min2k = 3 Then  '$6000-7FFF bank3?
                    str2 = "$6000-7FFF"
                ElseIf num_min2k = 4 Then  '$8000-9FFF bank4?
                    str2 = "?"
                ElseIf num_min2k = 5 Then  '$A000-BFFF bank5?
                    str2 = "?"
                ElseIf num_min2k = 6 Then  '$C000-DFFF bank6?
                    str2 = "?"
                ElseIf num_min2k = 7 Then  '$E000-FFFF bank7?
                    str2 = "?"
                End If

                ' One row per chunk: file offset range, busiest target range, runner-up target
                ' range.
                str_result(0) = str3
                str_result(1) = str1
                str_result(2) = str2

                ListView_メモリマップ.Items.Add(New ListViewItem(str_result))
            Next cnt3

        Else
            'forの中で上位を判定する

            For cnt3 = 0 To (Form1.ArDataPCE.Length / &H4000) - 1

                str1 = ""
                str2 = ""

                ' Second chunk gives cnt6 = 4 and the label "$04000-07FFF".
                str_bank16k_1 = "$" + Hex(cnt6).PadLeft(2, "0"c) + "000-" + Hex(cnt6 + 3).PadLeft(2, "0"c) + "FFF"
                cnt6 = cnt6 + 4

                ' Only two buckets here: high bytes 0x00-0x3F and 0x40-0x7F.
                ResultArray16k_1 = New Integer(1) {}

                ' Stops three bytes before the 16K chunk end so the cnt2 + 2 read stays inside the
                ' chunk.
                For cnt2 = cnt1 To cnt1 + &H4000 - 3
                    'ROMの外部アドレス空間 4000-7FFF にジャンプしているものを抽出する
                    If Form1.ArDataPCE(cnt2) = &HC2 OrElse Form1.ArDataPCE(cnt2) = &HC3 OrElse Form1.ArDataPCE(cnt2) = &HC4 _
                     OrElse Form1.ArDataPCE(cnt2) = &HCA OrElse Form1.ArDataPCE(cnt2) = &HCC OrElse Form1.ArDataPCE(cnt2) = &HCD _
                     OrElse Form1.ArDataPCE(cnt2) = &HD2 OrElse Form1.ArDataPCE(cnt2) = &HD4 _
                     OrElse Form1.ArDataPCE(cnt2) = &HDA OrElse Form1.ArDataPCE(cnt2) = &HDC _
                     OrElse Form1.ArDataPCE(cnt2) = &HE2 OrElse Form1.ArDataPCE(cnt2) = &HE4 _
                     OrElse Form1.ArDataPCE(cnt2) = &HEA OrElse Form1.ArDataPCE(cnt2) = &HEC _
                     OrElse Form1.ArDataPCE(cnt2) = &HF2 OrElse Form1.ArDataPCE(cnt2) = &HF4 _
                     OrElse Form1.ArDataPCE(cnt2) = &HFA OrElse Form1.ArDataPCE(cnt2) = &HFC Then

                        ' Operands with a high byte of 0x80 or above are not counted in 16K mode.
                        If Form1.ArDataPCE(cnt2 + 2) >= &H0 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H3F Then

                            ResultArray16k_1(0) = ResultArray16k_1(0) + 1

                        ElseIf Form1.ArDataPCE(cnt2 + 2) >= &H40 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H7F Then

                            ResultArray16k_1(1) = ResultArray16k_1(1) + 1
                        End If

                    End If

                    ProgressBar1.Step = 1
                    ProgressBar1.PerformStep()

                Next
                cnt1 = cnt1 + &H4000 '次へ

                '最大数を見つける
                result_max8k = ResultArray16k_1(0)
                num_max8k = 0

                ' With two buckets this is one comparison; a tie keeps bucket 0.
                For cnt4 = 1 To 1
                    If ResultArray16k_1(cnt4) > result_max8k Then
                        result_max8k = ResultArray16k_1(cnt4)
                        num_max8k = cnt4
                    End If
                Next cnt4

                '最小数を見つける
                For cnt4 = 0 To 1
                    ' Same runner-up rule as the 8K path; with equal counts num_min2k carries over
                    ' from the previous chunk.
                    If ResultArray16k_1(cnt4) < result_max8k Then
                        result_min2k = ResultArray16k_1(cnt4)
                        num_min2k = cnt4
                        Exit For
                    End If
                Next cnt4

                For cnt4 = 0 To 1
                    If (ResultArray16k_1(cnt4) <> result_max8k) AndAlso (ResultArray16k_1(cnt4) > result_min2k) Then
                        result_min2k = ResultArray16k_1(cnt4)
                        num_min2k = cnt4
                    End If
                Next cnt4

                '最大数を見つける####

                If num_max8k = 0 Then
                    ' Bucket 0 covers targets $0000-3FFF and bucket 1 covers $4000-7FFF.
                    str1 = "$0000-3FFF"
                ElseIf num_max8k = 1 Then
                    str1 = "$4000-7FFF"
                ElseIf num_max8k = 2 Then
                    str1 = "?"
                ElseIf num_max8k = 3 Then
                    str1 = "?"
                End If

                '最小数を見つける####

                If num_min2k = 0 Then
                    str2 = "$0000-3FFF"
                ElseIf num_min2k = 1 Then
                    str2 = "$4000-7FFF"
                ElseIf num_min2k = 2 Then
                    str2 = "?"
                ElseIf num_min2k = 3 Then
                    str2 = "?"
                End If

                str_result(0) = str_bank16k_1
                str_result(1) = str1
                str_result(2) = str2

                ListView_メモリマップ.Items.Add(New ListViewItem(str_result))

            Next cnt3

        End If


        ' Pairs with BeginUpdate so the list redraws once with all rows.
        Me.ListView_メモリマップ.EndUpdate()

        ' Clears the status text and progress bar so the form looks idle again.
        Me.Label_コメント.Text = ""
        Me.ProgressBar1.Value = 0
    End Sub

    ''' <summary>
    ''' Mapper-aware bank survey: finds 8-bit values stored into the ROM bank register range
    ''' 0x2000-0x3FFF and the 0x4000-0x5FFF range, counts each stored value, and lists every value
    ''' seen with its count.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '解析処理####################################################################################
        ListView_メモリマップ.Items.Clear()

        Dim cnt1 As Integer '0で初期化
        Dim cnt2 As Integer

        ' Set by every branch that adds a result row; if it stays False, a single "なし" row is
        ' shown.
        Dim jmp_out_flag As Boolean = False

        Dim max_bank1 As String = ""
        Dim max_bank2 As String = ""
        Dim max_bank_num As String = ""

        ' Number of 16K ROM banks; Button1 is enabled only for exact multiples of 0x4000, so the
        ' division is exact, e.g. 0x80000 bytes gives 32 banks.
        Dim ROM_bank_size As Integer = Form1.ArDataPCE.Length / &H4000  '16kのbank数の計算
        Dim SRAM_bank_size As Integer
        If Form1.SRAM_size = 0 Then
            SRAM_bank_size = 0
        Else
            ' For example, SRAM_size 32 gives 4 banks of 8K; 2K still takes one bank.
            SRAM_bank_size = Math.Ceiling(Form1.SRAM_size / 8) '8kのbank数の計算
        End If

        '結果格納
        Dim count8k(&H1F) As Integer
        ' Counter arrays are indexed directly by the stored bank value after masking or range
        ' checks; count2k_SRAM is empty when there is no SRAM, and every SRAM branch first checks
        ' SRAM_size.
        Dim count4k(3) As Integer
        count8k = New Integer(31) {}
        count4k = New Integer(3) {}
        Dim count2k_16kROM(ROM_bank_size - 1) As Integer
        count2k_16kROM = New Integer(ROM_bank_size - 1) {}
        Dim count2k_SRAM(SRAM_bank_size - 1) As Integer
        count2k_SRAM = New Integer(SRAM_bank_size - 1) {}
        ' 256 counters because MBC5 stores into 0x2000-0x2FFF are counted by the full byte value.
        Dim count1k_32kROM(&HFF) As Integer
        count1k_32kROM = New Integer(255) {}
        Dim count2k_MBC5(1) As Integer
        count2k_MBC5 = New Integer(1) {}

        '8k####
        If ROM_bank_size <= 4 Then '簡素すぎる場合は抜ける 1 or 2
            ' With the Load gate, only a 64K image (4 banks) reaches this: one "なし" row and an
            ' early return.
            Dim str_result4(0) As String

            Dim str1 As String

            str1 = "なし"

            str_result4(0) = str1


            ListView_メモリマップ.Items.Add(New ListViewItem(str_result4))

            Exit Sub
        End If

        'SRAM x=address
        '[LD ($xxxx),A] EA xxxx 234 (8)
        '[LDIR] ED B0 237 176
        '[LD ($FF00+xx),A] E0 xx 234 (8)
        '[LD ($FF00+C),A]  E2 226 
        'SRAM
        If Form1.MAP_chip = "MBC1" AndAlso Form1.SRAM_size <> 32 Then
            '自前エントリポイントから解析÷F0xx,0000

            Dim str_result1(2) As String
            ' MBC1 path, taken unless SRAM_size is 32; MBC1 with SRAM_size 32 falls through to the
            ' general path below.
            Dim str_result2(2) As String
            Dim byte2 As String
            Dim byte3 As String

            ' Starts at 5 because the two-store pattern reads back to cnt2 - 5, and ends where cnt2 + 2,
            ' the store's high address byte, is the last byte.
            For cnt2 = 5 To Form1.ArDataPCE.Length - 3

                'ROM 0000-3fff 0000-1FFF
                'ROM 0000-3fff 2000-3FFF

                If Form1.ArDataPCE(cnt2) = &HEA AndAlso Form1.ArDataPCE(cnt2 + 2) >= &H20 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H3F Then

                    ' Matches "3E nn EA lo hi", i.e. LD A,nn then LD (hhll),A with hh in
                    ' 0x20-0x3F. The value is masked to 0-31, so "3E 05 EA 00 20" adds one to
                    ' count8k(5).
                    If Form1.ArDataPCE(cnt2 - 2) = &H3E AndAlso (Form1.ArDataPCE(cnt2 - 1) And &H1F) <= &H1F Then
                        count8k((Form1.ArDataPCE(cnt2 - 1)) And &H1F) = count8k((Form1.ArDataPCE(cnt2 - 1)) And &H1F) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 5) = &H3E AndAlso Form1.ArDataPCE(cnt2 - 3) = &HEA AndAlso (Form1.ArDataPCE(cnt2 - 4) And &H1F) <= &H1F Then
                        ' Matches one value stored twice, "3E nn EA xx xx EA lo hi", with the
                        ' current store as the second EA; "3E 03 EA 00 60 EA 00 20" counts bank 3.
                        count8k((Form1.ArDataPCE(cnt2 - 4)) And &H1F) = count8k((Form1.ArDataPCE(cnt2 - 4)) And &H1F) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 1) = &HAF Then
                        ' AF (XOR A) just before the store means A is zero, so it is counted as
                        ' bank 0.
                        count8k(0) = count8k(0) + 1
                    End If

                ElseIf Form1.ArDataPCE(cnt2) = &HEA AndAlso Form1.ArDataPCE(cnt2 + 2) >= &H40 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H5F Then

                    ' Stores into 0x4000-0x5FFF are tallied separately, using only the low two
                    ' bits of the value (0-3).
                    If Form1.ArDataPCE(cnt2 - 2) = &H3E AndAlso (Form1.ArDataPCE(cnt2 - 1) And &H3) <= &H3 Then
                        count4k((Form1.ArDataPCE(cnt2 - 1)) And &H3) = count4k((Form1.ArDataPCE(cnt2 - 1)) And &H3) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 5) = &H3E AndAlso Form1.ArDataPCE(cnt2 - 3) = &HEA AndAlso (Form1.ArDataPCE(cnt2 - 4) And &H3) <= &H3 Then
                        count4k((Form1.ArDataPCE(cnt2 - 4)) And &H3) = count4k((Form1.ArDataPCE(cnt2 - 4)) And &H3) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 1) = &HAF Then
                        count4k(0) = count4k(0) + 1
                    End If

                End If
            Next

            '####判定####

            For cnt1 = 0 To 31

                ' Only values actually seen produce rows; "(1)" marks values stored into
                ' 0x2000-0x3FFF.
                If count8k(cnt1) <> 0 Then
                    jmp_out_flag = True  '"なし"を出力するか判定する

                    byte2 = "ROM  4000-7FFF(1)"

                    ' Bank number as two hex digits, e.g. value 10 gives "[0A] ".
                    byte3 = "[" & Hex(cnt1).PadLeft(2, "0"c) & "] "

                    max_bank_num = CStr(count8k(cnt1))
                    str_result1(0) = byte2
                    str_result1(1) = byte3
                    str_result1(2) = max_bank_num

                    ListView_メモリマップ.Items.Add(New ListViewItem(str_result1))

                End If

            Next

            ' "(2)" rows list the 0x4000-0x5FFF values counted in count4k.
            For cnt1 = 0 To 3

                If count4k(cnt1) <> 0 Then

                    jmp_out_flag = True  '"なし"を出力するか判定する

                    byte2 = "ROM  4000-7FFF(2)"

                    byte3 = "[" & Hex(cnt1).PadLeft(2, "0"c) & "] "

                    max_bank_num = CStr(count4k(cnt1))
                    str_result2(0) = byte2
                    str_result2(1) = byte3
                    str_result2(2) = max_bank_num

                    ListView_メモリマップ.Items.Add(New ListViewItem(str_result2))
                End If

            Next

            ' No pattern matched anywhere, so the list shows only "なし".
            If jmp_out_flag = False Then
                Dim str_result3(0) As String
                Dim str3 As String = "なし"

                str_result3(0) = str3

                ListView_メモリマップ.Items.Add(New ListViewItem(str_result3))
            End If

        ElseIf Form1.MAP_chip = "MBC5" Then

            'bank1
            'ROM 0000-3fff 0000-1FFF $0000-1FFF
            'ROM 0000-3fff 2000-3FFF
            'bank2
            'ROM 0000-3fff 0000-1FFF
            'ROM 0000-3fff 2000-3FFF

            Dim str_result1(2) As String
            ' MBC5 path: each store is checked against three separate address ranges, each with
            ' its own counter array.
            Dim str_result2(2) As String
            Dim str_result3(2) As String
            Dim byte2 As String
            Dim byte3 As String

            'bank1
            For cnt2 = 5 To Form1.ArDataPCE.Length - 3

                ' Stores into 0x2000-0x2FFF are counted by the whole byte with no mask, so any
                ' value 0x00-0xFF is a valid index into count1k_32kROM.
                If Form1.ArDataPCE(cnt2) = &HEA AndAlso Form1.ArDataPCE(cnt2 + 2) >= &H20 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H2F Then

                    If Form1.ArDataPCE(cnt2 - 2) = &H3E AndAlso (Form1.ArDataPCE(cnt2 - 1)) <= &HFF Then
                        count1k_32kROM((Form1.ArDataPCE(cnt2 - 1))) = count1k_32kROM((Form1.ArDataPCE(cnt2 - 1))) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 5) = &H3E AndAlso Form1.ArDataPCE(cnt2 - 3) = &HEA AndAlso (Form1.ArDataPCE(cnt2 - 4)) <= &HFF Then
                        count1k_32kROM((Form1.ArDataPCE(cnt2 - 4))) = count1k_32kROM((Form1.ArDataPCE(cnt2 - 4))) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 1) = &HAF Then
                        count1k_32kROM(0) = count1k_32kROM(0) + 1
                    End If

                ElseIf Form1.ArDataPCE(cnt2) = &HEA AndAlso Form1.ArDataPCE(cnt2 + 2) >= &H30 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H3F Then

                    ' Stores into 0x3000-0x3FFF keep only bit 0 of the value, counted in
                    ' count2k_MBC5.
                    If Form1.ArDataPCE(cnt2 - 2) = &H3E AndAlso (Form1.ArDataPCE(cnt2 - 1) And &H1) <= &H1 Then
                        count2k_MBC5((Form1.ArDataPCE(cnt2 - 1)) And &H1) = count2k_MBC5((Form1.ArDataPCE(cnt2 - 1)) And &H1) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 5) = &H3E AndAlso Form1.ArDataPCE(cnt2 - 3) = &HEA AndAlso (Form1.ArDataPCE(cnt2 - 4) And &H1) <= &H1 Then
                        count2k_MBC5((Form1.ArDataPCE(cnt2 - 4)) And &H1) = count2k_MBC5((Form1.ArDataPCE(cnt2 - 4)) And &H1) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 1) = &HAF Then
                        count2k_MBC5(0) = count2k_MBC5(0) + 1
                    End If
                End If

                'bank2
                If Form1.SRAM_size <> 0 AndAlso Form1.ArDataPCE(cnt2) = &HEA AndAlso Form1.ArDataPCE(cnt2 + 2) >= &H40 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H5F Then

                    ' SRAM bank stores into 0x4000-0x5FFF: the low two bits must not exceed
                    ' SRAM_bank_size - 1, which keeps the index inside count2k_SRAM. With
                    ' SRAM_size 8 (one bank), "3E 04 EA 00 40" counts bank 0, since 4 And 3 is 0.
                    If Form1.ArDataPCE(cnt2 - 2) = &H3E AndAlso (Form1.ArDataPCE(cnt2 - 1) And &H3) <= (SRAM_bank_size - 1) Then
                        count2k_SRAM((Form1.ArDataPCE(cnt2 - 1)) And &H3) = count2k_SRAM((Form1.ArDataPCE(cnt2 - 1)) And &H3) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 5) = &H3E AndAlso Form1.ArDataPCE(cnt2 - 3) = &HEA AndAlso (Form1.ArDataPCE(cnt2 - 4) And &H3) <= (SRAM_bank_size - 1) Then
                        count2k_SRAM((Form1.ArDataPCE(cnt2 - 4)) And &H3) = count2k_SRAM((Form1.ArDataPCE(cnt2 - 4)) And &H3) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 1) = &HAF Then
                        ' SRAM_size is nonzero here, so count2k_SRAM has at least one element and
                        ' index 0 exists.
                        count2k_SRAM(0) = count2k_SRAM(0) + 1
                    End If
                End If

            Next

            '####判定####
            'bank1
            For cnt1 = 0 To 255

                ' One row per 0x2000-0x2FFF value seen, in ascending value order.
                If count1k_32kROM(cnt1) <> 0 Then
                    jmp_out_flag = True  '"なし"を出力するか判定する

                    byte2 = "ROM  4000-7FFF(1)"
                    byte3 = "[" & Hex(cnt1).PadLeft(2, "0"c) & "] "

                    max_bank_num = CStr(count1k_32kROM(cnt1))
                    str_result1(0) = byte2
                    str_result1(1) = byte3
                    str_result1(2) = max_bank_num

                    ListView_メモリマップ.Items.Add(New ListViewItem(str_result1))

                End If

            Next

            'bank2
            For cnt1 = 0 To 1

                ' Lists the 0x3000-0x3FFF values 0 and 1 that were seen.
                If count2k_MBC5(cnt1) <> 0 Then

                    jmp_out_flag = True  '"なし"を出力するか判定する

                    byte2 = "ROM  4000-7FFF(2)"
                    byte3 = "[" & Hex(cnt1).PadLeft(2, "0"c) & "] "

                    max_bank_num = CStr(count2k_MBC5(cnt1))
                    str_result2(0) = byte2
                    str_result2(1) = byte3
                    str_result2(2) = max_bank_num

                    ListView_メモリマップ.Items.Add(New ListViewItem(str_result2))

                End If

            Next

            ' SRAM rows appear only when the image declares SRAM.
            If Form1.SRAM_size <> 0 Then
                For cnt1 = 0 To SRAM_bank_size - 1

                    If count2k_SRAM(cnt1) <> 0 Then
                        jmp_out_flag = True  '"なし"を出力するか判定する

                        byte2 = "RAM  A000-BFFF"
                        ' Shows the 8K bank and its offset within SRAM: bank 2 gives "[02]
                        ' 04000-05FFF".
                        byte3 = "[" & Hex(cnt1).PadLeft(2, "0"c) & "] " & Hex(cnt1 * &H2).PadLeft(2, "0"c) & "000-" & Hex(cnt1 * &H2 + 1).PadLeft(2, "0"c) & "FFF"

                        max_bank_num = CStr(count2k_SRAM(cnt1))
                        str_result3(0) = byte2
                        str_result3(1) = byte3
                        str_result3(2) = max_bank_num

                        ListView_メモリマップ.Items.Add(New ListViewItem(str_result3))
                    End If

                Next

            End If

            ' "なし" only when neither the ROM nor the SRAM tallies found anything.
            If jmp_out_flag = False Then
                Dim str_result4(0) As String
                Dim str3 As String = "なし"

                str_result4(0) = str3

                ListView_メモリマップ.Items.Add(New ListViewItem(str_result4))
            End If

        Else
            ' General path for every other MAP_chip value and for MBC1 with SRAM_size 32; ROM and
            ' SRAM bank numbers are both masked to 7 bits.
            Dim str_result1(2) As String
            Dim str_result2(2) As String

            For cnt2 = 5 To Form1.ArDataPCE.Length - 3

                If Form1.ArDataPCE(cnt2) = &HEA AndAlso Form1.ArDataPCE(cnt2 + 2) >= &H20 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H3F Then

                    ' The masked value must be a real bank of this image: with 8 banks, a stored
                    ' 0x85 counts as bank 5, while 0x0A is dropped as out of range.
                    If Form1.ArDataPCE(cnt2 - 2) = &H3E AndAlso (Form1.ArDataPCE(cnt2 - 1) And &H7F) <= (ROM_bank_size - 1) Then
                        count2k_16kROM((Form1.ArDataPCE(cnt2 - 1)) And &H7F) = count2k_16kROM((Form1.ArDataPCE(cnt2 - 1)) And &H7F) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 5) = &H3E AndAlso Form1.ArDataPCE(cnt2 - 3) = &HEA AndAlso (Form1.ArDataPCE(cnt2 - 4) And &H7F) <= (ROM_bank_size - 1) Then
                        count2k_16kROM((Form1.ArDataPCE(cnt2 - 4)) And &H7F) = count2k_16kROM((Form1.ArDataPCE(cnt2 - 4)) And &H7F) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 1) = &HAF Then
                        ' count2k_16kROM always has at least five elements here, so index 0 is
                        ' safe.
                        count2k_16kROM(0) = count2k_16kROM(0) + 1
                    End If

                ElseIf Form1.SRAM_size <> 0 AndAlso Form1.ArDataPCE(cnt2) = &HEA AndAlso Form1.ArDataPCE(cnt2 + 2) >= &H40 AndAlso Form1.ArDataPCE(cnt2 + 2) <= &H5F Then

                    ' SRAM stores use the same 7-bit mask, bounded by the number of 8K SRAM banks.
                    If Form1.ArDataPCE(cnt2 - 2) = &H3E AndAlso (Form1.ArDataPCE(cnt2 - 1) And &H7F) <= (SRAM_bank_size - 1) Then
                        count2k_SRAM((Form1.ArDataPCE(cnt2 - 1)) And &H7F) = count2k_SRAM((Form1.ArDataPCE(cnt2 - 1)) And &H7F) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 5) = &H3E AndAlso Form1.ArDataPCE(cnt2 - 3) = &HEA AndAlso (Form1.ArDataPCE(cnt2 - 4) And &H7F) <= (SRAM_bank_size - 1) Then
                        count2k_SRAM((Form1.ArDataPCE(cnt2 - 4)) And &H7F) = count2k_SRAM((Form1.ArDataPCE(cnt2 - 4)) And &H7F) + 1

                    ElseIf Form1.ArDataPCE(cnt2 - 1) = &HAF Then
                        count2k_SRAM(0) = count2k_SRAM(0) + 1
                    End If

                End If

            Next
            '####判定####

            For cnt1 = 0 To ROM_bank_size - 1

                ' Rows follow bank order and show only banks seen at least once.
                If count2k_16kROM(cnt1) <> 0 Then
                    jmp_out_flag = True  '"なし"を出力するか判定する

                    max_bank1 = "ROM  4000-7FFF"
                    ' Adds the bank's file offset: bank 5 gives "[05] 14000-17FFF", because 5 * 4
                    ' = 0x14 in 0x1000 units.
                    max_bank2 = "[" & Hex(cnt1).PadLeft(2, "0"c) & "] " & Hex(cnt1 * &H4).PadLeft(2, "0"c) & "000-" & Hex(cnt1 * &H4 + 3).PadLeft(2, "0"c) & "FFF"
                    max_bank_num = CStr(count2k_16kROM(cnt1))
                    str_result1(0) = max_bank1
                    str_result1(1) = max_bank2
                    str_result1(2) = max_bank_num

                    ListView_メモリマップ.Items.Add(New ListViewItem(str_result1))

                End If

            Next

            If Form1.SRAM_size <> 0 Then
                For cnt1 = 0 To SRAM_bank_size - 1

                    If count2k_SRAM(cnt1) <> 0 Then
                        jmp_out_flag = True  '"なし"を出力するか判定する

                        max_bank1 = "RAM  A000-BFFF"
                        ' The SRAM range uses 8K steps, so bank 1 gives "[01] 02000-03FFF".
                        max_bank2 = "[" & Hex(cnt1).PadLeft(2, "0"c) & "] " & Hex(cnt1 * &H2).PadLeft(2, "0"c) & "000-" & Hex(cnt1 * &H2 + 1).PadLeft(2, "0"c) & "FFF"
                        max_bank_num = CStr(count2k_SRAM(cnt1))
                        str_result2(0) = max_bank1
                        str_result2(1) = max_bank2
                        str_result2(2) = max_bank_num

                        ListView_メモリマップ.Items.Add(New ListViewItem(str_result2))
                    End If

                Next
            End If

            ' Reached only when no ROM or SRAM row was added, leaving just the "なし" marker.
            If jmp_out_flag = False Then
                Dim str_result3(0) As String
                Dim str3 As String = "なし"

                str_result3(0) = str3

                ListView_メモリマップ.Items.Add(New ListViewItem(str_result3))
            End If

        End If

        '解析処理####################################################################################


    End Sub

End Class
