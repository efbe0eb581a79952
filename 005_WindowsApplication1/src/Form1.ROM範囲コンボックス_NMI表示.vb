' Fills the ROM range combo box from the raw image in ArData, and shows the five vectors held at
' the top of M_MAP. The two list builders walk the block headers of each side in turn. A count
' byte near the start of each side sets how many headers to read. Each header becomes one combo
' line plus one entry at index HX in the shared parallel arrays (BLOCK03, SIDE, NO, L_NO, F_NAME,
' START_ADD, LOAD_ADD, LEN_DATA, TYPE_DATA), and its length field moves the cursor on to the next
' header. Both builders reset HX to 1 and only append to CmbBox_ROM, so when the box starts empty,
' combo item k pairs with array index k+1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub ROM範囲コンボックスFDS()  '2010.07.23

        ' Array slot 0 is never written here. Entries start at 1, and HX ends one past the last
        ' entry written, so all nine arrays must already have index 1 when this runs.
        HX = 1

        ' ArData(4) sets how many sides are scanned: 1 gives one pass (1-A), 2 gives 1-A and 1-B,
        ' and any other value gives all four.
        Dim maxLL As Integer
        If ArData(4) = &H1 Then
            maxLL = 1

        ElseIf ArData(4) = &H2 Then
            maxLL = 2
        Else
            maxLL = 4
        End If

        For Lc As Integer = 0 To maxLL - 1

            Dim START_P As Integer
            Dim NOX As String

            If Lc = 0 Then
                START_P = &H0
                NOX = "1-A"

            ElseIf Lc = 1 Then
                START_P = 65500
                NOX = "1-B"

            ElseIf Lc = 2 Then
                START_P = 131000
                NOX = "2-A"

            Else
                START_P = 196500
                NOX = "2-B"
            End If

            ' BOOT_P sits 13 bytes into the first header, so a header spans BOOT_P-13 to BOOT_P+3
            ' (17 bytes): the &H3 marker, two number bytes, an 8-byte name, the load address, the
            ' length, the kind byte and the &H4 marker.
            Dim BOOT_P As Integer = START_P + 87   '　$57
            ' Header count for this side. A count of zero leaves the side out of the list
            ' entirely.
            Dim MAX_P As Integer = ArData(START_P + 73)

            For Lx As Integer = 0 To MAX_P - 1

                ' Only a header whose marker bytes are &H3 and &H4 is decoded. Anything else
                ' becomes a placeholder line, but the cursor still advances by its length bytes
                ' below.
                If ArData(BOOT_P - 13) = &H3 AndAlso ArData(BOOT_P + 3) = &H4 Then  '　切り分け条件　＄3 と $4(仮決め）2
                    Dim SIDE02 As String = NOX
                    Dim NO02 As String = Hex(ArData(BOOT_P - 12)).PadLeft(2, "0"c)
                    Dim L_NO02 As String = Hex(ArData(BOOT_P - 11)).PadLeft(2, "0"c)

                    ' Zero bytes in the 8-byte name become spaces (&H20), so no NUL characters
                    ' reach the combo text.
                    Dim BYT8 As Byte() = New Byte(7) {}
                    For B As Integer = BOOT_P - 10 To BOOT_P - 3
                        If ArData(B) = &H0 Then
                            BYT8(B - (BOOT_P - 10)) = &H20
                        Else
                            BYT8(B - (BOOT_P - 10)) = ArData(B)
                        End If
                    Next
                    ' Code page 932 (Shift-JIS) lets double-byte Japanese names decode correctly.
                    Dim F_NAME02 As String = System.Text.Encoding.GetEncoding(932).GetString(BYT8)

                    ' Both 16-bit fields are stored low byte first, so the high byte is formatted
                    ' first: bytes &H00 and &H60 at BOOT_P-2 and BOOT_P-1 give "6000".
                    Dim LOAD_ADD02 As String = Hex(ArData(BOOT_P - 1)).PadLeft(2, "0"c) & Hex(ArData(BOOT_P - 2)).PadLeft(2, "0"c)
                    Dim LEN_DATA02 As String = Hex(ArData(BOOT_P + 1)).PadLeft(2, "0"c) & Hex(ArData(BOOT_P)).PadLeft(2, "0"c)

                    ' Kind byte 0 is split by load address: &H6000 and up is PRG, &H2000 to &H5FFF
                    ' is N T, and anything lower is RAM. Kind 2 is always N T, and every other
                    ' value is labelled CHR.
                    Dim MJ As String
                    If ArData(BOOT_P + 2) = &H0 Then
                        If Convert.ToInt32(LOAD_ADD02, 16) >= 24576 Then
                            MJ = "PRG"
                        ElseIf Convert.ToInt32(LOAD_ADD02, 16) >= 8192 Then
                            MJ = "N T"
                        Else
                            MJ = "RAM"
                        End If
                    ElseIf ArData(BOOT_P + 2) = &H2 Then
                        MJ = "N T"
                    Else
                        MJ = "CHR"    '2010.07.29
                    End If

                    Dim TYPE_DATA02 As String = MJ

                    Dim BN As Integer = Convert.ToInt32(LOAD_ADD02, 16)
                    Dim BB As Integer = Convert.ToInt32(LEN_DATA02, 16)
                    ' The end address is load + length - 1: load "6000" with length "1000" gives
                    ' 6000+1000-1 = "6FFF". No mask is applied, so a sum past &HFFFF prints five
                    ' digits.
                    Dim LEN_LOAD02 As String = Hex((BN + BB) - 1).PadLeft(4, "0"c)
                    ' PRG and RAM lines get a suffix: " C" on side 1-A when L_NO is not above
                    ' COLD_START, otherwise " *". N T and CHR lines get none.
                    If MJ = "PRG" OrElse MJ = "RAM" Then
                        If SIDE02 = "1-A" AndAlso Convert.ToInt32(L_NO02, 16) <= COLD_START Then
                            CmbBox_ROM.Items.Add(SIDE02 & "  " & NO02 & "  " & L_NO02 & "  " & F_NAME02 & "  " & LOAD_ADD02 & "-" & LEN_LOAD02 & "  " & LEN_DATA02 & "  " & TYPE_DATA02 & " C")
                        Else
                            CmbBox_ROM.Items.Add(SIDE02 & "  " & NO02 & "  " & L_NO02 & "  " & F_NAME02 & "  " & LOAD_ADD02 & "-" & LEN_LOAD02 & "  " & LEN_DATA02 & "  " & TYPE_DATA02 & " *")
                        End If
                    Else
                        CmbBox_ROM.Items.Add(SIDE02 & "  " & NO02 & "  " & L_NO02 & "  " & F_NAME02 & "  " & LOAD_ADD02 & "-" & LEN_LOAD02 & "  " & LEN_DATA02 & "  " & TYPE_DATA02)

                    End If

                    ' The BLOCK03 copy uses single spaces and carries no end address, so its
                    ' layout differs from the combo text.
                    BLOCK03(HX) = SIDE02 & " " & NO02 & " " & L_NO02 & " " & F_NAME02 & " " & LOAD_ADD02 & " " & LEN_DATA02 & " " & TYPE_DATA02
                    SIDE(HX) = SIDE02
                    NO(HX) = NO02
                    L_NO(HX) = L_NO02
                    F_NAME(HX) = F_NAME02
                    ' START_ADD points into ArData at the first byte after the 17-byte header.
                    START_ADD(HX) = BOOT_P + 4
                    LOAD_ADD(HX) = LOAD_ADD02
                    LEN_DATA(HX) = LEN_DATA02
                    TYPE_DATA(HX) = TYPE_DATA02
                    HX = HX + 1
                    ' Growing all nine arrays to HX keeps them the same length and leaves a spare
                    ' slot for the next write. HX has to stay in step with them, or the next
                    ' assignment goes out of range.
                    ReDim Preserve BLOCK03(HX), SIDE(HX), NO(HX), L_NO(HX), F_NAME(HX), START_ADD(HX), LOAD_ADD(HX), LEN_DATA(HX), TYPE_DATA(HX)
                Else
                    Dim SIDE02 As String = NOX
                    ' Placeholder numbering uses the loop index rather than a header byte. The
                    ' arrays get dash strings and START_ADD 0 instead of the question marks shown
                    ' in the list.
                    Dim NO02 As String = Hex(Lx).PadLeft(2, "0"c)
                    Dim L_NO02 As String = "?"
                    Dim F_NAME02 As String = "(書込なし)"
                    Dim LOAD_ADD02 As String = "?"
                    Dim LEN_DATA02 As String = "?"
                    Dim TYPE_DATA02 As String = "?"

                    CmbBox_ROM.Items.Add(SIDE02 & "  " & NO02 & "  " & L_NO02 & "  " & F_NAME02 & "  " & LOAD_ADD02 & "   - ?     " & LEN_DATA02 & "  " & TYPE_DATA02)

                    BLOCK03(HX) = SIDE02 & " " & NO02 & " " & L_NO02 & " " & F_NAME02 & " " & LOAD_ADD02 & " " & LEN_DATA02 & " " & TYPE_DATA02
                    SIDE(HX) = "---"
                    NO(HX) = "--"
                    L_NO(HX) = "--"
                    F_NAME(HX) = "-"
                    START_ADD(HX) = 0
                    LOAD_ADD(HX) = "----"
                    LEN_DATA(HX) = "----"
                    TYPE_DATA(HX) = "----"
                    HX = HX + 1
                    ReDim Preserve BLOCK03(HX), SIDE(HX), NO(HX), L_NO(HX), F_NAME(HX), START_ADD(HX), LOAD_ADD(HX), LEN_DATA(HX), TYPE_DATA(HX)

                End If

                ' Step to the next header by the length plus the 17 header bytes: length &H1000
                ' moves BOOT_P by 4096+17 = 4113. A placeholder also advances by whatever its two
                ' length bytes hold.
                BOOT_P = BOOT_P + (ArData(BOOT_P + 1) * 256 + ArData(BOOT_P) + 17)
            Next

        Next

    End Sub
    Public Sub ROM範囲コンボックスNES()  '2010.07.29

        HX = 1   '2011.02.01

        ' This is the same scan as ROM範囲コンボックスFDS, with a different layout. Here ArData(4) = 4
        ' means one side, 8 means two, and anything else means four.
        Dim maxLL As Integer
        If ArData(4) = &H4 Then '2013.04.25
            maxLL = 1

        ElseIf ArData(4) = &H8 Then '2013.04.25
            maxLL = 2
        Else
            maxLL = 4
        End If

        For Lc As Integer = 0 To maxLL - 1

            Dim START_P As Integer
            Dim NOX As String

            If Lc = 0 Then
                START_P = &H0
                NOX = "1-A"

            ElseIf Lc = 1 Then
                START_P = 65536
                NOX = "1-B"

            ElseIf Lc = 2 Then
                START_P = 131072
                NOX = "2-A"

            Else
                START_P = 196608
                NOX = "2-B"
            End If

            ' Headers here span BOOT_P-13 to BOOT_P+2 (16 bytes) with no trailing marker, and
            ' sides begin at multiples of 65536.
            Dim BOOT_P As Integer = START_P + 93   '　$5D
            Dim MAX_P As Integer = ArData(START_P + 79)

            For Lx As Integer = 0 To MAX_P - 1

                ' A header is accepted when its marker is &H3 and its kind byte is at most &H10,
                ' so kinds 1 and 3 to &H10 end up labelled CHR.
                If ArData(BOOT_P - 13) = &H3 AndAlso ArData(BOOT_P + 2) <= &H10 Then
                    Dim SIDE02 As String = NOX
                    Dim NO02 As String = Hex(ArData(BOOT_P - 12)).PadLeft(2, "0"c)
                    Dim L_NO02 As String = Hex(ArData(BOOT_P - 11)).PadLeft(2, "0"c)

                    Dim BYT8 As Byte() = New Byte(7) {}
                    For B As Integer = BOOT_P - 10 To BOOT_P - 3
                        If ArData(B) = &H0 Then
                            BYT8(B - (BOOT_P - 10)) = &H20
                        Else
                            BYT8(B - (BOOT_P - 10)) = ArData(B)
                        End If
                    Next
                    Dim F_NAME02 As String = System.Text.Encoding.GetEncoding(932).GetString(BYT8)

                    Dim LOAD_ADD02 As String = Hex(ArData(BOOT_P - 1)).PadLeft(2, "0"c) & Hex(ArData(BOOT_P - 2)).PadLeft(2, "0"c)
                    Dim LEN_DATA02 As String = Hex(ArData(BOOT_P + 1)).PadLeft(2, "0"c) & Hex(ArData(BOOT_P)).PadLeft(2, "0"c)

                    Dim MJ As String
                    If ArData(BOOT_P + 2) = &H0 Then
                        If Convert.ToInt32(LOAD_ADD02, 16) >= 24576 Then
                            MJ = "PRG"
                        ElseIf Convert.ToInt32(LOAD_ADD02, 16) >= 8192 Then
                            MJ = "N T"
                        Else
                            MJ = "RAM"
                        End If
                    ElseIf ArData(BOOT_P + 2) = &H2 Then
                        MJ = "N T"
                    Else
                        MJ = "CHR"    '2010.07.29
                    End If

                    Dim TYPE_DATA02 As String = MJ

                    Dim BN As Integer = Convert.ToInt32(LOAD_ADD02, 16)
                    Dim BB As Integer = Convert.ToInt32(LEN_DATA02, 16)
                    Dim LEN_LOAD02 As String = Hex((BN + BB) - 1).PadLeft(4, "0"c)
                    If MJ = "PRG" OrElse MJ = "RAM" Then
                        If SIDE02 = "1-A" AndAlso Convert.ToInt32(L_NO02, 16) <= COLD_START Then
                            CmbBox_ROM.Items.Add(SIDE02 & "  " & NO02 & "  " & L_NO02 & "  " & F_NAME02 & "  " & LOAD_ADD02 & "-" & LEN_LOAD02 & "  " & LEN_DATA02 & "  " & TYPE_DATA02 & " C")
                        Else
                            CmbBox_ROM.Items.Add(SIDE02 & "  " & NO02 & "  " & L_NO02 & "  " & F_NAME02 & "  " & LOAD_ADD02 & "-" & LEN_LOAD02 & "  " & LEN_DATA02 & "  " & TYPE_DATA02 & " *")
                        End If
                    Else
                        CmbBox_ROM.Items.Add(SIDE02 & "  " & NO02 & "  " & L_NO02 & "  " & F_NAME02 & "  " & LOAD_ADD02 & "-" & LEN_LOAD02 & "  " & LEN_DATA02 & "  " & TYPE_DATA02)

                    End If

                    BLOCK03(HX) = SIDE02 & " " & NO02 & " " & L_NO02 & " " & F_NAME02 & " " & LOAD_ADD02 & " " & LEN_DATA02 & " " & TYPE_DATA02
                    SIDE(HX) = SIDE02
                    NO(HX) = NO02
                    L_NO(HX) = L_NO02
                    F_NAME(HX) = F_NAME02
                    ' Block data starts right after the 16-byte header, one byte earlier relative
                    ' to BOOT_P than in the 17-byte layout above.
                    START_ADD(HX) = BOOT_P + 3
                    LOAD_ADD(HX) = LOAD_ADD02
                    LEN_DATA(HX) = LEN_DATA02
                    TYPE_DATA(HX) = TYPE_DATA02
                    HX = HX + 1
                    ReDim Preserve BLOCK03(HX), SIDE(HX), NO(HX), L_NO(HX), F_NAME(HX), START_ADD(HX), LOAD_ADD(HX), LEN_DATA(HX), TYPE_DATA(HX)
                Else
                    Dim SIDE02 As String = NOX
                    Dim NO02 As String = Hex(Lx).PadLeft(2, "0"c)
                    Dim L_NO02 As String = "?"
                    Dim F_NAME02 As String = "(書込なし)"
                    Dim LOAD_ADD02 As String = "?"
                    Dim LEN_DATA02 As String = "?"
                    Dim TYPE_DATA02 As String = "?"

                    CmbBox_ROM.Items.Add(SIDE02 & "  " & NO02 & "  " & L_NO02 & "  " & F_NAME02 & "  " & LOAD_ADD02 & "   - ?     " & LEN_DATA02 & "  " & TYPE_DATA02)

                    BLOCK03(HX) = SIDE02 & " " & NO02 & " " & L_NO02 & " " & F_NAME02 & " " & LOAD_ADD02 & " " & LEN_DATA02 & " " & TYPE_DATA02
                    SIDE(HX) = "---"
                    NO(HX) = "--"
                    L_NO(HX) = "--"
                    F_NAME(HX) = "-"
                    START_ADD(HX) = 0
                    LOAD_ADD(HX) = "----"
                    LEN_DATA(HX) = "----"
                    TYPE_DATA(HX) = "----"
                    HX = HX + 1
                    ReDim Preserve BLOCK03(HX), SIDE(HX), NO(HX), L_NO(HX), F_NAME(HX), START_ADD(HX), LOAD_ADD(HX), LEN_DATA(HX), TYPE_DATA(HX)

                End If

                ' Advance by the length plus the 16 header bytes: length &H0200 moves BOOT_P by
                ' 512+16 = 528.
                BOOT_P = BOOT_P + (ArData(BOOT_P + 1) * 256 + ArData(BOOT_P) + 16)
            Next

        Next
    End Sub
    Public Sub NMI表示()
        ' Each vector is a little-endian word in M_MAP at 57334-57343 (&HDFF6-&HDFFF), shown high
        ' byte first: &H20 at 57340 and &HE0 at 57341 give RST "E020".
        Dim NMI1 As String = Hex(M_MAP(57335)).PadLeft(2, "0"c) & Hex(M_MAP(57334)).PadLeft(2, "0"c)  '&HDFF7＝＄57　D800　Boot　D000 後半 D800以降
        Dim NMI2 As String = Hex(M_MAP(57337)).PadLeft(2, "0"c) & Hex(M_MAP(57336)).PadLeft(2, "0"c)
        Dim NMI3 As String = Hex(M_MAP(57339)).PadLeft(2, "0"c) & Hex(M_MAP(57338)).PadLeft(2, "0"c)
        Dim RST As String = Hex(M_MAP(57341)).PadLeft(2, "0"c) & Hex(M_MAP(57340)).PadLeft(2, "0"c)
        Dim IRQ As String = Hex(M_MAP(57343)).PadLeft(2, "0"c) & Hex(M_MAP(57342)).PadLeft(2, "0"c)

        ' Words that are all zero or all ones are shown as "$----". The test compares the
        ' four-digit text, which the two-digit padding of each byte guarantees.
        If NMI1 = "0000" OrElse NMI1 = "FFFF" Then
            LinkLabel_NMI1.Text = "NMI-1:$----"
        Else
            LinkLabel_NMI1.Text = "NMI-1:$" & NMI1
        End If
        If NMI2 = "0000" OrElse NMI2 = "FFFF" Then
            LinkLabel_NMI2.Text = "NMI-2:$----"
        Else
            LinkLabel_NMI2.Text = "NMI-2:$" & NMI2
        End If
        If NMI3 = "0000" OrElse NMI3 = "FFFF" Then
            LinkLabel_NMI3.Text = "NMI-3:$----"
        Else
            LinkLabel_NMI3.Text = "NMI-3:$" & NMI3
        End If
        If RST = "0000" OrElse RST = "FFFF" Then
            LinkLabel_RST.Text = "RST:$----"
        Else
            LinkLabel_RST.Text = "RST:$" & RST
        End If

        If IRQ = "0000" OrElse IRQ = "FFFF" Then
            LinkLabel_IRQ.Text = "IRQ:$----"
        Else
            LinkLabel_IRQ.Text = "IRQ:$" & IRQ
        End If
    End Sub

End Class
