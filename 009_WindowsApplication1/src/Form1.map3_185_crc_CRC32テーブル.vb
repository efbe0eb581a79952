Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Looks the current ROM up in this table of known checksums and, on a match, copies that row's
    ''' start and end addresses.
    ''' </summary>
    Sub map3_crc()

        ' This must run before the loop because the loop reads CRC. Each lookup sub calls it
        ' again, so the value compared is whatever this call leaves in CRC.
        CRC計算()

        ' Row index for the scan at the end of this sub. After Exit For it is left on the matching
        ' row, though nothing below reads it again.
        Dim a As Integer
        ' Bounds are inclusive, so this is 69 rows of 5 columns. Column 0 is the checksum, columns
        ' 1 and 2 are further checksums that share the row's addresses, column 3 is the start
        ' address and column 4 is the end address. The loop's upper bound must change along with
        ' the first bound when rows are added.
        Dim MAP3_CRC(68, 4) As String
        ' A row with no further checksums holds "" in columns 1 and 2.
        MAP3_CRC(0, 0) = "25468546"
        ' The loop compares columns 1 and 2 against CRC exactly as it compares column 0. Any
        ' checksum written into one of these cells becomes a full alias for this row's start and
        ' end addresses.
        MAP3_CRC(0, 1) = ""
        MAP3_CRC(0, 2) = ""
        ' Start and end are kept as four-digit hex text, not as numbers, and are copied as text
        ' into bank_S and bank_E, so whatever reads those fields must parse them. For this row,
        ' F087 minus F084 is 3, so counting both ends the span is 4 addresses.
        MAP3_CRC(0, 3) = "F084"
        MAP3_CRC(0, 4) = "F087"
        ' Row order only matters when two rows hold the same checksum, because the scan keeps the
        ' first hit. Otherwise rows can be reordered, provided every index from 0 to 68 still
        ' holds a row.
        MAP3_CRC(1, 0) = "D8EFF0DF"
        MAP3_CRC(1, 1) = ""
        MAP3_CRC(1, 2) = ""
        MAP3_CRC(1, 3) = "8ACE"
        MAP3_CRC(1, 4) = "8AD1"
        ' Spans differ in length from row to row. Here C604 minus C5F2 is hex 12 (18), so the span
        ' holds 19 addresses, while most rows around it hold 4. Code that reads bank_S and bank_E
        ' cannot assume a fixed length.
        MAP3_CRC(2, 0) = "88053D25"
        MAP3_CRC(2, 1) = ""
        MAP3_CRC(2, 2) = ""
        MAP3_CRC(2, 3) = "C5F2"
        MAP3_CRC(2, 4) = "C604"
        MAP3_CRC(3, 0) = "1B421E9C"
        MAP3_CRC(3, 1) = ""
        MAP3_CRC(3, 2) = ""
        MAP3_CRC(3, 3) = "D044"
        MAP3_CRC(3, 4) = "D047"
        MAP3_CRC(4, 0) = "D821A1C6"
        MAP3_CRC(4, 1) = ""
        MAP3_CRC(4, 2) = ""
        MAP3_CRC(4, 3) = "80EF"
        MAP3_CRC(4, 4) = "80F2"
        MAP3_CRC(5, 0) = "9D34EDC5"
        MAP3_CRC(5, 1) = ""
        MAP3_CRC(5, 2) = ""
        MAP3_CRC(5, 3) = "FFF0"
        MAP3_CRC(5, 4) = "FFF3"
        MAP3_CRC(6, 0) = "60A3B803"
        MAP3_CRC(6, 1) = ""
        MAP3_CRC(6, 2) = ""
        ' Several rows (6, 19, 22 to 25 and more) carry the same 8000 to 8003 pair under different
        ' checksums. Repeated addresses are harmless, because only the checksum selects a row.
        MAP3_CRC(6, 3) = "8000"
        MAP3_CRC(6, 4) = "8003"
        MAP3_CRC(7, 0) = "E3E2C3BF"
        MAP3_CRC(7, 1) = ""
        MAP3_CRC(7, 2) = ""
        MAP3_CRC(7, 3) = "8252"
        MAP3_CRC(7, 4) = "8255"
        MAP3_CRC(8, 0) = "6A457A43"
        MAP3_CRC(8, 1) = ""
        MAP3_CRC(8, 2) = ""
        MAP3_CRC(8, 3) = "B7FF"
        MAP3_CRC(8, 4) = "B802"
        MAP3_CRC(9, 0) = "AC136F2D"
        MAP3_CRC(9, 1) = ""
        MAP3_CRC(9, 2) = ""
        MAP3_CRC(9, 3) = "B3BB"
        MAP3_CRC(9, 4) = "B3BE"
        MAP3_CRC(10, 0) = "4057C51B"
        MAP3_CRC(10, 1) = ""
        MAP3_CRC(10, 2) = ""
        MAP3_CRC(10, 3) = "8794"
        MAP3_CRC(10, 4) = "9787"
        MAP3_CRC(11, 0) = "684AFCCD"
        MAP3_CRC(11, 1) = ""
        MAP3_CRC(11, 2) = ""
        MAP3_CRC(11, 3) = "819D"
        MAP3_CRC(11, 4) = "81A0"
        MAP3_CRC(12, 0) = "9FD35802"
        MAP3_CRC(12, 1) = ""
        MAP3_CRC(12, 2) = ""
        MAP3_CRC(12, 3) = "8222"
        MAP3_CRC(12, 4) = "8225"
        MAP3_CRC(13, 0) = "8B4A2866"
        MAP3_CRC(13, 1) = ""
        MAP3_CRC(13, 2) = ""
        MAP3_CRC(13, 3) = "805E"
        MAP3_CRC(13, 4) = "8061"
        MAP3_CRC(14, 0) = "9AACD75D"
        MAP3_CRC(14, 1) = ""
        MAP3_CRC(14, 2) = ""
        MAP3_CRC(14, 3) = "8050"
        MAP3_CRC(14, 4) = "8053"
        MAP3_CRC(15, 0) = "60AD090A"
        MAP3_CRC(15, 1) = ""
        MAP3_CRC(15, 2) = ""
        MAP3_CRC(15, 3) = "FBCF"
        MAP3_CRC(15, 4) = "FBD1"
        MAP3_CRC(16, 0) = "31A56913"
        MAP3_CRC(16, 1) = ""
        MAP3_CRC(16, 2) = ""
        ' Row 16 spans only two addresses, 805C and 805D, since the end is just one above the
        ' start.
        MAP3_CRC(16, 3) = "805C"
        MAP3_CRC(16, 4) = "805D"
        MAP3_CRC(17, 0) = "3E00A373"
        MAP3_CRC(17, 1) = ""
        MAP3_CRC(17, 2) = ""
        MAP3_CRC(17, 3) = "E4F1"
        MAP3_CRC(17, 4) = "E4F4"
        MAP3_CRC(18, 0) = "3BF55966"
        MAP3_CRC(18, 1) = ""
        MAP3_CRC(18, 2) = ""
        MAP3_CRC(18, 3) = "FFF4"
        MAP3_CRC(18, 4) = "FFF7"
        MAP3_CRC(19, 0) = "E8AF6FF5"
        MAP3_CRC(19, 1) = ""
        MAP3_CRC(19, 2) = ""
        MAP3_CRC(19, 3) = "8000"
        MAP3_CRC(19, 4) = "8003"
        MAP3_CRC(20, 0) = "7FA2CC55"
        MAP3_CRC(20, 1) = ""
        MAP3_CRC(20, 2) = ""
        MAP3_CRC(20, 3) = "817C"
        MAP3_CRC(20, 4) = "817F"
        MAP3_CRC(21, 0) = "EA90F3E2"
        MAP3_CRC(21, 1) = ""
        MAP3_CRC(21, 2) = ""
        MAP3_CRC(21, 3) = "F910"
        MAP3_CRC(21, 4) = "F913"
        MAP3_CRC(22, 0) = "2E68ACFC"
        MAP3_CRC(22, 1) = ""
        MAP3_CRC(22, 2) = ""
        MAP3_CRC(22, 3) = "8000"
        MAP3_CRC(22, 4) = "8003"
        MAP3_CRC(23, 0) = "EA89963F"
        MAP3_CRC(23, 1) = ""
        MAP3_CRC(23, 2) = ""
        MAP3_CRC(23, 3) = "8000"
        MAP3_CRC(23, 4) = "8003"
        MAP3_CRC(24, 0) = "3275FD7E"
        MAP3_CRC(24, 1) = ""
        MAP3_CRC(24, 2) = ""
        MAP3_CRC(24, 3) = "8000"
        MAP3_CRC(24, 4) = "8003"
        MAP3_CRC(25, 0) = "FA6D4281"
        MAP3_CRC(25, 1) = ""
        MAP3_CRC(25, 2) = ""
        MAP3_CRC(25, 3) = "8000"
        MAP3_CRC(25, 4) = "8003"
        MAP3_CRC(26, 0) = "0CD79B71"
        MAP3_CRC(26, 1) = ""
        MAP3_CRC(26, 2) = ""
        MAP3_CRC(26, 3) = "82DC"
        MAP3_CRC(26, 4) = "82DF"
        MAP3_CRC(27, 0) = "D89E5A67"
        MAP3_CRC(27, 1) = ""
        MAP3_CRC(27, 2) = ""
        MAP3_CRC(27, 3) = "9FF1"
        MAP3_CRC(27, 4) = "9FF2"
        MAP3_CRC(28, 0) = "29DE87AF"
        MAP3_CRC(28, 1) = ""
        MAP3_CRC(28, 2) = ""
        MAP3_CRC(28, 3) = "F2D9"
        MAP3_CRC(28, 4) = "F2DC"
        MAP3_CRC(29, 0) = "43B0944B"
        MAP3_CRC(29, 1) = ""
        MAP3_CRC(29, 2) = ""
        MAP3_CRC(29, 3) = "B08D"
        MAP3_CRC(29, 4) = "B090"
        MAP3_CRC(30, 0) = "092EC15C"
        MAP3_CRC(30, 1) = ""
        MAP3_CRC(30, 2) = ""
        MAP3_CRC(30, 3) = "808A"
        MAP3_CRC(30, 4) = "808B"
        MAP3_CRC(31, 0) = "9E4701CB"
        MAP3_CRC(31, 1) = ""
        MAP3_CRC(31, 2) = ""
        MAP3_CRC(31, 3) = "DB9A"
        MAP3_CRC(31, 4) = "DB9D"
        MAP3_CRC(32, 0) = "2F128512"
        MAP3_CRC(32, 1) = ""
        MAP3_CRC(32, 2) = ""
        MAP3_CRC(32, 3) = "8000"
        ' Row 32 runs from 8000 to 800F: hex F (15) apart, so 16 addresses counting both ends.
        MAP3_CRC(32, 4) = "800F"
        MAP3_CRC(33, 0) = "B786AB95"
        ' With a second checksum on a row, both images get the same start and end.
        MAP3_CRC(33, 1) = "9E66A66B"
        MAP3_CRC(33, 2) = ""
        MAP3_CRC(33, 3) = "A0C3"
        MAP3_CRC(33, 4) = "A0C6"
        MAP3_CRC(34, 0) = "6776A977"
        MAP3_CRC(34, 1) = ""
        MAP3_CRC(34, 2) = ""
        MAP3_CRC(34, 3) = "8000"
        MAP3_CRC(34, 4) = "8003"
        MAP3_CRC(35, 0) = "90ECDADE"
        MAP3_CRC(35, 1) = ""
        MAP3_CRC(35, 2) = ""
        MAP3_CRC(35, 3) = "B800"
        MAP3_CRC(35, 4) = "B803"
        MAP3_CRC(36, 0) = "6CCA1C1F"
        MAP3_CRC(36, 1) = ""
        MAP3_CRC(36, 2) = ""
        MAP3_CRC(36, 3) = "FB04"
        MAP3_CRC(36, 4) = "FB07"
        MAP3_CRC(37, 0) = "38645C11"
        ' Row 37 also carries a second checksum in column 1. Either 38645C11 or 4BB6B430 in CRC
        ' yields 8323 to 8326.
        MAP3_CRC(37, 1) = "4BB6B430"
        MAP3_CRC(37, 2) = ""
        MAP3_CRC(37, 3) = "8323"
        MAP3_CRC(37, 4) = "8326"
        MAP3_CRC(38, 0) = "8A12A7D9"
        MAP3_CRC(38, 1) = ""
        MAP3_CRC(38, 2) = ""
        MAP3_CRC(38, 3) = "FC57"
        MAP3_CRC(38, 4) = "FC5A"
        MAP3_CRC(39, 0) = "B811C054"
        MAP3_CRC(39, 1) = ""
        MAP3_CRC(39, 2) = ""
        MAP3_CRC(39, 3) = "8000"
        MAP3_CRC(39, 4) = "8003"
        MAP3_CRC(40, 0) = "5CD5FDA4"
        MAP3_CRC(40, 1) = ""
        MAP3_CRC(40, 2) = ""
        MAP3_CRC(40, 3) = "8014"
        MAP3_CRC(40, 4) = "8017"
        MAP3_CRC(41, 0) = "0115EAF0"
        ' Row 41 is the only row here with all three checksum columns filled. Any of the three
        ' values in CRC selects C001 to C002.
        MAP3_CRC(41, 1) = "D074653D"
        MAP3_CRC(41, 2) = "5C5A1AB8"
        MAP3_CRC(41, 3) = "C001"
        MAP3_CRC(41, 4) = "C002"
        MAP3_CRC(42, 0) = "9044550E"
        MAP3_CRC(42, 1) = ""
        MAP3_CRC(42, 2) = ""
        MAP3_CRC(42, 3) = "BA33"
        MAP3_CRC(42, 4) = "BA36"
        MAP3_CRC(43, 0) = "FA7E02FA"
        MAP3_CRC(43, 1) = ""
        MAP3_CRC(43, 2) = ""
        MAP3_CRC(43, 3) = "828C"
        MAP3_CRC(43, 4) = "828F"
        MAP3_CRC(44, 0) = "C7BCC981"
        MAP3_CRC(44, 1) = ""
        MAP3_CRC(44, 2) = ""
        MAP3_CRC(44, 3) = "DF21"
        MAP3_CRC(44, 4) = "DF24"
        MAP3_CRC(45, 0) = "1773F76D"
        MAP3_CRC(45, 1) = "69FEECB2"
        MAP3_CRC(45, 2) = ""
        MAP3_CRC(45, 3) = "8234"
        MAP3_CRC(45, 4) = "8237"
        MAP3_CRC(46, 0) = "0719260C"
        MAP3_CRC(46, 1) = ""
        MAP3_CRC(46, 2) = ""
        MAP3_CRC(46, 3) = "8000"
        MAP3_CRC(46, 4) = "8003"
        MAP3_CRC(47, 0) = "EC8A884F"
        MAP3_CRC(47, 1) = ""
        MAP3_CRC(47, 2) = ""
        MAP3_CRC(47, 3) = "8000"
        MAP3_CRC(47, 4) = "8003"
        MAP3_CRC(48, 0) = "7080D1F8"
        MAP3_CRC(48, 1) = ""
        MAP3_CRC(48, 2) = ""
        MAP3_CRC(48, 3) = "8000"
        MAP3_CRC(48, 4) = "8003"
        MAP3_CRC(49, 0) = "9A808C3B"
        MAP3_CRC(49, 1) = ""
        MAP3_CRC(49, 2) = ""
        MAP3_CRC(49, 3) = "FF70"
        MAP3_CRC(49, 4) = "FF73"
        MAP3_CRC(50, 0) = "8F4497EE"
        MAP3_CRC(50, 1) = ""
        MAP3_CRC(50, 2) = ""
        MAP3_CRC(50, 3) = "997A"
        MAP3_CRC(50, 4) = "997B"
        MAP3_CRC(51, 0) = "485AC098"
        MAP3_CRC(51, 1) = ""
        MAP3_CRC(51, 2) = ""
        MAP3_CRC(51, 3) = "8000"
        MAP3_CRC(51, 4) = "8003"
        MAP3_CRC(52, 0) = "2C043781"
        MAP3_CRC(52, 1) = ""
        MAP3_CRC(52, 2) = ""
        MAP3_CRC(52, 3) = "800B"
        MAP3_CRC(52, 4) = "800E"
        MAP3_CRC(53, 0) = "9992F445"
        MAP3_CRC(53, 1) = ""
        MAP3_CRC(53, 2) = ""
        ' F207 minus F200 is 7, so this row names 8 addresses.
        MAP3_CRC(53, 3) = "F200"
        MAP3_CRC(53, 4) = "F207"
        MAP3_CRC(54, 0) = "EB465156"
        MAP3_CRC(54, 1) = ""
        MAP3_CRC(54, 2) = ""
        MAP3_CRC(54, 3) = "8000"
        MAP3_CRC(54, 4) = "8003"
        MAP3_CRC(55, 0) = "1829616A"
        MAP3_CRC(55, 1) = ""
        MAP3_CRC(55, 2) = ""
        MAP3_CRC(55, 3) = "ABF7"
        MAP3_CRC(55, 4) = "ABFA"
        MAP3_CRC(56, 0) = "E1C03EB6"
        MAP3_CRC(56, 1) = ""
        MAP3_CRC(56, 2) = ""
        MAP3_CRC(56, 3) = "8215"
        MAP3_CRC(56, 4) = "8218"
        MAP3_CRC(57, 0) = "8752DCCB"
        MAP3_CRC(57, 1) = ""
        MAP3_CRC(57, 2) = ""
        MAP3_CRC(57, 3) = "FFD0"
        MAP3_CRC(57, 4) = "FFD3"
        MAP3_CRC(58, 0) = "3FC1DC19"
        MAP3_CRC(58, 1) = ""
        MAP3_CRC(58, 2) = ""
        MAP3_CRC(58, 3) = "80BB"
        MAP3_CRC(58, 4) = "80BE"
        MAP3_CRC(59, 0) = "555042B3"
        MAP3_CRC(59, 1) = ""
        MAP3_CRC(59, 2) = ""
        MAP3_CRC(59, 3) = "A89D"
        MAP3_CRC(59, 4) = "A8A0"
        MAP3_CRC(60, 0) = "F7B852E4"
        MAP3_CRC(60, 1) = ""
        MAP3_CRC(60, 2) = ""
        MAP3_CRC(60, 3) = "8003"
        MAP3_CRC(60, 4) = "8006"
        MAP3_CRC(61, 0) = "26BB1C8C"
        MAP3_CRC(61, 1) = ""
        MAP3_CRC(61, 2) = ""
        MAP3_CRC(61, 3) = "C595"
        MAP3_CRC(61, 4) = "C598"
        MAP3_CRC(62, 0) = "3D95D866"
        MAP3_CRC(62, 1) = ""
        MAP3_CRC(62, 2) = ""
        MAP3_CRC(62, 3) = "FFD8"
        MAP3_CRC(62, 4) = "FFDB"
        MAP3_CRC(63, 0) = "9A23A458"
        MAP3_CRC(63, 1) = ""
        MAP3_CRC(63, 2) = ""
        MAP3_CRC(63, 3) = "C2A9"
        ' C2B0 minus C2A9 is 7, so this row also names 8 addresses, crossing the C2AF to C2B0
        ' boundary within one span.
        MAP3_CRC(63, 4) = "C2B0"


        MAP3_CRC(65, 0) = "535C5446"
        MAP3_CRC(65, 1) = ""
        MAP3_CRC(65, 2) = ""
        MAP3_CRC(65, 3) = "9D04"
        MAP3_CRC(65, 4) = "9D0B"
        MAP3_CRC(66, 0) = "E8829001"
        MAP3_CRC(66, 1) = ""
        MAP3_CRC(66, 2) = ""
        MAP3_CRC(66, 3) = "8DA8"
        MAP3_CRC(66, 4) = "8DAF"
        MAP3_CRC(67, 0) = "73C09BCB"
        MAP3_CRC(67, 1) = ""
        MAP3_CRC(67, 2) = ""
        MAP3_CRC(67, 3) = "80AE"
        MAP3_CRC(67, 4) = "80B5"
        MAP3_CRC(68, 0) = "C58EEA57"
        ' Row 68 is the last index of the first array bound, and it matches the 68 in the For
        ' statement below. A row added past it would need both bounds raised.
        MAP3_CRC(68, 1) = "2F52BBE0"
        MAP3_CRC(68, 2) = ""
        MAP3_CRC(68, 3) = "F365"
        MAP3_CRC(68, 4) = "F368"

        ' Scans in row order and stops at the first hit. If a checksum were listed twice, only the
        ' earlier row would count.
        For a = 0 To 68
            ' Columns 0, 1 and 2 are tested here.
            If CRC = MAP3_CRC(a, 0) OrElse CRC = MAP3_CRC(a, 1) OrElse CRC = MAP3_CRC(a, 2) Then
                ' Nothing in this sub sets the flag back to False. After a miss, it still holds
                ' whatever value it had before the call, and so do bank_S and bank_E.
                map237_ONOFF = True
                ' Worked case: with CRC equal to "9E66A66B", rows 0 to 32 fail on all three
                ' columns. Row 33 fails column 0 and hits column 1, so bank_S becomes "A0C3" and
                ' bank_E becomes "A0C6".
                bank_S = MAP3_CRC(a, 3)
                bank_E = MAP3_CRC(a, 4)
                ' Leaving the loop here stops any later row from overwriting bank_S and bank_E.
                ' Without it, the last matching row would win instead of the first.
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Works the same way as map3_crc, over its own three-row table.
    ''' </summary>
    Sub map7_crc()  'AOROM
        ' Each lookup sub recomputes CRC before its own scan, so its result comes from this call
        ' and not from a lookup that ran earlier.
        CRC計算()

        ' Row index, used the same way as in map3_crc.
        Dim a As Integer
        ' Three rows, 0 to 2, and the bound of the For loop below must match.
        Dim MAP7_CRC(2, 4) As String
        MAP7_CRC(0, 0) = "A72FDE03"
        MAP7_CRC(0, 1) = ""
        MAP7_CRC(0, 2) = ""
        MAP7_CRC(0, 3) = "8000"
        ' Row 0 names the four addresses 8000 to 8003.
        MAP7_CRC(0, 4) = "8003"


        MAP7_CRC(1, 0) = "A91460B8"
        MAP7_CRC(1, 1) = ""
        MAP7_CRC(1, 2) = ""
        MAP7_CRC(1, 3) = "FE11"
        MAP7_CRC(1, 4) = "FE14"
        MAP7_CRC(2, 0) = "9806CB84"
        MAP7_CRC(2, 1) = ""
        MAP7_CRC(2, 2) = ""
        MAP7_CRC(2, 3) = "FFD7"
        ' FFDE minus FFD7 is 7, so this row covers 8 addresses.
        MAP7_CRC(2, 4) = "FFDE"

        ' When nothing matches, bank_S, bank_E and map237_ONOFF are left unchanged.
        For a = 0 To 2
            ' Only columns 0 and 1 are compared here. Column 2 is filled but never read, so a
            ' checksum written there would not select its row.
            If CRC = MAP7_CRC(a, 0) OrElse CRC = MAP7_CRC(a, 1) Then
                map237_ONOFF = True
                bank_S = MAP7_CRC(a, 3)
                bank_E = MAP7_CRC(a, 4)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works the same way, but a row here can carry up to three checksums and all three are tested.
    ''' </summary>
    Sub map66_crc()
        CRC計算()

        Dim a As Integer
        ' Ten rows, indexed 0 to 9, with the loop bound below set to match.
        Dim MAP66_CRC(9, 4) As String
        ' Row 0 lists three checksums for one pair of addresses.
        MAP66_CRC(0, 0) = "6BBE2BE5"
        MAP66_CRC(0, 1) = "61B4295A"
        MAP66_CRC(0, 2) = "D6CC1F78"
        MAP66_CRC(0, 3) = "8000"
        ' Start and end are both 8000, so this row names one address. Any of its three checksums
        ' selects it.
        MAP66_CRC(0, 4) = "8000"
        MAP66_CRC(1, 0) = "CE07194F"
        MAP66_CRC(1, 1) = ""
        MAP66_CRC(1, 2) = ""
        MAP66_CRC(1, 3) = "FE4A"
        ' FE59 minus FE4A is F (15), so this row spans 16 addresses. Rows 1, 3, 4, 6, 8 and 9 all
        ' hold spans of exactly that length.
        MAP66_CRC(1, 4) = "FE59"
        MAP66_CRC(2, 0) = "E46B1C5D"
        ' Row 2 carries two checksums, and both select the single address 6000. Rows 5 and 7 give
        ' the same address under their own checksums.
        MAP66_CRC(2, 1) = "3293AFEA"
        MAP66_CRC(2, 2) = ""
        ' Start and end are equal here, so a row can name a single address instead of a span.
        MAP66_CRC(2, 3) = "6000"
        MAP66_CRC(2, 4) = "6000"
        MAP66_CRC(3, 0) = "9552E8DF"
        MAP66_CRC(3, 1) = ""
        MAP66_CRC(3, 2) = ""
        MAP66_CRC(3, 3) = "FFCC"
        MAP66_CRC(3, 4) = "FFDB"
        MAP66_CRC(4, 0) = "BDE3AE9B"
        MAP66_CRC(4, 1) = ""
        MAP66_CRC(4, 2) = ""
        MAP66_CRC(4, 3) = "8261"
        MAP66_CRC(4, 4) = "8270"
        MAP66_CRC(5, 0) = "6BC65D7E"
        MAP66_CRC(5, 1) = ""
        MAP66_CRC(5, 2) = ""
        MAP66_CRC(5, 3) = "6000"
        MAP66_CRC(5, 4) = "6000"
        MAP66_CRC(6, 0) = "2526C943"
        MAP66_CRC(6, 1) = ""
        MAP66_CRC(6, 2) = ""
        MAP66_CRC(6, 3) = "812F"
        MAP66_CRC(6, 4) = "813E"
        MAP66_CRC(7, 0) = "EC40E71B"
        MAP66_CRC(7, 1) = ""
        MAP66_CRC(7, 2) = ""
        MAP66_CRC(7, 3) = "6000"
        MAP66_CRC(7, 4) = "6000"
        MAP66_CRC(8, 0) = "5F6E8A07"
        MAP66_CRC(8, 1) = ""
        MAP66_CRC(8, 2) = ""
        MAP66_CRC(8, 3) = "8000"
        MAP66_CRC(8, 4) = "800F"
        MAP66_CRC(9, 0) = "0BB5B3A0"
        MAP66_CRC(9, 1) = ""
        MAP66_CRC(9, 2) = ""
        MAP66_CRC(9, 3) = "FF34"
        MAP66_CRC(9, 4) = "FF43"

        For a = 0 To 9
            ' Column 2 is tested here as well as in map3_crc.
            If CRC = MAP66_CRC(a, 0) OrElse CRC = MAP66_CRC(a, 1) OrElse CRC = MAP66_CRC(a, 2) Then
                ' As in map3_crc, a hit sets the flag and copies both addresses, and a miss leaves
                ' all three values untouched.
                map237_ONOFF = True
                bank_S = MAP66_CRC(a, 3)
                bank_E = MAP66_CRC(a, 4)
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Works the same way, over eight rows tested on columns 0 and 1.
    ''' </summary>
    Sub map70_crc()
        CRC計算()

        Dim a As Integer
        ' Eight rows, indexed 0 to 7, matching the loop bound below.
        Dim MAP70_CRC(7, 4) As String
        MAP70_CRC(0, 0) = "B1A94B82"
        MAP70_CRC(0, 1) = ""
        MAP70_CRC(0, 2) = ""
        ' From C000 to C0FF is 256 addresses (hex 100) when the end is counted.
        MAP70_CRC(0, 3) = "C000"
        MAP70_CRC(0, 4) = "C0FF"
        MAP70_CRC(1, 0) = "370CEB65"
        MAP70_CRC(1, 1) = ""
        MAP70_CRC(1, 2) = ""
        MAP70_CRC(1, 3) = "F61B"
        ' F699 minus F61B is hex 7E (126), so this span holds 127 addresses, far longer than the
        ' 256-address C000 blocks are short.
        MAP70_CRC(1, 4) = "F699"
        MAP70_CRC(2, 0) = "026C5FCA"
        MAP70_CRC(2, 1) = ""
        MAP70_CRC(2, 2) = ""
        MAP70_CRC(2, 3) = "C000"
        MAP70_CRC(2, 4) = "C0FF"
        MAP70_CRC(3, 0) = "BBA58BE5"
        MAP70_CRC(3, 1) = ""
        MAP70_CRC(3, 2) = ""
        MAP70_CRC(3, 3) = "C19E"
        ' Start and end are both C19E, a single address.
        MAP70_CRC(3, 4) = "C19E"
        MAP70_CRC(4, 0) = "BDA8F8E4"
        MAP70_CRC(4, 1) = ""
        MAP70_CRC(4, 2) = ""
        MAP70_CRC(4, 3) = "C000"
        MAP70_CRC(4, 4) = "C0FF"
        MAP70_CRC(5, 0) = "DD8ED0F7"
        MAP70_CRC(5, 1) = ""
        MAP70_CRC(5, 2) = ""
        MAP70_CRC(5, 3) = "C000"
        MAP70_CRC(5, 4) = "C0FF"
        MAP70_CRC(6, 0) = "0F141525"
        MAP70_CRC(6, 1) = ""
        MAP70_CRC(6, 2) = ""
        MAP70_CRC(6, 3) = "C000"
        MAP70_CRC(6, 4) = "C0FF"
        MAP70_CRC(7, 0) = "AD9C63E2"
        MAP70_CRC(7, 1) = ""
        MAP70_CRC(7, 2) = ""
        MAP70_CRC(7, 3) = "C462"
        ' C4D1 minus C462 is hex 6F (111), so the last row spans 112 addresses.
        MAP70_CRC(7, 4) = "C4D1"

        For a = 0 To 7
            ' Every row in this table leaves column 1 empty, so in practice each row is selected
            ' by its column 0 checksum alone. Column 2 is never compared.
            If CRC = MAP70_CRC(a, 0) OrElse CRC = MAP70_CRC(a, 1) Then
                map237_ONOFF = True
                bank_S = MAP70_CRC(a, 3)
                bank_E = MAP70_CRC(a, 4)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Works the same way, over two rows, each naming a single address.
    ''' </summary>
    Sub map78_crc()
        CRC計算()

        Dim a As Integer
        ' Two rows, indexed 0 and 1, and the For loop runs over exactly those.
        Dim MAP78_CRC(1, 4) As String
        MAP78_CRC(0, 0) = "3D1C3137"
        MAP78_CRC(0, 1) = ""
        MAP78_CRC(0, 2) = ""
        MAP78_CRC(0, 3) = "D548"
        MAP78_CRC(0, 4) = "D548"
        MAP78_CRC(1, 0) = "BA51AC6F"
        MAP78_CRC(1, 1) = ""
        MAP78_CRC(1, 2) = ""
        MAP78_CRC(1, 3) = "FEF0"
        MAP78_CRC(1, 4) = "FEF0"

        For a = 0 To 1
            ' Worked case: with CRC equal to "BA51AC6F", row 0 misses on both columns and row 1
            ' hits column 0. Both bank_S and bank_E are then set to "FEF0".
            If CRC = MAP78_CRC(a, 0) OrElse CRC = MAP78_CRC(a, 1) Then
                map237_ONOFF = True
                bank_S = MAP78_CRC(a, 3)
                bank_E = MAP78_CRC(a, 4)
                Exit For
            End If
        Next

    End Sub


    ''' <summary>
    ''' Works the same way, over seven rows. Rows 0 and 3 carry a second checksum.
    ''' </summary>
    Sub map185_crc()
        CRC計算()

        Dim a As Integer
        ' Seven rows, 0 to 6, and the bound of the For loop below must match.
        Dim MAP185_CRC(6, 4) As String
        MAP185_CRC(0, 0) = "9C521240"
        MAP185_CRC(0, 1) = "D40FA953"
        MAP185_CRC(0, 2) = ""
        MAP185_CRC(0, 3) = "8071"
        MAP185_CRC(0, 4) = "8072"
        MAP185_CRC(1, 0) = "8E62D229"
        MAP185_CRC(1, 1) = ""
        MAP185_CRC(1, 2) = ""
        MAP185_CRC(1, 3) = "805C"
        ' Rows 1 and 3 name the same pair, 805C and 805D, under different checksums. Any of the
        ' three checksums on those two rows gives the same result.
        MAP185_CRC(1, 4) = "805D"
        MAP185_CRC(2, 0) = "892CBBC2"
        MAP185_CRC(2, 1) = ""
        MAP185_CRC(2, 2) = ""
        MAP185_CRC(2, 3) = "803F"
        MAP185_CRC(2, 4) = "8040"
        MAP185_CRC(3, 0) = "87DA4BD0"
        MAP185_CRC(3, 1) = "98DC1099"
        MAP185_CRC(3, 2) = ""
        MAP185_CRC(3, 3) = "805C"
        MAP185_CRC(3, 4) = "805D"
        MAP185_CRC(4, 0) = "CF0C9D97"
        MAP185_CRC(4, 1) = ""
        MAP185_CRC(4, 2) = ""
        MAP185_CRC(4, 3) = "8090"
        MAP185_CRC(4, 4) = "8091"
        MAP185_CRC(5, 0) = "A8A9B982"
        MAP185_CRC(5, 1) = ""
        MAP185_CRC(5, 2) = ""
        MAP185_CRC(5, 3) = "C020"
        MAP185_CRC(5, 4) = "C021"
        MAP185_CRC(6, 0) = "86ACB36B"
        MAP185_CRC(6, 1) = ""
        MAP185_CRC(6, 2) = ""
        MAP185_CRC(6, 3) = "FF9F"
        ' Start and end are both FF9F, so the last row names a single address.
        MAP185_CRC(6, 4) = "FF9F"
 
        For a = 0 To 6
            ' Only columns 0 and 1 are tested, which covers the second checksums on rows 0 and 3.
            ' Column 2 is empty on every row.
            If CRC = MAP185_CRC(a, 0) OrElse CRC = MAP185_CRC(a, 1) Then
                map237_ONOFF = True
                bank_S = MAP185_CRC(a, 3)
                bank_E = MAP185_CRC(a, 4)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills the 256-entry lookup table of the standard reflected CRC-32 with polynomial EDB88320.
    ''' Each entry is its index run through eight shift-and-XOR steps with that polynomial. Changing
    ''' any one value changes every computed checksum, and then no row in the lookup tables would
    ''' match again.
    ''' </summary>
    Sub SetCRC32Table()
        '//テーブル値数表

        CRC32Table(0) = &H0
        ' Hex literals with the top bit set become negative Integers that keep the same 32 bits,
        ' so these entries must be handled as bit patterns and not as signed amounts.
        CRC32Table(1) = &H77073096
        ' Traced: index 2 shifts once with no XOR (low bit 0) and becomes 1. On step 2 it shifts
        ' to 0 and is XORed with EDB88320. Steps 3 to 7 only shift, giving 076DC419. Step 8 finds
        ' the low bit set, so 03B6E20C XOR EDB88320 gives EE0E612C.
        CRC32Table(2) = &HEE0E612C
        ' The table is linear under XOR: the entry for a XOR b equals entry a XOR entry b. Here 3
        ' is 1 XOR 2, and 77073096 XOR EE0E612C is 990951BA, which makes a quick check for any
        ' edited entry.
        CRC32Table(3) = &H990951BA
        CRC32Table(4) = &H76DC419
        ' Literals drop leading zeros, so &H76DC419 is 076DC419, a positive value below
        ' &H10000000.
        CRC32Table(5) = &H706AF48F
        CRC32Table(6) = &HE963A535
        CRC32Table(7) = &H9E6495A3
        CRC32Table(8) = &HEDB8832
        ' For indexes 8 through 128 that are powers of two, each entry is the next higher power's
        ' entry shifted right one bit. For example, entry 16, 1DB71064, shifted right gives
        ' 0EDB8832, the value here.
        CRC32Table(9) = &H79DCB8A4
        CRC32Table(10) = &HE0D5E91E
        CRC32Table(11) = &H97D2D988
        CRC32Table(12) = &H9B64C2B
        CRC32Table(13) = &H7EB17CBD
        CRC32Table(14) = &HE7B82D07
        CRC32Table(15) = &H90BF1D91

        ' Traced: index 16 reaches 1 after four plain shifts. Step 5 gives EDB88320, and steps 6
        ' to 8 shift it three times with no XOR (each low bit is 0), ending at 1DB71064.
        CRC32Table(16) = &H1DB71064
        CRC32Table(17) = &H6AB020F2
        CRC32Table(18) = &HF3B97148
        CRC32Table(19) = &H84BE41DE
        CRC32Table(20) = &H1ADAD47D
        CRC32Table(21) = &H6DDDE4EB
        CRC32Table(22) = &HF4D4B551
        CRC32Table(23) = &H83D385C7
        CRC32Table(24) = &H136C9856
        CRC32Table(25) = &H646BA8C0
        CRC32Table(26) = &HFD62F97A
        CRC32Table(27) = &H8A65C9EC
        CRC32Table(28) = &H14015C4F
        CRC32Table(29) = &H63066CD9
        CRC32Table(30) = &HFA0F3D63
        CRC32Table(31) = &H8D080DF5

        ' Index 32 reaches EDB88320 on step 6. The two remaining shifts give 76DC4190 and then
        ' 3B6E20C8, the value stored here.
        CRC32Table(32) = &H3B6E20C8
        CRC32Table(33) = &H4C69105E
        CRC32Table(34) = &HD56041E4
        CRC32Table(35) = &HA2677172
        CRC32Table(36) = &H3C03E4D1
        CRC32Table(37) = &H4B04D447
        CRC32Table(38) = &HD20D85FD
        CRC32Table(39) = &HA50AB56B
        CRC32Table(40) = &H35B5A8FA
        CRC32Table(41) = &H42B2986C
        CRC32Table(42) = &HDBBBC9D6
        CRC32Table(43) = &HACBCF940
        CRC32Table(44) = &H32D86CE3
        CRC32Table(45) = &H45DF5C75
        CRC32Table(46) = &HDCD60DCF
        CRC32Table(47) = &HABD13D59

        CRC32Table(48) = &H26D930AC
        CRC32Table(49) = &H51DE003A
        CRC32Table(50) = &HC8D75180
        CRC32Table(51) = &HBFD06116
        CRC32Table(52) = &H21B4F4B5
        CRC32Table(53) = &H56B3C423
        CRC32Table(54) = &HCFBA9599
        CRC32Table(55) = &HB8BDA50F
        CRC32Table(56) = &H2802B89E
        CRC32Table(57) = &H5F058808
        CRC32Table(58) = &HC60CD9B2
        CRC32Table(59) = &HB10BE924
        CRC32Table(60) = &H2F6F7C87
        CRC32Table(61) = &H58684C11
        CRC32Table(62) = &HC1611DAB
        CRC32Table(63) = &HB6662D3D

        ' Index 64 becomes EDB88320 on step 7. Its low bit is 0, so step 8 only shifts it to
        ' 76DC4190.
        CRC32Table(64) = &H76DC4190
        ' Linearity check: 65 is 64 XOR 1, and 76DC4190 XOR 77073096 is 01DB7106. The literal
        ' drops the leading zero.
        CRC32Table(65) = &H1DB7106
        CRC32Table(66) = &H98D220BC
        CRC32Table(67) = &HEFD5102A
        CRC32Table(68) = &H71B18589
        CRC32Table(69) = &H6B6B51F
        CRC32Table(70) = &H9FBFE4A5
        CRC32Table(71) = &HE8B8D433
        CRC32Table(72) = &H7807C9A2
        CRC32Table(73) = &HF00F934
        CRC32Table(74) = &H9609A88E
        CRC32Table(75) = &HE10E9818
        CRC32Table(76) = &H7F6A0DBB
        CRC32Table(77) = &H86D3D2D
        CRC32Table(78) = &H91646C97
        CRC32Table(79) = &HE6635C01

        CRC32Table(80) = &H6B6B51F4
        CRC32Table(81) = &H1C6C6162
        CRC32Table(82) = &H856530D8
        CRC32Table(83) = &HF262004E
        CRC32Table(84) = &H6C0695ED
        CRC32Table(85) = &H1B01A57B
        CRC32Table(86) = &H8208F4C1
        CRC32Table(87) = &HF50FC457
        CRC32Table(88) = &H65B0D9C6
        CRC32Table(89) = &H12B7E950
        CRC32Table(90) = &H8BBEB8EA
        CRC32Table(91) = &HFCB9887C
        CRC32Table(92) = &H62DD1DDF
        CRC32Table(93) = &H15DA2D49
        CRC32Table(94) = &H8CD37CF3
        CRC32Table(95) = &HFBD44C65

        CRC32Table(96) = &H4DB26158
        CRC32Table(97) = &H3AB551CE
        CRC32Table(98) = &HA3BC0074
        CRC32Table(99) = &HD4BB30E2
        CRC32Table(100) = &H4ADFA541
        CRC32Table(101) = &H3DD895D7
        CRC32Table(102) = &HA4D1C46D
        CRC32Table(103) = &HD3D6F4FB
        CRC32Table(104) = &H4369E96A
        CRC32Table(105) = &H346ED9FC
        CRC32Table(106) = &HAD678846
        CRC32Table(107) = &HDA60B8D0
        CRC32Table(108) = &H44042D73
        CRC32Table(109) = &H33031DE5
        CRC32Table(110) = &HAA0A4C5F
        CRC32Table(111) = &HDD0D7CC9

        CRC32Table(112) = &H5005713C
        CRC32Table(113) = &H270241AA
        CRC32Table(114) = &HBE0B1010
        CRC32Table(115) = &HC90C2086
        CRC32Table(116) = &H5768B525
        CRC32Table(117) = &H206F85B3
        CRC32Table(118) = &HB966D409
        CRC32Table(119) = &HCE61E49F
        CRC32Table(120) = &H5EDEF90E
        CRC32Table(121) = &H29D9C998
        CRC32Table(122) = &HB0D09822
        CRC32Table(123) = &HC7D7A8B4
        CRC32Table(124) = &H59B33D17
        CRC32Table(125) = &H2EB40D81
        CRC32Table(126) = &HB7BD5C3B
        CRC32Table(127) = &HC0BA6CAD

        ' Entry 128 equals the polynomial itself. Index 128 has only its top bit set, which
        ' reaches the low bit on the eighth step, so exactly one XOR is applied. As an Integer it
        ' is stored as -306674912, the same bits as 3988292384.
        CRC32Table(128) = &HEDB88320
        ' Index 129 is 128 XOR 1, so this entry is EDB88320 XOR 77073096, which is 9ABFB3B6.
        CRC32Table(129) = &H9ABFB3B6
        CRC32Table(130) = &H3B6E20C
        CRC32Table(131) = &H74B1D29A
        CRC32Table(132) = &HEAD54739
        CRC32Table(133) = &H9DD277AF
        CRC32Table(134) = &H4DB2615
        CRC32Table(135) = &H73DC1683
        CRC32Table(136) = &HE3630B12
        CRC32Table(137) = &H94643B84
        CRC32Table(138) = &HD6D6A3E
        CRC32Table(139) = &H7A6A5AA8
        CRC32Table(140) = &HE40ECF0B
        CRC32Table(141) = &H9309FF9D
        CRC32Table(142) = &HA00AE27
        CRC32Table(143) = &H7D079EB1

        CRC32Table(144) = &HF00F9344
        CRC32Table(145) = &H8708A3D2
        CRC32Table(146) = &H1E01F268
        CRC32Table(147) = &H6906C2FE
        CRC32Table(148) = &HF762575D
        CRC32Table(149) = &H806567CB
        CRC32Table(150) = &H196C3671
        CRC32Table(151) = &H6E6B06E7
        CRC32Table(152) = &HFED41B76
        CRC32Table(153) = &H89D32BE0
        CRC32Table(154) = &H10DA7A5A
        CRC32Table(155) = &H67DD4ACC
        CRC32Table(156) = &HF9B9DF6F
        CRC32Table(157) = &H8EBEEFF9
        CRC32Table(158) = &H17B7BE43
        CRC32Table(159) = &H60B08ED5

        CRC32Table(160) = &HD6D6A3E8
        CRC32Table(161) = &HA1D1937E
        CRC32Table(162) = &H38D8C2C4
        CRC32Table(163) = &H4FDFF252
        CRC32Table(164) = &HD1BB67F1
        CRC32Table(165) = &HA6BC5767
        CRC32Table(166) = &H3FB506DD
        CRC32Table(167) = &H48B2364B
        CRC32Table(168) = &HD80D2BDA
        CRC32Table(169) = &HAF0A1B4C
        CRC32Table(170) = &H36034AF6
        CRC32Table(171) = &H41047A60
        CRC32Table(172) = &HDF60EFC3
        CRC32Table(173) = &HA867DF55
        CRC32Table(174) = &H316E8EEF
        CRC32Table(175) = &H4669BE79

        CRC32Table(176) = &HCB61B38C
        CRC32Table(177) = &HBC66831A
        CRC32Table(178) = &H256FD2A0
        CRC32Table(179) = &H5268E236
        CRC32Table(180) = &HCC0C7795
        CRC32Table(181) = &HBB0B4703
        CRC32Table(182) = &H220216B9
        CRC32Table(183) = &H5505262F
        CRC32Table(184) = &HC5BA3BBE
        CRC32Table(185) = &HB2BD0B28
        CRC32Table(186) = &H2BB45A92
        CRC32Table(187) = &H5CB36A04
        CRC32Table(188) = &HC2D7FFA7
        CRC32Table(189) = &HB5D0CF31
        CRC32Table(190) = &H2CD99E8B
        CRC32Table(191) = &H5BDEAE1D

        ' Index 192 is 128 XOR 64, and EDB88320 XOR 76DC4190 is 9B64C2B0. From here on, entries
        ' sum up the effects of the two top index bits.
        CRC32Table(192) = &H9B64C2B0
        CRC32Table(193) = &HEC63F226
        CRC32Table(194) = &H756AA39C
        CRC32Table(195) = &H26D930A
        CRC32Table(196) = &H9C0906A9
        CRC32Table(197) = &HEB0E363F
        CRC32Table(198) = &H72076785
        CRC32Table(199) = &H5005713
        CRC32Table(200) = &H95BF4A82
        CRC32Table(201) = &HE2B87A14
        CRC32Table(202) = &H7BB12BAE
        CRC32Table(203) = &HCB61B38
        CRC32Table(204) = &H92D28E9B
        CRC32Table(205) = &HE5D5BE0D
        CRC32Table(206) = &H7CDCEFB7
        CRC32Table(207) = &HBDBDF21

        CRC32Table(208) = &H86D3D2D4
        CRC32Table(209) = &HF1D4E242
        CRC32Table(210) = &H68DDB3F8
        CRC32Table(211) = &H1FDA836E
        CRC32Table(212) = &H81BE16CD
        CRC32Table(213) = &HF6B9265B
        CRC32Table(214) = &H6FB077E1
        CRC32Table(215) = &H18B74777
        CRC32Table(216) = &H88085AE6
        CRC32Table(217) = &HFF0F6A70
        CRC32Table(218) = &H66063BCA
        CRC32Table(219) = &H11010B5C
        CRC32Table(220) = &H8F659EFF
        CRC32Table(221) = &HF862AE69
        CRC32Table(222) = &H616BFFD3
        CRC32Table(223) = &H166CCF45

        CRC32Table(224) = &HA00AE278
        CRC32Table(225) = &HD70DD2EE
        CRC32Table(226) = &H4E048354
        CRC32Table(227) = &H3903B3C2
        CRC32Table(228) = &HA7672661
        CRC32Table(229) = &HD06016F7
        CRC32Table(230) = &H4969474D
        CRC32Table(231) = &H3E6E77DB
        CRC32Table(232) = &HAED16A4A
        CRC32Table(233) = &HD9D65ADC
        CRC32Table(234) = &H40DF0B66
        CRC32Table(235) = &H37D83BF0
        CRC32Table(236) = &HA9BCAE53
        CRC32Table(237) = &HDEBB9EC5
        CRC32Table(238) = &H47B2CF7F
        CRC32Table(239) = &H30B5FFE9

        CRC32Table(240) = &HBDBDF21C
        CRC32Table(241) = &HCABAC28A
        CRC32Table(242) = &H53B39330
        CRC32Table(243) = &H24B4A3A6
        CRC32Table(244) = &HBAD03605
        CRC32Table(245) = &HCDD70693
        CRC32Table(246) = &H54DE5729
        CRC32Table(247) = &H23D967BF
        CRC32Table(248) = &HB3667A2E
        CRC32Table(249) = &HC4614AB8
        CRC32Table(250) = &H5D681B02
        CRC32Table(251) = &H2A6F2B94
        CRC32Table(252) = &HB40BBE37
        CRC32Table(253) = &HC30C8EA1
        ' Because each entry depends only on its own index, entries can be checked one by one with
        ' the shift-and-XOR rule. A single wrong entry changes the checksum of only those inputs
        ' that hit that index during hashing.
        CRC32Table(254) = &H5A05DF1B
        ' The 256 entries cover every byte value from 0 to 255.
        CRC32Table(255) = &H2D02EF8D
    End Sub
End Class
