' Scans the loaded image ArDataPCE for instruction byte patterns that refer to the I/O entry
' chosen in ComboBox_io, and lists each hit through 検索結果表示 or 検索結果表示_連続スキップ. Each of the three
' subs reads the same row of IO検索, which holds a name, a bank byte, a low byte, a high byte and a
' search-method number, all but the name as hex text. Each also reads the two CRAT_INFO values for
' ROM_MODE, then runs one of three match rules chosen by the method number. The subs differ in how
' they walk the array and which base value goes with each hit: ROM検索_IO_HIROM scans the upper half
' of every 64 KiB block and then the whole image, ROM検索_IO_SA1_SLOW splits the image into halves
' with the second half's base raised by 64, and ROM検索_IO_SA1_FAST makes one pass. Every hit sets a
' local flag, and a sub that ends with none adds a single "なし" row naming the search to
' ListView_ROMアドレス検索.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the selected rule twice: first over offsets 32768..65532 inside each 64 KiB block,
    ''' labelled with FAST_ROM, then over every offset of the image, labelled with FAST_SRAM, so a
    ''' match in the upper half of a block is reported by both passes.
    ''' </summary>
    Sub ROM検索_IO_HIROM()

        Dim i As Integer
        Dim j As Integer
        Dim flag As Boolean = False
        Dim ad2() As String
        Dim wrk1 As String

        ' FAST_1 is the start offset of the current 64 KiB block; FAST_2 only counts the blocks.
        Dim FAST_1 As Integer
        Dim FAST_2 As Integer

        Dim READ_IO_H As Integer        '検索バイト(上)
        Dim READ_IO_L As Integer        '検索バイト(下)

        Dim READ_IO_bank As Integer        '検索バンク

        Dim 検索名称 As String

        Dim 検索方法 As Integer
        Dim FAST_ROM As Integer
        Dim FAST_SRAM As Integer


        ' Columns 2 to 5 of the selected IO検索 row are hex text parsed with base 16, so a non-hex
        ' entry throws here before any scan starts; with no selection SelectedIndex is -1 and the
        ' array access fails.
        READ_IO_bank = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 2), 16)
        READ_IO_L = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 3), 16)
        READ_IO_H = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 4), 16)
        検索名称 = IO検索(Me.ComboBox_io.SelectedIndex, 1)

        検索方法 = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 5), 16)

        ' Base values handed to the result routine with each hit; which one is passed tells the
        ' block-upper-half pass apart from the whole-image pass.
        FAST_ROM = CRAT_INFO(ROM_MODE, 0, 0)
        FAST_SRAM = CRAT_INFO(ROM_MODE, 1, 0)

        ' Method 2 accepts an opcode from IO_検索コード whose next byte lies in READ_IO_L..READ_IO_H,
        ' whose byte after that equals READ_IO_bank, and whose fourth byte is neither &H7E nor
        ' &H7F. Example: with bank &HA0, low &H10 and high &H30, the bytes [op, &H18, &HA0, &H05]
        ' match, while [op, &H18, &HA0, &H7E] do not.
        If 検索方法 = 2 Then    '合計検索
            FAST_1 = 0
            ' The bound is a Double that VB rounds to Integer; for an image that is a whole number
            ' of 64 KiB blocks, e.g. 4 MiB, it is 64 - 1 = 63, giving blocks 0..63.
            For FAST_2 = 0 To ArDataPCE.Length / 65536 - 1

                ' Stopping at 65532 keeps the four bytes read (i to i+3) inside the current block,
                ' since 65532 + 3 = 65535.
                For i = 32768 To 65532
                    ' j walks all 69 entries of IO_検索コード, and each equal entry triggers its own
                    ' report, so a value listed twice would report the same offset twice.
                    For j = 0 To 68
                        ' The &H7E/&H7F test on byte i+3 applies even when the opcode then takes
                        ' the two-byte operand form below.
                        If ArDataPCE(FAST_1 + i) = IO_検索コード(j) AndAlso ArDataPCE(FAST_1 + i + 1) >= READ_IO_L AndAlso ArDataPCE(FAST_1 + i + 1) <= READ_IO_H AndAlso ArDataPCE(FAST_1 + i + 2) = READ_IO_bank AndAlso ArDataPCE(FAST_1 + i + 3) <> &H7E AndAlso ArDataPCE(FAST_1 + i + 3) <> &H7F Then
                            ' These sixteen values are exactly the bytes whose low four bits are
                            ' all set (&HF, &H1F ... &HFF); for them the operand is read as three
                            ' bytes, otherwise as two.
                            If ArDataPCE(FAST_1 + i) = &HF OrElse ArDataPCE(FAST_1 + i) = &H1F OrElse ArDataPCE(FAST_1 + i) = &H2F OrElse ArDataPCE(FAST_1 + i) = &H3F OrElse ArDataPCE(FAST_1 + i) = &H4F OrElse ArDataPCE(FAST_1 + i) = &H5F OrElse ArDataPCE(FAST_1 + i) = &H6F OrElse ArDataPCE(FAST_1 + i) = &H7F OrElse ArDataPCE(FAST_1 + i) = &H8F OrElse ArDataPCE(FAST_1 + i) = &H9F OrElse ArDataPCE(FAST_1 + i) = &HAF OrElse ArDataPCE(FAST_1 + i) = &HBF OrElse ArDataPCE(FAST_1 + i) = &HCF OrElse ArDataPCE(FAST_1 + i) = &HDF OrElse ArDataPCE(FAST_1 + i) = &HEF OrElse ArDataPCE(FAST_1 + i) = &HFF Then
                                flag = True
                                ' トリプル receives the operand offsets in descending order i+3, i+2,
                                ' i+1; ワード in the other branch gets i+2, i+1 the same way.
                                wrk1 = "$" & トリプル(FAST_1 + i + 3, FAST_1 + i + 2, FAST_1 + i + 1)
                                Call 検索結果表示(FAST_1 + i, FAST_ROM, wrk1)
                                ' DoEvents lets the form process pending messages after each hit
                                ' so the list updates during a long scan; other UI events can also
                                ' run before the scan finishes.
                                Application.DoEvents()
                            Else
                                flag = True
                                wrk1 = "$" & ワード(FAST_1 + i + 2, FAST_1 + i + 1)
                                Call 検索結果表示(FAST_1 + i, FAST_ROM, wrk1)
                                Application.DoEvents()
                            End If

                        End If
                    Next
                Next
                ' Advance to the next 64 KiB block, so FAST_1 + i stays the absolute offset in
                ' ArDataPCE.
                FAST_1 = FAST_1 + 65536
            Next

            ' Second pass over the entire image, ending at Length - 4 so i + 3 is at most the last
            ' index; hits here carry FAST_SRAM instead of FAST_ROM.
            For i = 0 To ArDataPCE.Length - 4
                For j = 0 To 68
                    If ArDataPCE(i) = IO_検索コード(j) AndAlso ArDataPCE(i + 1) >= READ_IO_L AndAlso ArDataPCE(i + 1) <= READ_IO_H AndAlso ArDataPCE(i + 2) = READ_IO_bank AndAlso ArDataPCE(i + 3) <> &H7E AndAlso ArDataPCE(i + 3) <> &H7F Then
                        If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                            flag = True
                            wrk1 = "$" & トリプル(i + 3, i + 2, i + 1)
                            Call 検索結果表示(i, FAST_SRAM, wrk1)
                            Application.DoEvents()
                        Else
                            flag = True
                            wrk1 = "$" & ワード(i + 2, i + 1)
                            Call 検索結果表示(i, FAST_SRAM, wrk1)
                            Application.DoEvents()
                        End If
                    End If
                Next
            Next

        ElseIf 検索方法 = 1 Then
            FAST_1 = 0
            For FAST_2 = 0 To ArDataPCE.Length / (65536) - 1

                For i = 32768 To 65532
                    For j = 0 To 68
                        ' Method 1 ignores byte i+1 and the high column: it accepts a table opcode
                        ' whose third byte lies between READ_IO_bank and READ_IO_L inclusive, so
                        ' column 2 acts as the lower and column 3 as the upper limit. Example:
                        ' with &H20 and &H43, a third byte of &H21 matches; if column 2 exceeds
                        ' column 3 nothing can match.
                        If ArDataPCE(FAST_1 + i) = IO_検索コード(j) AndAlso ArDataPCE(FAST_1 + i + 2) >= READ_IO_bank AndAlso ArDataPCE(FAST_1 + i + 2) <= READ_IO_L Then
                            flag = True
                            If ArDataPCE(FAST_1 + i) = &HF OrElse ArDataPCE(FAST_1 + i) = &H1F OrElse ArDataPCE(FAST_1 + i) = &H2F OrElse ArDataPCE(FAST_1 + i) = &H3F OrElse ArDataPCE(FAST_1 + i) = &H4F OrElse ArDataPCE(FAST_1 + i) = &H5F OrElse ArDataPCE(FAST_1 + i) = &H6F OrElse ArDataPCE(FAST_1 + i) = &H7F OrElse ArDataPCE(FAST_1 + i) = &H8F OrElse ArDataPCE(FAST_1 + i) = &H9F OrElse ArDataPCE(FAST_1 + i) = &HAF OrElse ArDataPCE(FAST_1 + i) = &HBF OrElse ArDataPCE(FAST_1 + i) = &HCF OrElse ArDataPCE(FAST_1 + i) = &HDF OrElse ArDataPCE(FAST_1 + i) = &HEF OrElse ArDataPCE(FAST_1 + i) = &HFF Then
                                ' The fourth byte is shown as two hex digits and a colon before
                                ' the word, e.g. a byte of 7 gives "$07:" followed by the ワード
                                ' text.
                                wrk1 = "$" & Hex(ArDataPCE(FAST_1 + i + 3)).PadLeft(2, CChar("0")) & ":" & ワード(FAST_1 + i + 2, FAST_1 + i + 1)
                            Else
                                wrk1 = "$" & ワード(FAST_1 + i + 2, FAST_1 + i + 1)
                            End If

                            Call 検索結果表示(FAST_1 + i, FAST_ROM, wrk1)
                            Application.DoEvents()
                        End If
                    Next
                Next
                FAST_1 = FAST_1 + 65536
            Next

            ' Same method 1 rule over the whole image, labelled with FAST_SRAM.
            For i = 0 To ArDataPCE.Length - 4
                For j = 0 To 68
                    If ArDataPCE(i) = IO_検索コード(j) AndAlso ArDataPCE(i + 2) >= READ_IO_bank AndAlso ArDataPCE(i + 2) <= READ_IO_L Then
                        flag = True
                        If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                            wrk1 = "$" & Hex(ArDataPCE(i + 3)).PadLeft(2, CChar("0")) & ":" & ワード(i + 2, i + 1)
                        Else
                            wrk1 = "$" & ワード(i + 2, i + 1)
                        End If

                        Call 検索結果表示(i, FAST_SRAM, wrk1)
                        Application.DoEvents()
                    End If
                Next
            Next

        ElseIf 検索方法 = 3 Then
            ' Method 3 does not consult IO_検索コード; it only looks at opcodes with the low nibble F
            ' and requires an exact three-byte match.
            FAST_1 = 0
            For FAST_2 = 0 To ArDataPCE.Length / (65536) - 1

                For i = 32768 To 65532
                    If ArDataPCE(FAST_1 + i) = &HF OrElse ArDataPCE(FAST_1 + i) = &H1F OrElse ArDataPCE(FAST_1 + i) = &H2F OrElse ArDataPCE(FAST_1 + i) = &H3F OrElse ArDataPCE(FAST_1 + i) = &H4F OrElse ArDataPCE(FAST_1 + i) = &H5F OrElse ArDataPCE(FAST_1 + i) = &H6F OrElse ArDataPCE(FAST_1 + i) = &H7F OrElse ArDataPCE(FAST_1 + i) = &H8F OrElse ArDataPCE(FAST_1 + i) = &H9F OrElse ArDataPCE(FAST_1 + i) = &HAF OrElse ArDataPCE(FAST_1 + i) = &HBF OrElse ArDataPCE(FAST_1 + i) = &HCF OrElse ArDataPCE(FAST_1 + i) = &HDF OrElse ArDataPCE(FAST_1 + i) = &HEF OrElse ArDataPCE(FAST_1 + i) = &HFF Then
                        ' The order is READ_IO_H, READ_IO_L, READ_IO_bank at i+1..i+3. Example:
                        ' with high &H12, low &H34 and bank &H56, only [op, &H12, &H34, &H56]
                        ' matches.
                        If ArDataPCE(FAST_1 + i + 1) = READ_IO_H AndAlso ArDataPCE(FAST_1 + i + 2) = READ_IO_L AndAlso ArDataPCE(FAST_1 + i + 3) = READ_IO_bank Then
                            flag = True
                            wrk1 = "$" & トリプル(FAST_1 + i + 3, FAST_1 + i + 2, FAST_1 + i + 1)
                            Call 検索結果表示(FAST_1 + i, FAST_ROM, wrk1)
                            Application.DoEvents()
                        End If
                    End If
                Next
                FAST_1 = FAST_1 + 65536
            Next

            For i = 0 To ArDataPCE.Length - 4
                If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                    If ArDataPCE(i + 1) = READ_IO_H AndAlso ArDataPCE(i + 2) = READ_IO_L AndAlso ArDataPCE(i + 3) = READ_IO_bank Then
                        flag = True
                        wrk1 = "$" & トリプル(i + 3, i + 2, i + 1)
                        Call 検索結果表示(i, FAST_SRAM, wrk1)
                        Application.DoEvents()
                    End If
                End If
            Next
        End If

        ' A method number other than 1, 2 or 3 runs no scan and leaves flag False, so the list
        ' still gets a "なし" row with the search name.
        If flag = False Then
            ReDim ad2(1)
            ad2(0) = "なし"
            ad2(1) = 検索名称
            Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ad2))
        End If


    End Sub


    ''' <summary>
    ''' Same three rules, but the image is split at Length / 2: hits in the first half carry
    ''' FAST_ROM and hits in the second half carry FAST_ROM + 64. All hits go through 検索結果表示_連続スキップ
    ''' rather than 検索結果表示, and there is no per-block pass.
    ''' </summary>
    Sub ROM検索_IO_SA1_SLOW()

        Dim i As Integer
        Dim j As Integer
        Dim flag As Boolean = False
        Dim ad2() As String
        Dim wrk1 As String

        Dim FAST_1 As Integer
        Dim FAST_2 As Integer

        Dim READ_IO_H As Integer        '検索バイト(上)
        Dim READ_IO_L As Integer        '検索バイト(下)

        Dim READ_IO_bank As Integer        '検索バンク

        Dim 検索名称 As String

        Dim 検索方法 As Integer
        Dim FAST_ROM As Integer
        Dim FAST_SRAM As Integer


        READ_IO_bank = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 2), 16)
        READ_IO_L = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 3), 16)
        READ_IO_H = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 4), 16)
        検索名称 = IO検索(Me.ComboBox_io.SelectedIndex, 1)

        検索方法 = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 5), 16)

        FAST_ROM = CRAT_INFO(ROM_MODE, 0, 0)
        FAST_SRAM = CRAT_INFO(ROM_MODE, 1, 0)

        If 検索方法 = 2 Then    '合計検索

            ' Example: for a 4 MiB image (&H400000 bytes) this loop covers start offsets
            ' 0..&H1FFFFC.
            For i = 0 To ArDataPCE.Length / 2 - 4
                For j = 0 To 68
                    If ArDataPCE(i) = IO_検索コード(j) AndAlso ArDataPCE(i + 1) >= READ_IO_L AndAlso ArDataPCE(i + 1) <= READ_IO_H AndAlso ArDataPCE(i + 2) = READ_IO_bank AndAlso ArDataPCE(i + 3) <> &H7E AndAlso ArDataPCE(i + 3) <> &H7F Then
                        If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                            flag = True
                            wrk1 = "$" & トリプル(i + 3, i + 2, i + 1)
                            ' 検索結果表示_連続スキップ is given the same offset, base and label arguments
                            ' that 検索結果表示 gets in the other subs.
                            Call 検索結果表示_連続スキップ(i, FAST_ROM, wrk1)
                            Application.DoEvents()
                        Else
                            flag = True
                            wrk1 = "$" & ワード(i + 2, i + 1)
                            Call 検索結果表示_連続スキップ(i, FAST_ROM, wrk1)
                            Application.DoEvents()
                        End If
                    End If
                Next
            Next

            ' The second half starts at Length / 2, &H200000 for 4 MiB, and runs to Length - 4;
            ' its hits are reported with a base 64 higher than the first half's.
            For i = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                For j = 0 To 68
                    If ArDataPCE(i) = IO_検索コード(j) AndAlso ArDataPCE(i + 1) >= READ_IO_L AndAlso ArDataPCE(i + 1) <= READ_IO_H AndAlso ArDataPCE(i + 2) = READ_IO_bank AndAlso ArDataPCE(i + 3) <> &H7E AndAlso ArDataPCE(i + 3) <> &H7F Then
                        If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                            flag = True
                            wrk1 = "$" & トリプル(i + 3, i + 2, i + 1)
                            Call 検索結果表示_連続スキップ(i, FAST_ROM + 64, wrk1)
                            Application.DoEvents()
                        Else
                            flag = True
                            wrk1 = "$" & ワード(i + 2, i + 1)
                            Call 検索結果表示_連続スキップ(i, FAST_ROM + 64, wrk1)
                            Application.DoEvents()
                        End If
                    End If
                Next
            Next

        ElseIf 検索方法 = 1 Then
            ' Method 1 rule as in ROM検索_IO_HIROM (third byte between the bank and low columns),
            ' applied to the first half of the image.
            For i = 0 To ArDataPCE.Length / 2 - 4
                For j = 0 To 68
                    If ArDataPCE(i) = IO_検索コード(j) AndAlso ArDataPCE(i + 2) >= READ_IO_bank AndAlso ArDataPCE(i + 2) <= READ_IO_L Then
                        flag = True
                        If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                            wrk1 = "$" & Hex(ArDataPCE(i + 3)).PadLeft(2, CChar("0")) & ":" & ワード(i + 2, i + 1)
                        Else
                            wrk1 = "$" & ワード(i + 2, i + 1)
                        End If
                        Call 検索結果表示_連続スキップ(i, FAST_ROM, wrk1)
                        Application.DoEvents()
                    End If
                Next
            Next

            ' Same rule over the second half, with base FAST_ROM + 64.
            For i = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                For j = 0 To 68
                    If ArDataPCE(i) = IO_検索コード(j) AndAlso ArDataPCE(i + 2) >= READ_IO_bank AndAlso ArDataPCE(i + 2) <= READ_IO_L Then
                        flag = True
                        If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                            wrk1 = "$" & Hex(ArDataPCE(i + 3)).PadLeft(2, CChar("0")) & ":" & ワード(i + 2, i + 1)
                        Else
                            wrk1 = "$" & ワード(i + 2, i + 1)
                        End If
                        Call 検索結果表示_連続スキップ(i, FAST_ROM + 64, wrk1)
                        Application.DoEvents()
                    End If
                Next
            Next

        ElseIf 検索方法 = 3 Then

            ' Method 3 exact match over the first half; IO_検索コード is not consulted.
            For i = 0 To ArDataPCE.Length / 2 - 4
                If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                    If ArDataPCE(i + 1) = READ_IO_H AndAlso ArDataPCE(i + 2) = READ_IO_L AndAlso ArDataPCE(i + 3) = READ_IO_bank Then
                        flag = True
                        wrk1 = "$" & トリプル(i + 3, i + 2, i + 1)
                        Call 検索結果表示_連続スキップ(i, FAST_ROM, wrk1)
                        Application.DoEvents()
                    End If
                End If
            Next

            For i = ArDataPCE.Length / 2 To ArDataPCE.Length - 4
                If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                    If ArDataPCE(i + 1) = READ_IO_H AndAlso ArDataPCE(i + 2) = READ_IO_L AndAlso ArDataPCE(i + 3) = READ_IO_bank Then
                        flag = True
                        wrk1 = "$" & トリプル(i + 3, i + 2, i + 1)
                        Call 検索結果表示_連続スキップ(i, FAST_ROM + 64, wrk1)
                        Application.DoEvents()
                    End If
                End If
            Next

        End If

        If flag = False Then
            ReDim ad2(1)
            ad2(0) = "なし"
            ad2(1) = 検索名称
            Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ad2))
        End If


    End Sub

    ''' <summary>
    ''' One pass over the whole image for each method, with every hit labelled FAST_ROM and reported
    ''' through 検索結果表示. Unlike ROM検索_IO_HIROM there is no separate 64 KiB-block pass, so each offset
    ''' is checked once per table entry.
    ''' </summary>
    Sub ROM検索_IO_SA1_FAST()

        Dim i As Integer
        Dim j As Integer
        Dim flag As Boolean = False
        Dim ad2() As String
        Dim wrk1 As String

        Dim FAST_1 As Integer
        Dim FAST_2 As Integer

        Dim READ_IO_H As Integer        '検索バイト(上)
        Dim READ_IO_L As Integer        '検索バイト(下)

        Dim READ_IO_bank As Integer        '検索バンク

        Dim 検索名称 As String

        Dim 検索方法 As Integer
        Dim FAST_ROM As Integer
        Dim FAST_SRAM As Integer


        READ_IO_bank = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 2), 16)
        READ_IO_L = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 3), 16)
        READ_IO_H = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 4), 16)
        検索名称 = IO検索(Me.ComboBox_io.SelectedIndex, 1)

        検索方法 = Convert.ToInt32(IO検索(Me.ComboBox_io.SelectedIndex, 5), 16)

        FAST_ROM = CRAT_INFO(ROM_MODE, 0, 0)
        FAST_SRAM = CRAT_INFO(ROM_MODE, 1, 0)

        If 検索方法 = 2 Then    '合計検索 


            ' Method 2 rule: table opcode, operand byte in READ_IO_L..READ_IO_H, bank byte equal,
            ' fourth byte not &H7E or &H7F.
            For i = 0 To ArDataPCE.Length - 4
                For j = 0 To 68
                    If ArDataPCE(i) = IO_検索コード(j) AndAlso ArDataPCE(i + 1) >= READ_IO_L AndAlso ArDataPCE(i + 1) <= READ_IO_H AndAlso ArDataPCE(i + 2) = READ_IO_bank AndAlso ArDataPCE(i + 3) <> &H7E AndAlso ArDataPCE(i + 3) <> &H7F Then
                        If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                            flag = True
                            wrk1 = "$" & トリプル(i + 3, i + 2, i + 1)
                            Call 検索結果表示(i, FAST_ROM, wrk1)
                            Application.DoEvents()
                        Else
                            flag = True
                            wrk1 = "$" & ワード(i + 2, i + 1)
                            Call 検索結果表示(i, FAST_ROM, wrk1)
                            Application.DoEvents()
                        End If
                    End If
                Next
            Next

        ElseIf 検索方法 = 1 Then

            For i = 0 To ArDataPCE.Length - 4
                For j = 0 To 68
                    ' Method 1 rule: only the third byte is range-checked, against the bank and
                    ' low columns.
                    If ArDataPCE(i) = IO_検索コード(j) AndAlso ArDataPCE(i + 2) >= READ_IO_bank AndAlso ArDataPCE(i + 2) <= READ_IO_L Then
                        If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                            wrk1 = "$" & Hex(ArDataPCE(i + 3)).PadLeft(2, CChar("0")) & ":" & ワード(i + 2, i + 1)
                        Else
                            wrk1 = "$" & ワード(i + 2, i + 1)
                        End If
                        flag = True
                        Call 検索結果表示(i, FAST_ROM, wrk1)
                        Application.DoEvents()
                    End If
                Next
            Next


        ElseIf 検索方法 = 3 Then

            ' Method 3 exact match over the whole image, restricted to opcodes with the low nibble
            ' F.
            For i = 0 To ArDataPCE.Length - 4
                If ArDataPCE(i) = &HF OrElse ArDataPCE(i) = &H1F OrElse ArDataPCE(i) = &H2F OrElse ArDataPCE(i) = &H3F OrElse ArDataPCE(i) = &H4F OrElse ArDataPCE(i) = &H5F OrElse ArDataPCE(i) = &H6F OrElse ArDataPCE(i) = &H7F OrElse ArDataPCE(i) = &H8F OrElse ArDataPCE(i) = &H9F OrElse ArDataPCE(i) = &HAF OrElse ArDataPCE(i) = &HBF OrElse ArDataPCE(i) = &HCF OrElse ArDataPCE(i) = &HDF OrElse ArDataPCE(i) = &HEF OrElse ArDataPCE(i) = &HFF Then
                    If ArDataPCE(i + 1) = READ_IO_H AndAlso ArDataPCE(i + 2) = READ_IO_L AndAlso ArDataPCE(i + 3) = READ_IO_bank Then
                        flag = True
                        wrk1 = "$" & トリプル(i + 3, i + 2, i + 1)
                        Call 検索結果表示(i, FAST_ROM, wrk1)
                        Application.DoEvents()
                    End If
                End If
            Next

        End If

        ' No hit from any method, or an unknown method number, produces the single "なし" row.
        If flag = False Then
            ReDim ad2(1)
            ad2(0) = "なし"
            ad2(1) = 検索名称
            Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ad2))
        End If


    End Sub

End Class
