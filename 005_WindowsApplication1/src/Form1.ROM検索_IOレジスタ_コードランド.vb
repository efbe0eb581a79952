' Searches three disassembly list views for instructions whose bytes match a target, and lists
' every hit in ListView_ROMアドレス検索. Each row of the disassembly lists has an address in subitem 0
' and hex bytes in subitem 1, written as "XX:XX" or "XX:XX:XX". ROM検索_IOレジスタ takes its target
' register range from the ComboBox_PSG等 index. ROM検索_コードランド builds its byte pattern from the
' opcode and operand text boxes. Both searches tag each hit with its list number, L1 to L3, and
' add a single "なし" row holding the search text when nothing matches. The radio-button handlers
' enable only the inputs for the selected search kind, and the clear button empties the result
' list.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'ROMアドレス検索_IOレジスタ-------------------------------------
    Public Sub ROM検索_IOレジスタ()
        ' ob1, ob2 and ob3 receive the first, second and third bytes parsed from a row's hex text;
        ' ob2 and ob3 together form the register address the row refers to.
        Dim ob1, ob2, ob3 As Integer
        Dim StartString As String
        ' Becomes True as soon as any row is added to the result list, so the "なし" placeholder at
        ' the end is added only when the scan found nothing.
        Dim Register_flag As Boolean = False
        Dim i, JMP_mode As Integer
        ' The three disassembly lists are walked in index order 0, 1, 2; the index plus one
        ' becomes the L1 to L3 tag on each hit.
        Dim ListViewName(2) As ListView
        ' In mode 2 a row matches when its second byte lies in StartListIndex1..EndListIndex1
        ' inclusive and its third byte equals EndListIndex2. The values are decimal, so index 15
        ' gives 0..3 and 64 (0x40), which matches the bytes "xx:02:40" and reports them as 4002.
        Dim StartListIndex1 As Integer = 0
        Dim EndListIndex1 As Integer = 0
        Dim EndListIndex2 As Integer = 0
        Dim outputstr As String
        StartString = ""
        ' JMP_mode chooses the scan: indices 0 to 63 set 2 (range compare) and index 64 sets 1
        ' (fixed list). Any other index, including -1 when nothing is selected, leaves &H63, so
        ' neither scan runs and only the final "なし" row with an empty StartString is added.
        JMP_mode = &H63

        'レジスタ定義
        'PPU-1（0x2000系）0x2000-0x2002
        '$2000=ps01、$2001=ps02、$2002=ps03、PPU=All
        If ComboBox_PSG等.SelectedIndex = 0 Then
            ' Indices 0 to 10 use the high byte 32 (0x20); StartListIndex1 0 therefore selects
            ' address 2000.
            StartListIndex1 = 0
            EndListIndex1 = 0
            EndListIndex2 = 32
            ' StartString is shown only in the "なし" row, so it labels what was searched for.
            StartString = "$2000"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 1 Then
            StartListIndex1 = 1
            EndListIndex1 = 1
            EndListIndex2 = 32
            StartString = "$2001"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 2 Then
            StartListIndex1 = 2
            EndListIndex1 = 2
            EndListIndex2 = 32
            StartString = "$2002"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 3 Then
            ' The ALL entries widen the second-byte range to cover the whole group: 0..2 with high
            ' byte 0x20 matches 2000, 2001 and 2002.
            StartListIndex1 = 0
            EndListIndex1 = 2
            EndListIndex2 = 32
            StartString = "PPU-ALL"
            JMP_mode = &H2
        End If

        '------------ 
        'PPU-2（0x2003系）0x2003-0x2007
        '$2003=ps04、$2004=ps05、$2005=ps06、$2006=ps07、$2007=ps08、PPU=All
        If ComboBox_PSG等.SelectedIndex = 4 Then
            StartListIndex1 = 3
            EndListIndex1 = 3
            EndListIndex2 = 32
            StartString = "$2003"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 5 Then
            StartListIndex1 = 4
            EndListIndex1 = 4
            EndListIndex2 = 32
            StartString = "$2004"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 6 Then
            StartListIndex1 = 3
            EndListIndex1 = 4
            EndListIndex2 = 32
            StartString = "SPR-ALL"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 7 Then
            StartListIndex1 = 5
            EndListIndex1 = 5
            EndListIndex2 = 32
            StartString = "$2005"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 8 Then
            StartListIndex1 = 6
            EndListIndex1 = 6
            EndListIndex2 = 32
            StartString = "$2006"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 9 Then
            StartListIndex1 = 7
            EndListIndex1 = 7
            EndListIndex2 = 32
            StartString = "$2007"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 10 Then
            StartListIndex1 = 6
            EndListIndex1 = 7
            EndListIndex2 = 32
            StartString = "VRAM-ALL"
            JMP_mode = &H2
        End If

        '------------ 
        'SND-1（0x4000系）0x4000-0x4003
        '$4000=ps09、$4001=ps10、$4002=ps11、$4003=ps12、SND-1=All
        If ComboBox_PSG等.SelectedIndex = 11 Then
            ' From index 11 the high byte is 64 (0x40), and the low byte stays decimal: 16 below
            ' stands for 0x10, that is 4010.
            StartListIndex1 = 0
            EndListIndex1 = 0
            EndListIndex2 = 64
            StartString = "$4000"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 12 Then
            StartListIndex1 = 1
            EndListIndex1 = 1
            EndListIndex2 = 64
            StartString = "$4001"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 13 Then
            StartListIndex1 = 2
            EndListIndex1 = 2
            EndListIndex2 = 64
            StartString = "$4002"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 14 Then
            StartListIndex1 = 3
            EndListIndex1 = 3
            EndListIndex2 = 64
            StartString = "$4003"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 15 Then
            StartListIndex1 = 0
            EndListIndex1 = 3
            EndListIndex2 = 64
            StartString = "SND1-ALL"
            JMP_mode = &H2
        End If

        '------------ 
        'SND-2（0x4004系）0x4004-0x4007
        '$4004=ps13、$4005=ps14、$4006=ps15、$4007=ps16、SND-2=All
        If ComboBox_PSG等.SelectedIndex = 16 Then
            StartListIndex1 = 4
            EndListIndex1 = 4
            EndListIndex2 = 64
            StartString = "$4004"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 17 Then
            StartListIndex1 = 5
            EndListIndex1 = 5
            EndListIndex2 = 64
            StartString = "$4005"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 18 Then
            StartListIndex1 = 6
            EndListIndex1 = 6
            EndListIndex2 = 64
            StartString = "$4006"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 19 Then
            StartListIndex1 = 7
            EndListIndex1 = 7
            EndListIndex2 = 64
            StartString = "$4007"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 20 Then
            StartListIndex1 = 4
            EndListIndex1 = 7
            EndListIndex2 = 64
            StartString = "SND2-ALL"
            JMP_mode = &H2
        End If

        '------------ 
        'SND-3（0x4008系）0x4008-0x400B
        '$4008=ps17、$400A=ps18、$400B=ps19、SND-3=All
        If ComboBox_PSG等.SelectedIndex = 21 Then
            ' No index selects low byte 9 by itself, but the SND3-ALL range 8..11 below includes
            ' it, so it is still found through index 24.
            StartListIndex1 = 8
            EndListIndex1 = 8
            EndListIndex2 = 64
            StartString = "$4008"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 22 Then
            StartListIndex1 = 10
            EndListIndex1 = 10
            EndListIndex2 = 64
            StartString = "$400A"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 23 Then
            StartListIndex1 = 11
            EndListIndex1 = 11
            EndListIndex2 = 64
            StartString = "$400B"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 24 Then
            StartListIndex1 = 8
            EndListIndex1 = 11
            EndListIndex2 = 64
            StartString = "SND3-ALL"
            JMP_mode = &H2
        End If

        '------------ 
        'SND-4（0x400C系）0x400C-0x400F
        '$400C=ps20、$400E=ps21、$400F=ps22、SND-4=All
        If ComboBox_PSG等.SelectedIndex = 25 Then
            ' Low byte 13 has no entry of its own; the SND4-ALL range 12..15 at index 28 covers
            ' it.
            StartListIndex1 = 12
            EndListIndex1 = 12
            EndListIndex2 = 64
            StartString = "$400C"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 26 Then
            StartListIndex1 = 14
            EndListIndex1 = 14
            EndListIndex2 = 64
            StartString = "$400E"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 27 Then
            StartListIndex1 = 15
            EndListIndex1 = 15
            EndListIndex2 = 64
            StartString = "$400F"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 28 Then
            StartListIndex1 = 12
            EndListIndex1 = 15
            EndListIndex2 = 64
            StartString = "SND4-ALL"
            JMP_mode = &H2
        End If

        '------------ 
        'Sound-5（0x4010系）0x4010-0x4017
        '$4010=ps23、$4011=ps24、$4012=ps25、$4013=ps26、$4014=ps27、$4015=ps28、$4016=ps29、$4017=ps30、総カウンター
        If ComboBox_PSG等.SelectedIndex = 29 Then
            StartListIndex1 = 16
            EndListIndex1 = 16
            EndListIndex2 = 64
            StartString = "$4010"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 30 Then
            StartListIndex1 = 17
            EndListIndex1 = 17
            EndListIndex2 = 64
            StartString = "$4011"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 31 Then
            StartListIndex1 = 18
            EndListIndex1 = 18
            EndListIndex2 = 64
            StartString = "$4012"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 32 Then
            StartListIndex1 = 19
            EndListIndex1 = 19
            EndListIndex2 = 64
            StartString = "$4013"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 33 Then
            StartListIndex1 = 16
            EndListIndex1 = 19
            EndListIndex2 = 64
            StartString = "SND5-ALL"
            JMP_mode = &H2
        End If

        '--
        If ComboBox_PSG等.SelectedIndex = 34 Then
            StartListIndex1 = 20
            EndListIndex1 = 20
            EndListIndex2 = 64
            StartString = "$4014"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 35 Then
            StartListIndex1 = 21
            EndListIndex1 = 21
            EndListIndex2 = 64
            StartString = "$4015"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 36 Then
            StartListIndex1 = 22
            EndListIndex1 = 22
            EndListIndex2 = 64
            StartString = "$4016"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 37 Then
            StartListIndex1 = 23
            EndListIndex1 = 23
            EndListIndex2 = 64
            StartString = "$4017"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 38 Then
            ' 0..23 with high byte 0x40 spans 4000 to 4017 (23 = 0x17), which is every register
            ' from index 11 to index 37 in one search.
            StartListIndex1 = 0
            EndListIndex1 = 23
            EndListIndex2 = 64
            StartString = "SND-ALL"
            JMP_mode = &H2
        End If

        '------------ 
        'SND-6（0x4020系）0x4020-0x4027
        If ComboBox_PSG等.SelectedIndex = 39 Then
            ' 32 decimal is low byte 0x20, so index 39 matches 4020; entries 39 to 45 run up to
            ' 4026.
            StartListIndex1 = 32
            EndListIndex1 = 32
            EndListIndex2 = 64
            StartString = "$4020"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 40 Then
            StartListIndex1 = 33
            EndListIndex1 = 33
            EndListIndex2 = 64
            StartString = "$4021"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 41 Then
            StartListIndex1 = 34
            EndListIndex1 = 34
            EndListIndex2 = 64
            StartString = "$4022"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 42 Then
            StartListIndex1 = 35
            EndListIndex1 = 35
            EndListIndex2 = 64
            StartString = "$4023"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 43 Then
            StartListIndex1 = 36
            EndListIndex1 = 36
            EndListIndex2 = 64
            StartString = "$4024"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 44 Then
            StartListIndex1 = 37
            EndListIndex1 = 37
            EndListIndex2 = 64
            StartString = "$4025"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 45 Then
            StartListIndex1 = 38
            EndListIndex1 = 38
            EndListIndex2 = 64
            StartString = "$4026"
            JMP_mode = &H2
        End If

        '------------ 
        'SND-7（0x4030系）0x4030-0x4033
        If ComboBox_PSG等.SelectedIndex = 46 Then
            ' 48 decimal is 0x30, giving 4030; indices 46 to 49 cover 4030 to 4033.
            StartListIndex1 = 48
            EndListIndex1 = 48
            EndListIndex2 = 64
            StartString = "$4030"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 47 Then
            StartListIndex1 = 49
            EndListIndex1 = 49
            EndListIndex2 = 64
            StartString = "$4031"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 48 Then
            StartListIndex1 = 50
            EndListIndex1 = 50
            EndListIndex2 = 64
            StartString = "$4032"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 49 Then
            StartListIndex1 = 51
            EndListIndex1 = 51
            EndListIndex2 = 64
            StartString = "$4033"
            JMP_mode = &H2
        End If

        '------------ 
        'SND-ALL
        '$4080-$4090
        If ComboBox_PSG等.SelectedIndex = 50 Then
            ' 64..127 is 0x40 to 0x7F, so SND-WAV matches every address from 4040 to 407F.
            StartListIndex1 = 64
            EndListIndex1 = 127
            EndListIndex2 = 64
            StartString = "SND-WAV"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 51 Then
            ' 128 decimal is 0x80, so indices 51 to 62 map to 4080 onward; 4081 and 408B to 408F
            ' have no single entry.
            StartListIndex1 = 128
            EndListIndex1 = 128
            EndListIndex2 = 64
            StartString = "$4080"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 52 Then
            StartListIndex1 = 130
            EndListIndex1 = 130
            EndListIndex2 = 64
            StartString = "$4082"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 53 Then
            StartListIndex1 = 131
            EndListIndex1 = 131
            EndListIndex2 = 64
            StartString = "$4083"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 54 Then
            StartListIndex1 = 132
            EndListIndex1 = 132
            EndListIndex2 = 64
            StartString = "$4084"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 55 Then
            StartListIndex1 = 133
            EndListIndex1 = 133
            EndListIndex2 = 64
            StartString = "$4085"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 56 Then
            StartListIndex1 = 134
            EndListIndex1 = 134
            EndListIndex2 = 64
            StartString = "$4086"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 57 Then
            StartListIndex1 = 135
            EndListIndex1 = 135
            EndListIndex2 = 64
            StartString = "$4087"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 58 Then
            StartListIndex1 = 136
            EndListIndex1 = 136
            EndListIndex2 = 64
            StartString = "$4088"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 59 Then
            StartListIndex1 = 137
            EndListIndex1 = 137
            EndListIndex2 = 64
            StartString = "$4089"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 60 Then
            StartListIndex1 = 138
            EndListIndex1 = 138
            EndListIndex2 = 64
            StartString = "$408A"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 61 Then
            StartListIndex1 = 144
            EndListIndex1 = 144
            EndListIndex2 = 64
            StartString = "$4090"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 62 Then
            StartListIndex1 = 146
            EndListIndex1 = 146
            EndListIndex2 = 64
            StartString = "$4092"
            JMP_mode = &H2
        ElseIf ComboBox_PSG等.SelectedIndex = 63 Then
            ' 128..146 spans 4080 to 4092, which also matches the low bytes between the listed
            ' entries.
            StartListIndex1 = 128
            EndListIndex1 = 146
            EndListIndex2 = 64
            StartString = "ALL-SND"
            JMP_mode = &H2
        End If
        'JMP_mode = 1の場合
        If ComboBox_PSG等.SelectedIndex = 64 Then
            ' Index 64 switches to the fixed byte list of the mode 1 scan, so the StartListIndex1,
            ' EndListIndex1 and EndListIndex2 values, still 0, are not used.
            StartString = "ALL-SND"
            JMP_mode = &H1
        End If

        ' Both scans read these three list views, so they are assigned after the mode is chosen
        ' and before either loop starts.
        ListViewName(0) = ListView_リスト1_アセンブラ表示
        ListViewName(1) = ListView_リスト2_アセンブラ表示
        ListViewName(2) = ListView_リスト3_アセンブラ表示

        'JMP_Mode=1の場合--
        If JMP_mode = &H1 Then
            検索毎クリア()

            ' Mode 1 walks every row of lists 1 to 3 and keeps rows whose bytes pass three checks
            ' in turn: the first byte is in a fixed set, the second byte is in an allowed set, and
            ' the third byte is 0x40.
            For i = 0 To 2

                ' ListViewを1行ずつ読み込み
                For Each lvItem As ListViewItem In ListViewName(i).Items
                    ' Subitemにアクセス
                    Dim ListViewLocalAddress = lvItem.SubItems(0).Text
                    ' Only subitem 1 values of exactly 8 characters ("XX:XX:XX") are parsed; rows
                    ' of other lengths are skipped without a match.
                    Dim ListViewAsmcode = lvItem.SubItems(1).Text

                    '２個目の"："を飛ばす処理(8バイト分文字列があれば処理する)---------
                    If ListViewAsmcode.Length = 8 Then
                        ' The substrings at 0, 3 and 6 step over the separators: "8D:15:40" yields
                        ' ob1 = 0x8D, ob2 = 0x15 and ob3 = 0x40. Non-hex text at those positions
                        ' makes Convert.ToInt32 throw a FormatException, which is not caught here.
                        ob1 = Convert.ToInt32(ListViewAsmcode.Substring(0, 2), 16)
                        ob2 = Convert.ToInt32(ListViewAsmcode.Substring(3, 2), 16)
                        ob3 = Convert.ToInt32(ListViewAsmcode.Substring(6, 2), 16)

                        ' The first byte must be one of this fixed set of values. The mode 2 scan
                        ' below repeats the same set, so a change to it has to be made in both
                        ' places.
                        If ob1 = &HD OrElse ob1 = &HE OrElse ob1 = &H19 OrElse ob1 = &H1D OrElse ob1 = &H1E OrElse _
                        ob1 = &H2C OrElse ob1 = &H2D OrElse ob1 = &H2E OrElse ob1 = &H39 OrElse ob1 = &H3D OrElse ob1 = &H3E OrElse ob1 = &H4D OrElse ob1 = &H4E OrElse ob1 = &H59 OrElse _
                        ob1 = &H5D OrElse ob1 = &H5E OrElse ob1 = &H6D OrElse ob1 = &H6E OrElse ob1 = &H79 OrElse ob1 = &H7D OrElse ob1 = &H7E OrElse ob1 = &H8C OrElse ob1 = &H8D OrElse _
                        ob1 = &H8E OrElse ob1 = &H99 OrElse ob1 = &H9D OrElse ob1 = &HAC OrElse ob1 = &HAD OrElse ob1 = &HAE OrElse ob1 = &HB9 OrElse ob1 = &HBC OrElse ob1 = &HBD OrElse _
                        ob1 = &HBE OrElse ob1 = &HCC OrElse ob1 = &HCD OrElse ob1 = &HCE OrElse ob1 = &HD9 OrElse ob1 = &HDD OrElse ob1 = &HDE OrElse ob1 = &HEC OrElse ob1 = &HED OrElse _
                        ob1 = &HEE OrElse ob1 = &HF9 OrElse ob1 = &HFD OrElse ob1 = &HFE Then
                            'ob2 -----
                            If ob2 >= 0 AndAlso ob2 <= &H13 Then


                            ElseIf ob2 = &H15 Then


                            ElseIf ob2 = &H17 Then


                            ElseIf ob2 >= &H40 AndAlso ob2 <= &H92 Then


                            Else
                                ' A second byte outside 0x00–0x13, 0x15, 0x17 and 0x40–0x92 jumps
                                ' to NextLine, which skips the ob3 test for this row.
                                GoTo NextLine
                            End If

                            'ob3
                            If ob3 = &H40 Then

                                ' With ob3 fixed at 0x40, the hits here are addresses 4000 to
                                ' 4013, 4015, 4017 and 4040 to 4092.
                                Register_flag = True
                                ' The third byte is written first, so "8D:15:40" becomes "4015".
                                ' Hex returns uppercase digits without a leading zero, and PadLeft
                                ' restores two digits, for example 5 becomes "05".
                                outputstr = Hex(ob3).PadLeft(2, "0"c) & Hex(ob2).PadLeft(2, "0"c)
                                ' In VB, + binds tighter than &, so i + 1 is added before it is
                                ' joined to the text: i = 2 gives "L3:4015". The row holds the
                                ' address text and this tag.
                                Dim tmp_array() As String = {ListViewLocalAddress, "L" & i + 1 & ":" & outputstr}
                                Dim itm As New ListViewItem(tmp_array)
                                ListView_ROMアドレス検索.Items.Add(itm)

                            End If

                        End If

                    End If
' The label sits just before Next, so GoTo NextLine moves straight on to the next row of the
' current list.
NextLine:
                Next

            Next

            'JMP_mode =2の場合
        ElseIf JMP_mode = &H2 Then
            検索毎クリア()

            ' Mode 2 walks the same three lists with the same length and first-byte checks, but
            ' compares the second and third bytes against the range chosen above.
            For i = 0 To 2

                ' ListViewを1行ずつ読み込み
                For Each lvItem As ListViewItem In ListViewName(i).Items
                    ' Subitemにアクセス
                    Dim ListViewLocalAddress = lvItem.SubItems(0).Text
                    Dim ListViewAsmcode = lvItem.SubItems(1).Text

                    '２個目の"："を飛ばす処理(8バイト分文字列があれば処理する)---------
                    If ListViewAsmcode.Length = 8 Then
                        ' The same parsing as in mode 1: the separators at positions 2 and 5 are
                        ' skipped, and non-hex text throws.
                        ob1 = Convert.ToInt32(ListViewAsmcode.Substring(0, 2), 16)
                        ob2 = Convert.ToInt32(ListViewAsmcode.Substring(3, 2), 16)
                        ob3 = Convert.ToInt32(ListViewAsmcode.Substring(6, 2), 16)

                        If ob1 = &HD OrElse ob1 = &HE OrElse ob1 = &H19 OrElse ob1 = &H1D OrElse ob1 = &H1E OrElse _
                        ob1 = &H2C OrElse ob1 = &H2D OrElse ob1 = &H2E OrElse ob1 = &H39 OrElse ob1 = &H3D OrElse ob1 = &H3E OrElse ob1 = &H4D OrElse ob1 = &H4E OrElse ob1 = &H59 OrElse _
                        ob1 = &H5D OrElse ob1 = &H5E OrElse ob1 = &H6D OrElse ob1 = &H6E OrElse ob1 = &H79 OrElse ob1 = &H7D OrElse ob1 = &H7E OrElse ob1 = &H8C OrElse ob1 = &H8D OrElse _
                        ob1 = &H8E OrElse ob1 = &H99 OrElse ob1 = &H9D OrElse ob1 = &HAC OrElse ob1 = &HAD OrElse ob1 = &HAE OrElse ob1 = &HB9 OrElse ob1 = &HBC OrElse ob1 = &HBD OrElse _
                        ob1 = &HBE OrElse ob1 = &HCC OrElse ob1 = &HCD OrElse ob1 = &HCE OrElse ob1 = &HD9 OrElse ob1 = &HDD OrElse ob1 = &HDE OrElse ob1 = &HEC OrElse ob1 = &HED OrElse _
                        ob1 = &HEE OrElse ob1 = &HF9 OrElse ob1 = &HFD OrElse ob1 = &HFE Then
                            'ob2 -----
                            If ob2 >= StartListIndex1 AndAlso ob2 <= EndListIndex1 AndAlso ob3 = EndListIndex2 Then

                                ' Example for index 6 (SPR-ALL, 3..4, third byte 32): the row
                                ' "8D:04:20" passes because 4 lies in 3..4 and 0x20 = 32. It is
                                ' reported as "2004".
                                Register_flag = True
                                outputstr = Hex(ob3).PadLeft(2, "0"c) & Hex(ob2).PadLeft(2, "0"c)
                                Dim tmp_array() As String = {ListViewLocalAddress, "L" & i + 1 & ":" & outputstr}
                                Dim itm As New ListViewItem(tmp_array)
                                ListView_ROMアドレス検索.Items.Add(itm)

                            End If

                        End If

                    End If

                Next

            Next

        End If
        '------------ 

        If Register_flag = False Then

            ' Reached when no row was added: the placeholder carries StartString, such as "$2005"
            ' or "SND-ALL", so the user can see which search found nothing.
            Dim tmp_array() As String = {"なし", StartString}
            Dim itm As New ListViewItem(tmp_array)
            ListView_ROMアドレス検索.Items.Add(itm)

        End If

    End Sub


    'ROMアドレス検索_コードランド-------------------------------------
    Public Sub ROM検索_コードランド()
        ' ob1 to ob3 are Strings here. Each Convert.ToInt32 result is stored as decimal text, and
        ' the later "=" tests against the Integer ObjData values compare them as numbers through
        ' implicit conversion.
        Dim ob1, ob2, ob3 As String
        Dim Register_flag As Boolean = False
        Dim ListViewName(2) As ListView
        ' ObjData1 to ObjData3 hold the target byte values. Which row byte each one is compared
        ' with differs between the four branches below.
        Dim k, ObjData1, ObjData2, ObjData3 As Integer
        Dim outputstr As String
        Dim SerchCode01, SerchCode02, SerchCode03, SerchCode11, SerchCode12, SerchCode001 As String

        検索毎クリア()

        ' Register_flag is reset before the input check. Every branch below then uses it to decide
        ' whether to add its own "なし" row.
        Register_flag = False

        ' An empty operand stops the search with a message box before any list is read. 検索毎クリア has
        ' already run by this point.
        If TxtBox_オペランド.Text = "" Then
            MsgBox("オペランドを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If

        'コードランド検索用ディープにTextBox内容を格納
        '----オペコードが無い場合-----------------------------
        If TxtBox_オペコード.Text = "" Then

            ' With no opcode given, only operand bytes are matched and the first byte is ignored.
            ' Three or more characters are treated as a two-byte value; one or two characters as a
            ' single byte.
            If TxtBox_オペランド.TextLength >= 3 Then

                ' The operand is padded to four digits and split into high and low halves: "123"
                ' becomes "0123", giving "01" and "23". Longer input is not padded, and only its
                ' first four characters are used.
                SerchCode01 = TxtBox_オペランド.Text.PadLeft(4, "0"c)
                SerchCode02 = SerchCode01.Substring(0, 2)
                SerchCode03 = SerchCode01.Substring(2, 2)

                ' ObjData1 is the low half, compared with the second byte, and ObjData2 is the
                ' high half, compared with the third byte, matching the low-then-high order of the
                ' row text. For "2002" the targets are 0x02 and 0x20.
                ObjData1 = Convert.ToInt32(SerchCode03, 16)
                ObjData2 = Convert.ToInt32(SerchCode02, 16)

                ' The label lists the bytes in row order, with "??" for the unmatched first byte:
                ' "2002" gives "??0220".
                outputstr = "??" & SerchCode03 & SerchCode02

                ListViewName(0) = ListView_リスト1_アセンブラ表示
                ListViewName(1) = ListView_リスト2_アセンブラ表示
                ListViewName(2) = ListView_リスト3_アセンブラ表示

                For k = 0 To 2

                    ' ListViewを1行ずつ読み込み
                    For Each lvItem As ListViewItem In ListViewName(k).Items
                        ' Subitemにアクセス
                        Dim ListViewLocalAddress = lvItem.SubItems(0).Text
                        Dim ListViewAsmcode = lvItem.SubItems(1).Text

                        '２個目以降の"："を飛ばす処理と"??"をオペランドに置き換える(8バイト分文字列があれば処理する)---------
                        If ListViewAsmcode.Length = 8 Then
                            ' The bytes are re-read from SubItems(1), the same text as
                            ' ListViewAsmcode. Positions 0, 3 and 6 skip the separators, and
                            ' non-hex text throws here.
                            ob1 = Convert.ToInt32(lvItem.SubItems(1).Text.Substring(0, 2), 16)
                            ob2 = Convert.ToInt32(lvItem.SubItems(1).Text.Substring(3, 2), 16)
                            ob3 = Convert.ToInt32(lvItem.SubItems(1).Text.Substring(6, 2), 16)

                            ' ob1 is parsed but not compared, so a row with any first byte matches
                            ' when its second and third bytes equal the operand halves.
                            If ob2 = ObjData1 AndAlso ob3 = ObjData2 Then

                                Register_flag = True

                                ' Every hit in this branch carries the same outputstr, so
                                ' different rows differ only in address and L-number.
                                Dim tmp_array() As String = {ListViewLocalAddress, "L" & k + 1 & ":" & outputstr}
                                Dim itm As New ListViewItem(tmp_array)
                                ListView_ROMアドレス検索.Items.Add(itm)

                            End If

                        End If

                    Next

                Next

                ' The placeholder repeats the search pattern, such as "??0220", when no row in the
                ' three lists matched.
                If Register_flag = False Then

                    Dim tmp_array() As String = {"なし", outputstr}
                    Dim itm As New ListViewItem(tmp_array)
                    ListView_ROMアドレス検索.Items.Add(itm)

                End If

            Else
                ' A one- or two-character operand is padded to one byte: "7" becomes "07", parsed
                ' as ObjData1 = 7.
                SerchCode11 = TxtBox_オペランド.Text.PadLeft(2, "0"c)
                ObjData1 = Convert.ToInt32(SerchCode11, 16)
                ' The label keeps a space between the placeholder and the byte, such as "?? 07",
                ' unlike the three-byte label above.
                outputstr = "?? " & SerchCode11

                ListViewName(0) = ListView_リスト1_アセンブラ表示
                ListViewName(1) = ListView_リスト2_アセンブラ表示
                ListViewName(2) = ListView_リスト3_アセンブラ表示

                For k = 0 To 2

                    ' ListViewを1行ずつ読み込み
                    For Each lvItem As ListViewItem In ListViewName(k).Items
                        ' Subitemにアクセス
                        Dim ListViewLocalAddress = lvItem.SubItems(0).Text
                        Dim ListViewAsmcode = lvItem.SubItems(1).Text

                        '２個目以降の"："を飛ばす処理と"??"をオペランドに置き換える(5バイト分文字列があれば処理する)---------
                        If ListViewAsmcode.Length = 5 Then
                            ' Only 5-character rows ("XX:XX") reach this point. The byte at
                            ' position 3, the second byte, is compared, and the first byte is
                            ' ignored.
                            ob2 = Convert.ToInt32(lvItem.SubItems(1).Text.Substring(3, 2), 16)

                            If ob2 = ObjData1 Then

                                Register_flag = True

                                ' Hits take the list tag and the label: k = 0 with operand "7"
                                ' gives "L1:?? 07".
                                Dim tmp_array() As String = {ListViewLocalAddress, "L" & k + 1 & ":" & outputstr}
                                Dim itm As New ListViewItem(tmp_array)
                                ListView_ROMアドレス検索.Items.Add(itm)

                            End If

                        End If

                    Next

                Next

                ' Placeholder for the one-byte operand search, shown only when no 5-character row
                ' matched.
                If Register_flag = False Then

                    Dim tmp_array() As String = {"なし", outputstr}
                    Dim itm As New ListViewItem(tmp_array)
                    ListView_ROMアドレス検索.Items.Add(itm)

                End If

            End If

        Else
            '/////オペコード、オペランドをディープに格納する処理//////

            If TxtBox_オペランド.TextLength >= 3 Then
                ' With an opcode, the first byte also has to match. The opcode text is padded to
                ' two digits, "9" to "09". Longer text is not padded and is parsed whole.
                SerchCode001 = TxtBox_オペコード.Text.PadLeft(2, "0"c)
                SerchCode01 = TxtBox_オペランド.Text.PadLeft(4, "0"c)
                SerchCode02 = SerchCode01.Substring(0, 2)
                SerchCode03 = SerchCode01.Substring(2, 2)

                ' Opcode "AD" with operand "2002" gives ObjData1 = 0xAD, ObjData2 = 0x02 and
                ' ObjData3 = 0x20, and the label becomes "AD0220" with no separators.
                ObjData1 = Convert.ToInt32(SerchCode001, 16)
                ObjData2 = Convert.ToInt32(SerchCode03, 16)
                ObjData3 = Convert.ToInt32(SerchCode02, 16)

                outputstr = SerchCode001 & SerchCode03 & SerchCode02

                'コードランド検索用ディープにTextBox内容を格納
                '/////オペコードとオペランドのコードランドを検索する処理//////
                ListViewName(0) = ListView_リスト1_アセンブラ表示
                ' The same three lists are assigned as in the other branches, because each branch
                ' fills ListViewName itself before its loop.
                ListViewName(1) = ListView_リスト2_アセンブラ表示
                ListViewName(2) = ListView_リスト3_アセンブラ表示

                For k = 0 To 2

                    ' ListViewを1行ずつ読み込み
                    For Each lvItem As ListViewItem In ListViewName(k).Items
                        ' Subitemにアクセス
                        Dim ListViewLocalAddress = lvItem.SubItems(0).Text
                        Dim ListViewAsmcode = lvItem.SubItems(1).Text

                        '２個目以降の"："を飛ばす処理と"??"をオペランドに置き換える(8バイト分文字列があれば処理する)---------
                        If ListViewAsmcode.Length = 8 Then
                            ' All three bytes are parsed from the 8-character row text, and a row
                            ' with non-hex text throws FormatException here.
                            ob1 = Convert.ToInt32(lvItem.SubItems(1).Text.Substring(0, 2), 16)
                            ob2 = Convert.ToInt32(lvItem.SubItems(1).Text.Substring(3, 2), 16)
                            ob3 = Convert.ToInt32(lvItem.SubItems(1).Text.Substring(6, 2), 16)

                            ' All three bytes must be equal, so "AD:02:20" matches the example
                            ' above while "8D:02:20" does not.
                            If ob1 = ObjData1 AndAlso ob2 = ObjData2 AndAlso ob3 = ObjData3 Then

                                Register_flag = True

                                Dim tmp_array() As String = {ListViewLocalAddress, "L" & k + 1 & ":" & outputstr}
                                Dim itm As New ListViewItem(tmp_array)
                                ListView_ROMアドレス検索.Items.Add(itm)

                            End If

                        End If

                    Next

                Next

                ' The placeholder repeats the three-byte label, such as "AD0220", when no row
                ' matched all three bytes.
                If Register_flag = False Then

                    Dim tmp_array() As String = {"なし", outputstr}
                    Dim itm As New ListViewItem(tmp_array)
                    ListView_ROMアドレス検索.Items.Add(itm)

                End If

            Else
                ' Opcode with a short operand: both are padded to two digits and matched against
                ' 5-character rows. Opcode "A9" with operand "1" gives the targets 0xA9 and 0x01.
                SerchCode11 = TxtBox_オペコード.Text.PadLeft(2, "0"c)
                SerchCode12 = TxtBox_オペランド.Text.PadLeft(2, "0"c)

                ObjData1 = Convert.ToInt32(SerchCode11, 16)
                ObjData2 = Convert.ToInt32(SerchCode12, 16)

                ' The label separates the two bytes with a space: "A9 01".
                outputstr = SerchCode11 & " " & SerchCode12

                'コードランド検索用ディープにTextBox内容を格納
                '/////オペコードとオペランドのコードランドを検索する処理//////
                ListViewName(0) = ListView_リスト1_アセンブラ表示
                ListViewName(1) = ListView_リスト2_アセンブラ表示
                ListViewName(2) = ListView_リスト3_アセンブラ表示

                For k = 0 To 2

                    ' ListViewを1行ずつ読み込み
                    For Each lvItem As ListViewItem In ListViewName(k).Items
                        ' Subitemにアクセス
                        Dim ListViewLocalAddress = lvItem.SubItems(0).Text
                        Dim ListViewAsmcode = lvItem.SubItems(1).Text

                        '２個目以降の"："を飛ばす処理と"??"をオペランドに置き換える(5バイト分文字列があれば処理する)---------
                        If ListViewAsmcode.Length = 5 Then
                            ' Both bytes of the "XX:XX" text are compared, the first with the
                            ' opcode and the second with the operand.
                            ob1 = Convert.ToInt32(lvItem.SubItems(1).Text.Substring(0, 2), 16)
                            ob2 = Convert.ToInt32(lvItem.SubItems(1).Text.Substring(3, 2), 16)

                            If ob1 = ObjData1 AndAlso ob2 = ObjData2 Then

                                Register_flag = True

                                Dim tmp_array() As String = {ListViewLocalAddress, "L" & k + 1 & ":" & outputstr}
                                Dim itm As New ListViewItem(tmp_array)
                                ListView_ROMアドレス検索.Items.Add(itm)

                            End If

                        End If

                    Next

                Next

                ' The placeholder shows the two-byte label, such as "A9 01", when no 5-character
                ' row matched.
                If Register_flag = False Then

                    Dim tmp_array() As String = {"なし", outputstr}
                    Dim itm As New ListViewItem(tmp_array)
                    ListView_ROMアドレス検索.Items.Add(itm)

                End If

            End If

        End If
        '---------サーチコード格納終了---------

    End Sub

    ''' <summary>
    ''' This handler is wired to RadioButton_IOポート. CheckedChanged fires both when the button is
    ''' checked and when it is unchecked, so ComboBox_PSG等 is usable only while that radio button is
    ''' selected.
    ''' </summary>
    Private Sub RadioButton_PSG等_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_IOポート.CheckedChanged
        If RadioButton_IOポート.Checked Then
            ComboBox_PSG等.Enabled = True
        Else
            ComboBox_PSG等.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The BIOS combo box follows the state of its radio button in the same way; it is enabled only
    ''' while RadioButton_BIOS is checked.
    ''' </summary>
    Private Sub RadioButton_BIOS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_BIOS.CheckedChanged
        If RadioButton_BIOS.Checked Then
            ComboBo_BIOS.Enabled = True
        Else
            ComboBo_BIOS.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The WRAM combo box is enabled only while RadioButton_WRAM is checked, following the same
    ''' pattern as the other selectors.
    ''' </summary>
    Private Sub RadioButton_WRAM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_WRAM.CheckedChanged
        If RadioButton_WRAM.Checked Then
            ComboBox_WRAM.Enabled = True
        Else
            ComboBox_WRAM.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The opcode and operand text boxes read by ROM検索_コードランド, with their labels, are enabled only
    ''' while this radio button is checked.
    ''' </summary>
    Private Sub RadioButton_コードランド_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_コードランド.CheckedChanged
        If RadioButton_コードランド.Checked Then
            TxtBox_オペコード.Enabled = True
            TxtBox_オペランド.Enabled = True
            Label_オペコード.Enabled = True
            Label_オペランド.Enabled = True
        Else
            TxtBox_オペコード.Enabled = False
            TxtBox_オペランド.Enabled = False
            Label_オペコード.Enabled = False
            Label_オペランド.Enabled = False
        End If
    End Sub

    'ROMアドレス検索・ボタン_クリア-------------------------------------
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索_クリア.Click
        ' Only the result list is emptied; the three disassembly lists that the searches read are
        ' left as they are.
        ListView_ROMアドレス検索.Items.Clear()
    End Sub

End Class
