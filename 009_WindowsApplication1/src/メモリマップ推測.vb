''' <summary>
''' Guesses, for each PRG bank of the ROM held in Form1, which CPU address window the bank runs
''' from, by counting where the jump targets inside it point. Load sets up a three-column detail
''' list. Clicking the start button cuts Form1.ROM_DATA into 8 KB or 16 KB slices from index 0,
''' depending on RB_8K. In each slice, targets are tallied into address bins, and the most and
''' second most common bins become one row per slice.
''' </summary>
Public Class メモリマップ推測
    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        '### ListView関連の設定 ######################################################################################
        ListView_メモリマップ.View = View.Details  '表示方法を詳細表示に設定
        ' ROM-Add shows the slice's byte range in the file; the two map columns show the most
        ' common and second most common target windows.
        ListView_メモリマップ.Columns.Add("ROM-Add", 90, HorizontalAlignment.Left)
        ListView_メモリマップ.Columns.Add("メモリマップ1", 100, HorizontalAlignment.Left)
        ListView_メモリマップ.Columns.Add("メモリマップ2", 100, HorizontalAlignment.Left)
    End Sub

    Private Sub Btn_推測開始_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_推測開始.Click
        Dim 表示データ() As String   'ListViewにわたすための配列
        ' j is the start offset of the current slice in ROM_DATA; it begins at 0 and grows by the
        ' slice size after each scan, so slices are read back to back.
        Dim j, j2 As Integer        'ループ用
        ' Tally of targets per address bin; all eight are used for 8 KB banks, only 0 to 3 for 16
        ' KB banks.
        Dim データ数(7) As Integer   'データ処理場所
        Dim 最高数, 最高数Index As Integer   '最もデータが存在した場所を記録
        Dim 第2最高数, 第2最高数Index As Integer   '2番目にデータが存在した場所を記録
        ' Counts in 4 KB units, so it is printed as two hex digits followed by 000 or FFF to form
        ' a byte offset.
        Dim ROM_ADD As Integer = 0      ' $0000から開始
        Dim th1_txt As String = ""   'メモリマップ文字列を格納する
        Dim th2_txt As String = ""
        Dim ROM_ADD_TXT As String   'ROMのアドレスを格納する

        ' Each click starts again from offset 0, because j and ROM_ADD are locals.
        ListView_メモリマップ.Items.Clear()

        If (RB_8K.Checked = True) Then   'バンクタイプ8K用

            ' The bound treats PRG_SIZE_INT as kilobytes: 32 gives a bound of 3, so four 8 KB
            ' slices and four rows.
            For i As Integer = 0 To (Form1.PRG_SIZE_INT / 8 - 1)  '8Kバンク用の処理です
                th1_txt = "" : th2_txt = ""
                ' With ROM_ADD at 2 this gives "$02000-03FFF"; from 16 on the hex grows to three
                ' digits, as in "$10000-11FFF".
                ROM_ADD_TXT = "$" + Hex$(ROM_ADD).PadLeft(2, "0"c) + "000-" + Hex$(ROM_ADD + 1).PadLeft(2, "0"c) + "FFF"
                ROM_ADD = ROM_ADD + 2
                データ数 = New Integer() {0, 0, 0, 0, 0, 0, 0, 0}   'データ処理場所設定をクリア
                ' The last two offsets of the slice are not tested, so that i2 + 2 stays inside
                ' it; every offset is tested, not just instruction starts, so operand or data
                ' bytes equal to $20 or $4C are tallied too.
                For i2 = j To (j + 8192 - 3)   'データを検索　3バイトあるため…
                    ' Each of these bytes is taken to be followed by a two-byte little-endian
                    ' address, so the byte at i2 + 2 is the target's high byte.
                    If (Form1.ROM_DATA(i2) = &H20) Or (Form1.ROM_DATA(i2) = &H4C) Then  'もしJSRか???であれば以下の処理を行う
                        ' Each bin covers 32 high-byte values, one 8 KB window; a high byte of $C5
                        ' lands in bin 6 ($C000-DFFF).
                        If (Form1.ROM_DATA(i2 + 2) >= &H0) And (Form1.ROM_DATA(i2 + 2) <= &H1F) Then '0000H-1FFF
                            データ数(0) = データ数(0) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &H20) And (Form1.ROM_DATA(i2 + 2) <= &H3F) Then '2000H-3FFF
                            データ数(1) = データ数(1) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &H40) And (Form1.ROM_DATA(i2 + 2) <= &H5F) Then '4000H-5FFF
                            データ数(2) = データ数(2) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &H60) And (Form1.ROM_DATA(i2 + 2) <= &H7F) Then '6000H-7FFF
                            データ数(3) = データ数(3) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &H80) And (Form1.ROM_DATA(i2 + 2) <= &H9F) Then '8000H-9FFF
                            データ数(4) = データ数(4) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &HA0) And (Form1.ROM_DATA(i2 + 2) <= &HBF) Then 'A000H-BFFF
                            データ数(5) = データ数(5) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &HC0) And (Form1.ROM_DATA(i2 + 2) <= &HDF) Then 'C000H-DFFF
                            データ数(6) = データ数(6) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &HE0) And (Form1.ROM_DATA(i2 + 2) <= &HFF) Then 'E000H-FFFF
                            データ数(7) = データ数(7) + 1
                        End If
                    End If
                Next
                j = j + 8192

                '一番配列に格納されてる数が 多い場所 と 少ない場所 を割り出す
                最高数 = データ数(0) : 最高数Index = 0
                ' Only a strictly greater count replaces the leader, so on a tie the lowest bin
                ' wins; with no hits at all, bin 0 is chosen.
                For j2 = 1 To 7
                    If データ数(j2) > 最高数 Then  '最高を調べる
                        最高数 = データ数(j2) : 最高数Index = j2
                    End If
                Next

                第2最高数 = 0 : 第2最高数Index = -1
                ' Seeds the runner-up with the first bin counting less than the leader; if every
                ' bin equals the leader, the index stays -1.
                For j2 = 0 To 7        '最少を調べる
                    If データ数(j2) < 最高数 Then
                        第2最高数 = データ数(j2) : 第2最高数Index = j2 : Exit For
                    End If
                Next

                ' Bins tied with the leader are skipped, so the runner-up is the lowest bin
                ' holding the highest count below the leader; counts {0,3,0,0,10,2,0,7} give
                ' leader bin 4 and, from seed bin 0, runner-up bin 7.
                For j2 = 0 To 7     '第2に高い数を割り出す
                    If (データ数(j2) <> 最高数) Then
                        If (データ数(j2) > 第2最高数) Then
                            第2最高数 = データ数(j2)
                            第2最高数Index = j2
                        End If
                    End If
                Next

                ' Bins below $8000 are shown as ?; only the four upper windows get a range text.
                If 最高数Index = 0 Then
                    th1_txt = "?"
                ElseIf 最高数Index = 1 Then
                    th1_txt = "?"
                ElseIf 最高数Index = 2 Then
                    th1_txt = "?"
                ElseIf 最高数Index = 3 Then
                    th1_txt = "?"
                ElseIf 最高数Index = 4 Then
                    th1_txt = "$8000-9FFF"
                ElseIf 最高数Index = 5 Then
                    th1_txt = "$A000-BFFF"
                ElseIf 最高数Index = 6 Then
                    th1_txt = "$C000-DFFF"
                ElseIf 最高数Index = 7 Then
                    th1_txt = "$E000-FFFF"
                End If

                ' An index of -1 matches no branch, so th2_txt keeps the empty string set at the
                ' top of the iteration.
                If 第2最高数Index = 0 Then
                    th2_txt = "?"
                ElseIf 第2最高数Index = 1 Then
                    th2_txt = "?"
                ElseIf 第2最高数Index = 2 Then
                    th2_txt = "?"
                ElseIf 第2最高数Index = 3 Then
                    th2_txt = "?"
                ElseIf 第2最高数Index = 4 Then
                    th2_txt = "$8000-9FFF"
                ElseIf 第2最高数Index = 5 Then
                    th2_txt = "$A000-BFFF"
                ElseIf 第2最高数Index = 6 Then
                    th2_txt = "$C000-DFFF"
                ElseIf 第2最高数Index = 7 Then
                    th2_txt = "$E000-FFFF"
                End If

                '上記の処理で行われた結果を表示
                表示データ = (New String() {ROM_ADD_TXT, th1_txt, th2_txt})
                Me.ListView_メモリマップ.Items.Add(New ListViewItem(表示データ))
            Next
        Else 'バンクタイプ16K用
            ' Same steps as the 8 KB branch, but with 16 KB slices and four bins; a PRG_SIZE_INT
            ' of 32 gives two rows.
            For i As Integer = 0 To (Form1.PRG_SIZE_INT / 16 - 1)  '16Kバンク用の処理です
                th1_txt = "" : th2_txt = ""
                ' ROM_ADD advances by four 4 KB units, giving "$00000-03FFF", then "$04000-07FFF"
                ' and so on.
                ROM_ADD_TXT = "$" + Hex$(ROM_ADD).PadLeft(2, "0"c) + "000-" + Hex$(ROM_ADD + 3).PadLeft(2, "0"c) + "FFF"
                ROM_ADD = ROM_ADD + 4
                データ数 = New Integer() {0, 0, 0, 0, 0, 0, 0, 0}   'データ処理場所設定をクリア
                For i2 = j To (j + 16384 - 3)   'データを検索　3バイトあるため…
                    If (Form1.ROM_DATA(i2) = &H20) Or (Form1.ROM_DATA(i2) = &H4C) Then  'もしJSRか???であれば以下の処理を行う
                        ' Each bin covers 64 high-byte values, one 16 KB window; $C5 lands in bin
                        ' 3 ($C000-FFFF).
                        If (Form1.ROM_DATA(i2 + 2) >= &H0) And (Form1.ROM_DATA(i2 + 2) <= &H3F) Then '0000H-3FFF
                            データ数(0) = データ数(0) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &H40) And (Form1.ROM_DATA(i2 + 2) <= &H7F) Then '4000H-7FFF
                            データ数(1) = データ数(1) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &H80) And (Form1.ROM_DATA(i2 + 2) <= &HBF) Then '8000H-BFFF
                            データ数(2) = データ数(2) + 1
                        ElseIf (Form1.ROM_DATA(i2 + 2) >= &HC0) And (Form1.ROM_DATA(i2 + 2) <= &HFF) Then 'C000H-FFFF
                            データ数(3) = データ数(3) + 1
                        End If
                    End If
                Next
                j = j + 16384

                '一番配列に格納されてる数が 多い場所 と 少ない場所 を割り出す
                最高数 = データ数(0) : 最高数Index = 0
                ' Only bins 0 to 3 take part; bins 4 to 7 stay zero in this branch.
                For j2 = 1 To 3
                    If データ数(j2) > 最高数 Then  '最高を調べる
                        最高数 = データ数(j2) : 最高数Index = j2
                    End If
                Next

                第2最高数 = 0 : 第2最高数Index = -1
                For j2 = 0 To 3        '最少を調べる
                    If データ数(j2) < 最高数 Then
                        第2最高数 = データ数(j2) : 第2最高数Index = j2 : Exit For
                    End If
                Next

                For j2 = 0 To 3     '第2に高い数を割り出す
                    If (データ数(j2) <> 最高数) Then
                        If (データ数(j2) > 第2最高数) Then
                            第2最高数 = データ数(j2)
                            第2最高数Index = j2
                        End If
                    End If
                Next

                ' Bins 0 and 1 lie below $8000 and show ?.
                If 最高数Index = 0 Then
                    th1_txt = "?"
                ElseIf 最高数Index = 1 Then
                    th1_txt = "?"
                ElseIf 最高数Index = 2 Then
                    th1_txt = "$8000-BFFF"
                ElseIf 最高数Index = 3 Then
                    th1_txt = "$C000-FFFF"
                End If

                ' As in the 8 KB branch, a runner-up index of -1 leaves the second column empty.
                If 第2最高数Index = 0 Then
                    th2_txt = "?"
                ElseIf 第2最高数Index = 1 Then
                    th2_txt = "?"
                ElseIf 第2最高数Index = 2 Then
                    th2_txt = "$8000-BFFF"
                ElseIf 第2最高数Index = 3 Then
                    th2_txt = "$C000-FFFF"
                End If

                '上記の処理で行われた結果を表示
                表示データ = (New String() {ROM_ADD_TXT, th1_txt, th2_txt})
                Me.ListView_メモリマップ.Items.Add(New ListViewItem(表示データ))
            Next
        End If
    End Sub
End Class
