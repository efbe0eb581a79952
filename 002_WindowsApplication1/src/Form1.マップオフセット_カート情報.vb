Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills MAP_OFFSET for six layout keys. It only assigns, so calling it again gives the same
    ''' result and never clears other entries.
    ''' </summary>
    Public Sub マップオフセット()
        ' Keys 32 and 33 get 0, which matches their row 0 values in CRAT_INFO starting at 0.
        MAP_OFFSET(32) = 0
        ' MAP_OFFSET must be indexable up to 53 before this runs, or the write for that key throws
        ' IndexOutOfRangeException and stops the method before key 53 is reached.
        MAP_OFFSET(33) = 0
        ' Key 35 gets 2, the same as key 53, even though its row 0 starts at 0 and key 53's starts
        ' at 64, so the offset is a fixed constant and is not worked out from CRAT_INFO.
        MAP_OFFSET(35) = 2
        ' 128 equals the gap between row 0 of key 48 and row 0 of key 32 (128 against 0, 144
        ' against 16), and likewise between keys 49 and 33.
        MAP_OFFSET(48) = 128
        MAP_OFFSET(49) = 128
        ' Keys 50, 51 and 58 are filled in CRAT_INFO but get no MAP_OFFSET entry here, so reading
        ' them gives whatever the array already holds.
        MAP_OFFSET(53) = 2
    End Sub
    ''' <summary>
    ''' Fills CRAT_INFO per layout key (first index), row (second index) and entry (third index).
    ''' Any cell not named here keeps its previous value, which is 0 after a fresh ReDim. Calling it
    ''' more than once rewrites the same values.
    ''' </summary>
    Public Sub カート情報()
        Dim I As Integer
        ' Every write below needs CRAT_INFO's first dimension to reach 58 and its second to reach
        ' 51. An undersized ReDim makes the first out-of-range write throw and leaves every key
        ' after it unfilled. In row 0, entry n is n * 16, so entry 4 is 64 and entry 7 is 112.
        CRAT_INFO(32, 0, 0) = 0
        CRAT_INFO(32, 0, 1) = 16
        CRAT_INFO(32, 0, 2) = 32
        CRAT_INFO(32, 0, 3) = 48
        CRAT_INFO(32, 0, 4) = 64
        CRAT_INFO(32, 0, 5) = 80
        CRAT_INFO(32, 0, 6) = 96
        CRAT_INFO(32, 0, 7) = 112

        ' Steps of 8 over eight entries (0 to 56), whereas keys 33 and 49 use steps of 16 over
        ' four entries.
        CRAT_INFO(32, 2, 0) = 0
        CRAT_INFO(32, 2, 1) = 8
        CRAT_INFO(32, 2, 2) = 16
        CRAT_INFO(32, 2, 3) = 24
        CRAT_INFO(32, 2, 4) = 32
        CRAT_INFO(32, 2, 5) = 40
        CRAT_INFO(32, 2, 6) = 48
        CRAT_INFO(32, 2, 7) = 56

        ' Entry n is &H8000 + n * &H10000, so n = 3 gives &H38000. The same 16 values recur in row
        ' 4 of keys 48, 33, 49, 35 and 58.
        CRAT_INFO(32, 4, 0) = &H8000
        CRAT_INFO(32, 4, 1) = &H18000
        CRAT_INFO(32, 4, 2) = &H28000
        CRAT_INFO(32, 4, 3) = &H38000
        CRAT_INFO(32, 4, 4) = &H48000
        CRAT_INFO(32, 4, 5) = &H58000
        CRAT_INFO(32, 4, 6) = &H68000
        CRAT_INFO(32, 4, 7) = &H78000
        CRAT_INFO(32, 4, 8) = &H88000
        CRAT_INFO(32, 4, 9) = &H98000
        CRAT_INFO(32, 4, 10) = &HA8000
        CRAT_INFO(32, 4, 11) = &HB8000
        CRAT_INFO(32, 4, 12) = &HC8000
        CRAT_INFO(32, 4, 13) = &HD8000
        CRAT_INFO(32, 4, 14) = &HE8000
        CRAT_INFO(32, 4, 15) = &HF8000

        ' Entry n is n * &H8000, half the step of row 4. For n = 3 this gives &H18000, against
        ' &H38000 in row 4.
        CRAT_INFO(32, 41, 0) = &H0
        CRAT_INFO(32, 41, 1) = &H8000
        CRAT_INFO(32, 41, 2) = &H10000
        CRAT_INFO(32, 41, 3) = &H18000
        CRAT_INFO(32, 41, 4) = &H20000
        CRAT_INFO(32, 41, 5) = &H28000
        CRAT_INFO(32, 41, 6) = &H30000
        CRAT_INFO(32, 41, 7) = &H38000
        CRAT_INFO(32, 41, 8) = &H40000
        CRAT_INFO(32, 41, 9) = &H48000
        CRAT_INFO(32, 41, 10) = &H50000
        CRAT_INFO(32, 41, 11) = &H58000
        CRAT_INFO(32, 41, 12) = &H60000
        CRAT_INFO(32, 41, 13) = &H68000
        CRAT_INFO(32, 41, 14) = &H70000
        CRAT_INFO(32, 41, 15) = &H78000


        ' Row 6 has only two entries, the shortest row written. Its first value, &H8000, equals
        ' entry 0 of row 4 for this key.
        CRAT_INFO(32, 6, 0) = &H8000
        ' &H100000 is 32 times the entry before it, since &H8000 * 32 = &H100000.
        CRAT_INFO(32, 6, 1) = &H100000

        ' Same layout as key 32 with every row 0 value raised by 128. Rows 2, 4, 41 and 6 are
        ' identical to key 32.
        CRAT_INFO(48, 0, 0) = 128
        CRAT_INFO(48, 0, 1) = 144
        CRAT_INFO(48, 0, 2) = 160
        CRAT_INFO(48, 0, 3) = 176
        CRAT_INFO(48, 0, 4) = 192
        CRAT_INFO(48, 0, 5) = 208
        CRAT_INFO(48, 0, 6) = 224
        CRAT_INFO(48, 0, 7) = 240

        CRAT_INFO(48, 2, 0) = 0
        CRAT_INFO(48, 2, 1) = 8
        CRAT_INFO(48, 2, 2) = 16
        CRAT_INFO(48, 2, 3) = 24
        CRAT_INFO(48, 2, 4) = 32
        CRAT_INFO(48, 2, 5) = 40
        CRAT_INFO(48, 2, 6) = 48
        CRAT_INFO(48, 2, 7) = 56

        CRAT_INFO(48, 4, 0) = &H8000
        CRAT_INFO(48, 4, 1) = &H18000
        CRAT_INFO(48, 4, 2) = &H28000
        CRAT_INFO(48, 4, 3) = &H38000
        CRAT_INFO(48, 4, 4) = &H48000
        CRAT_INFO(48, 4, 5) = &H58000
        CRAT_INFO(48, 4, 6) = &H68000
        CRAT_INFO(48, 4, 7) = &H78000
        CRAT_INFO(48, 4, 8) = &H88000
        CRAT_INFO(48, 4, 9) = &H98000
        CRAT_INFO(48, 4, 10) = &HA8000
        CRAT_INFO(48, 4, 11) = &HB8000
        CRAT_INFO(48, 4, 12) = &HC8000
        CRAT_INFO(48, 4, 13) = &HD8000
        CRAT_INFO(48, 4, 14) = &HE8000
        CRAT_INFO(48, 4, 15) = &HF8000

        CRAT_INFO(48, 41, 0) = &H0
        CRAT_INFO(48, 41, 1) = &H8000
        CRAT_INFO(48, 41, 2) = &H10000
        CRAT_INFO(48, 41, 3) = &H18000
        CRAT_INFO(48, 41, 4) = &H20000
        CRAT_INFO(48, 41, 5) = &H28000
        CRAT_INFO(48, 41, 6) = &H30000
        CRAT_INFO(48, 41, 7) = &H38000
        CRAT_INFO(48, 41, 8) = &H40000
        CRAT_INFO(48, 41, 9) = &H48000
        CRAT_INFO(48, 41, 10) = &H50000
        CRAT_INFO(48, 41, 11) = &H58000
        CRAT_INFO(48, 41, 12) = &H60000
        CRAT_INFO(48, 41, 13) = &H68000
        CRAT_INFO(48, 41, 14) = &H70000
        CRAT_INFO(48, 41, 15) = &H78000


        CRAT_INFO(48, 6, 0) = &H8000
        CRAT_INFO(48, 6, 1) = &H100000

        ' Key 33 splits the eight row 0 values of key 32 across rows 0 and 1, four each (0 to 48,
        ' then 64 to 112).
        CRAT_INFO(33, 0, 0) = 0
        CRAT_INFO(33, 0, 1) = 16
        CRAT_INFO(33, 0, 2) = 32
        CRAT_INFO(33, 0, 3) = 48

        ' Row 1 entry n is 64 + n * 16, so entry 2 is 96, which equals entry 6 of key 32's row 0.
        CRAT_INFO(33, 1, 0) = 64
        CRAT_INFO(33, 1, 1) = 80
        CRAT_INFO(33, 1, 2) = 96
        CRAT_INFO(33, 1, 3) = 112

        ' In this key, rows 0 and 2 hold the same four values, 0 to 48.
        CRAT_INFO(33, 2, 0) = 0
        CRAT_INFO(33, 2, 1) = 16
        CRAT_INFO(33, 2, 2) = 32
        CRAT_INFO(33, 2, 3) = 48

        ' Identical to row 2; both hold 0 to 48 in steps of 16.
        CRAT_INFO(33, 3, 0) = 0
        CRAT_INFO(33, 3, 1) = 16
        CRAT_INFO(33, 3, 2) = 32
        CRAT_INFO(33, 3, 3) = 48


        ' Row 5, written next, holds the same 16 steps with the &H8000 base taken away, so each
        ' row 5 entry is the row 4 entry minus &H8000. For example, entry 1 is &H10000 here
        ' against &H18000 in row 4.
        CRAT_INFO(33, 4, 0) = &H8000
        CRAT_INFO(33, 4, 1) = &H18000
        CRAT_INFO(33, 4, 2) = &H28000
        CRAT_INFO(33, 4, 3) = &H38000
        CRAT_INFO(33, 4, 4) = &H48000
        CRAT_INFO(33, 4, 5) = &H58000
        CRAT_INFO(33, 4, 6) = &H68000
        CRAT_INFO(33, 4, 7) = &H78000
        CRAT_INFO(33, 4, 8) = &H88000
        CRAT_INFO(33, 4, 9) = &H98000
        CRAT_INFO(33, 4, 10) = &HA8000
        CRAT_INFO(33, 4, 11) = &HB8000
        CRAT_INFO(33, 4, 12) = &HC8000
        CRAT_INFO(33, 4, 13) = &HD8000
        CRAT_INFO(33, 4, 14) = &HE8000
        CRAT_INFO(33, 4, 15) = &HF8000


        ' Entry n is n * &H10000 with no &H8000 base, so n = 3 gives &H30000. Row 51 repeats these
        ' values.
        CRAT_INFO(33, 5, 0) = &H0
        CRAT_INFO(33, 5, 1) = &H10000
        CRAT_INFO(33, 5, 2) = &H20000
        CRAT_INFO(33, 5, 3) = &H30000
        CRAT_INFO(33, 5, 4) = &H40000
        CRAT_INFO(33, 5, 5) = &H50000
        CRAT_INFO(33, 5, 6) = &H60000
        CRAT_INFO(33, 5, 7) = &H70000
        CRAT_INFO(33, 5, 8) = &H80000
        CRAT_INFO(33, 5, 9) = &H90000
        CRAT_INFO(33, 5, 10) = &HA0000
        CRAT_INFO(33, 5, 11) = &HB0000
        CRAT_INFO(33, 5, 12) = &HC0000
        CRAT_INFO(33, 5, 13) = &HD0000
        CRAT_INFO(33, 5, 14) = &HE0000
        CRAT_INFO(33, 5, 15) = &HF0000


        ' Unlike keys 32, 48 and 35, row 41 here repeats row 4's &H8000-based values rather than n
        ' * &H8000.
        CRAT_INFO(33, 41, 0) = &H8000
        CRAT_INFO(33, 41, 1) = &H18000
        CRAT_INFO(33, 41, 2) = &H28000
        CRAT_INFO(33, 41, 3) = &H38000
        CRAT_INFO(33, 41, 4) = &H48000
        CRAT_INFO(33, 41, 5) = &H58000
        CRAT_INFO(33, 41, 6) = &H68000
        CRAT_INFO(33, 41, 7) = &H78000
        CRAT_INFO(33, 41, 8) = &H88000
        CRAT_INFO(33, 41, 9) = &H98000
        CRAT_INFO(33, 41, 10) = &HA8000
        CRAT_INFO(33, 41, 11) = &HB8000
        CRAT_INFO(33, 41, 12) = &HC8000
        CRAT_INFO(33, 41, 13) = &HD8000
        CRAT_INFO(33, 41, 14) = &HE8000
        CRAT_INFO(33, 41, 15) = &HF8000


        ' Rows 4 and 41 of this key are equal, and so are rows 5 and 51, so the two pairs mirror
        ' each other.
        CRAT_INFO(33, 51, 0) = &H0
        CRAT_INFO(33, 51, 1) = &H10000
        CRAT_INFO(33, 51, 2) = &H20000
        CRAT_INFO(33, 51, 3) = &H30000
        CRAT_INFO(33, 51, 4) = &H40000
        CRAT_INFO(33, 51, 5) = &H50000
        CRAT_INFO(33, 51, 6) = &H60000
        CRAT_INFO(33, 51, 7) = &H70000
        CRAT_INFO(33, 51, 8) = &H80000
        CRAT_INFO(33, 51, 9) = &H90000
        CRAT_INFO(33, 51, 10) = &HA0000
        CRAT_INFO(33, 51, 11) = &HB0000
        CRAT_INFO(33, 51, 12) = &HC0000
        CRAT_INFO(33, 51, 13) = &HD0000
        CRAT_INFO(33, 51, 14) = &HE0000
        CRAT_INFO(33, 51, 15) = &HF0000


        ' Keys 32, 48, 33, 49, 35 and 58 start row 6 at &H8000. Keys 51, 50 and 53 start it at
        ' &H10000, the first value that row 7 uses.
        CRAT_INFO(33, 6, 0) = &H8000
        CRAT_INFO(33, 6, 1) = &H100000

        ' Rows 6 and 7 differ only in their first value, &H8000 against &H10000. The second value
        ' is &H100000 in every layout.
        CRAT_INFO(33, 7, 0) = &H10000
        ' Only keys 33, 49 and 58 get a row 7.
        CRAT_INFO(33, 7, 1) = &H100000

        ' Key 49 mirrors key 33 with rows 0 and 1 raised by 128, so row 1 entry 0 is 64 + 128 =
        ' 192. Rows 2 to 7, 41 and 51 hold the same values as key 33's.
        CRAT_INFO(49, 0, 0) = 128
        CRAT_INFO(49, 0, 1) = 144
        CRAT_INFO(49, 0, 2) = 160
        CRAT_INFO(49, 0, 3) = 176

        CRAT_INFO(49, 1, 0) = 192
        CRAT_INFO(49, 1, 1) = 208
        CRAT_INFO(49, 1, 2) = 224
        CRAT_INFO(49, 1, 3) = 240

        CRAT_INFO(49, 2, 0) = 0
        CRAT_INFO(49, 2, 1) = 16
        CRAT_INFO(49, 2, 2) = 32
        CRAT_INFO(49, 2, 3) = 48

        CRAT_INFO(49, 3, 0) = 0
        CRAT_INFO(49, 3, 1) = 16
        CRAT_INFO(49, 3, 2) = 32
        CRAT_INFO(49, 3, 3) = 48


        CRAT_INFO(49, 4, 0) = &H8000
        CRAT_INFO(49, 4, 1) = &H18000
        CRAT_INFO(49, 4, 2) = &H28000
        CRAT_INFO(49, 4, 3) = &H38000
        CRAT_INFO(49, 4, 4) = &H48000
        CRAT_INFO(49, 4, 5) = &H58000
        CRAT_INFO(49, 4, 6) = &H68000
        CRAT_INFO(49, 4, 7) = &H78000
        CRAT_INFO(49, 4, 8) = &H88000
        CRAT_INFO(49, 4, 9) = &H98000
        CRAT_INFO(49, 4, 10) = &HA8000
        CRAT_INFO(49, 4, 11) = &HB8000
        CRAT_INFO(49, 4, 12) = &HC8000
        CRAT_INFO(49, 4, 13) = &HD8000
        CRAT_INFO(49, 4, 14) = &HE8000
        CRAT_INFO(49, 4, 15) = &HF8000


        CRAT_INFO(49, 5, 0) = &H0
        CRAT_INFO(49, 5, 1) = &H10000
        CRAT_INFO(49, 5, 2) = &H20000
        CRAT_INFO(49, 5, 3) = &H30000
        CRAT_INFO(49, 5, 4) = &H40000
        CRAT_INFO(49, 5, 5) = &H50000
        CRAT_INFO(49, 5, 6) = &H60000
        CRAT_INFO(49, 5, 7) = &H70000
        CRAT_INFO(49, 5, 8) = &H80000
        CRAT_INFO(49, 5, 9) = &H90000
        CRAT_INFO(49, 5, 10) = &HA0000
        CRAT_INFO(49, 5, 11) = &HB0000
        CRAT_INFO(49, 5, 12) = &HC0000
        CRAT_INFO(49, 5, 13) = &HD0000
        CRAT_INFO(49, 5, 14) = &HE0000
        CRAT_INFO(49, 5, 15) = &HF0000


        CRAT_INFO(49, 41, 0) = &H8000
        CRAT_INFO(49, 41, 1) = &H18000
        CRAT_INFO(49, 41, 2) = &H28000
        CRAT_INFO(49, 41, 3) = &H38000
        CRAT_INFO(49, 41, 4) = &H48000
        CRAT_INFO(49, 41, 5) = &H58000
        CRAT_INFO(49, 41, 6) = &H68000
        CRAT_INFO(49, 41, 7) = &H78000
        CRAT_INFO(49, 41, 8) = &H88000
        CRAT_INFO(49, 41, 9) = &H98000
        CRAT_INFO(49, 41, 10) = &HA8000
        CRAT_INFO(49, 41, 11) = &HB8000
        CRAT_INFO(49, 41, 12) = &HC8000
        CRAT_INFO(49, 41, 13) = &HD8000
        CRAT_INFO(49, 41, 14) = &HE8000
        CRAT_INFO(49, 41, 15) = &HF8000


        CRAT_INFO(49, 51, 0) = &H0
        CRAT_INFO(49, 51, 1) = &H10000
        CRAT_INFO(49, 51, 2) = &H20000
        CRAT_INFO(49, 51, 3) = &H30000
        CRAT_INFO(49, 51, 4) = &H40000
        CRAT_INFO(49, 51, 5) = &H50000
        CRAT_INFO(49, 51, 6) = &H60000
        CRAT_INFO(49, 51, 7) = &H70000
        CRAT_INFO(49, 51, 8) = &H80000
        CRAT_INFO(49, 51, 9) = &H90000
        CRAT_INFO(49, 51, 10) = &HA0000
        CRAT_INFO(49, 51, 11) = &HB0000
        CRAT_INFO(49, 51, 12) = &HC0000
        CRAT_INFO(49, 51, 13) = &HD0000
        CRAT_INFO(49, 51, 14) = &HE0000
        CRAT_INFO(49, 51, 15) = &HF0000


        CRAT_INFO(49, 6, 0) = &H8000
        CRAT_INFO(49, 6, 1) = &H100000

        CRAT_INFO(49, 7, 0) = &H10000
        CRAT_INFO(49, 7, 1) = &H100000

        ' Entries 0 to 3 of row 0 match key 32's row 0, and entries 4 to 7 match entries 0 to 3 of
        ' key 48's row 0, which are 128 to 176.
        CRAT_INFO(35, 0, 0) = 0
        CRAT_INFO(35, 0, 1) = 16
        CRAT_INFO(35, 0, 2) = 32
        CRAT_INFO(35, 0, 3) = 48

        ' Row 0 continues past entry 3 with 128 to 176, so the values jump from 48 to 128 after
        ' the fourth entry instead of stepping evenly.
        CRAT_INFO(35, 0, 4) = 128
        CRAT_INFO(35, 0, 5) = 144
        CRAT_INFO(35, 0, 6) = 160
        CRAT_INFO(35, 0, 7) = 176

        ' Rows 2, 4, 41 and 6 of key 35 are the same as key 32's, so row 0 is the only row in
        ' which the two keys differ.
        CRAT_INFO(35, 2, 0) = 0
        CRAT_INFO(35, 2, 1) = 8
        CRAT_INFO(35, 2, 2) = 16
        CRAT_INFO(35, 2, 3) = 24
        CRAT_INFO(35, 2, 4) = 32
        CRAT_INFO(35, 2, 5) = 40
        CRAT_INFO(35, 2, 6) = 48
        CRAT_INFO(35, 2, 7) = 56

        CRAT_INFO(35, 4, 0) = &H8000
        CRAT_INFO(35, 4, 1) = &H18000
        CRAT_INFO(35, 4, 2) = &H28000
        CRAT_INFO(35, 4, 3) = &H38000
        CRAT_INFO(35, 4, 4) = &H48000
        CRAT_INFO(35, 4, 5) = &H58000
        CRAT_INFO(35, 4, 6) = &H68000
        CRAT_INFO(35, 4, 7) = &H78000
        CRAT_INFO(35, 4, 8) = &H88000
        CRAT_INFO(35, 4, 9) = &H98000
        CRAT_INFO(35, 4, 10) = &HA8000
        CRAT_INFO(35, 4, 11) = &HB8000
        CRAT_INFO(35, 4, 12) = &HC8000
        CRAT_INFO(35, 4, 13) = &HD8000
        CRAT_INFO(35, 4, 14) = &HE8000
        CRAT_INFO(35, 4, 15) = &HF8000

        CRAT_INFO(35, 41, 0) = &H0
        CRAT_INFO(35, 41, 1) = &H8000
        CRAT_INFO(35, 41, 2) = &H10000
        CRAT_INFO(35, 41, 3) = &H18000
        CRAT_INFO(35, 41, 4) = &H20000
        CRAT_INFO(35, 41, 5) = &H28000
        CRAT_INFO(35, 41, 6) = &H30000
        CRAT_INFO(35, 41, 7) = &H38000
        CRAT_INFO(35, 41, 8) = &H40000
        CRAT_INFO(35, 41, 9) = &H48000
        CRAT_INFO(35, 41, 10) = &H50000
        CRAT_INFO(35, 41, 11) = &H58000
        CRAT_INFO(35, 41, 12) = &H60000
        CRAT_INFO(35, 41, 13) = &H68000
        CRAT_INFO(35, 41, 14) = &H70000
        CRAT_INFO(35, 41, 15) = &H78000

        CRAT_INFO(35, 6, 0) = &H8000
        CRAT_INFO(35, 6, 1) = &H100000

        ' Entries 4 to 7 of rows 0 and 2 are set to 0 explicitly, so they read 0 even if the array
        ' held earlier values.
        CRAT_INFO(51, 0, 0) = 192
        CRAT_INFO(51, 0, 1) = 208
        CRAT_INFO(51, 0, 2) = 224
        CRAT_INFO(51, 0, 3) = 240
        CRAT_INFO(51, 0, 4) = 0
        CRAT_INFO(51, 0, 5) = 0
        CRAT_INFO(51, 0, 6) = 0
        CRAT_INFO(51, 0, 7) = 0

        ' Row 2 steps by 16 over its first four entries, while keys 32, 48 and 35 step by 8 in
        ' their row 2.
        CRAT_INFO(51, 2, 0) = 0
        CRAT_INFO(51, 2, 1) = 16
        CRAT_INFO(51, 2, 2) = 32
        CRAT_INFO(51, 2, 3) = 48
        CRAT_INFO(51, 2, 4) = 0
        CRAT_INFO(51, 2, 5) = 0
        CRAT_INFO(51, 2, 6) = 0
        CRAT_INFO(51, 2, 7) = 0


        ' Rows 4 and 41 both start at 0 and step by &H10000, so entry 15 is &HF0000. Keys 32, 33,
        ' 35, 48 and 49 use an &H8000 base in row 4 instead.
        CRAT_INFO(51, 4, 0) = &H0
        CRAT_INFO(51, 4, 1) = &H10000
        CRAT_INFO(51, 4, 2) = &H20000
        CRAT_INFO(51, 4, 3) = &H30000
        CRAT_INFO(51, 4, 4) = &H40000
        CRAT_INFO(51, 4, 5) = &H50000
        CRAT_INFO(51, 4, 6) = &H60000
        CRAT_INFO(51, 4, 7) = &H70000
        CRAT_INFO(51, 4, 8) = &H80000
        CRAT_INFO(51, 4, 9) = &H90000
        CRAT_INFO(51, 4, 10) = &HA0000
        CRAT_INFO(51, 4, 11) = &HB0000
        CRAT_INFO(51, 4, 12) = &HC0000
        CRAT_INFO(51, 4, 13) = &HD0000
        CRAT_INFO(51, 4, 14) = &HE0000
        CRAT_INFO(51, 4, 15) = &HF0000

        ' As in keys 33 and 49, row 41 repeats row 4. Here both rows hold the base-0 list, so
        ' entry 9 is 9 * &H10000 = &H90000.
        CRAT_INFO(51, 41, 0) = &H0
        CRAT_INFO(51, 41, 1) = &H10000
        CRAT_INFO(51, 41, 2) = &H20000
        CRAT_INFO(51, 41, 3) = &H30000
        CRAT_INFO(51, 41, 4) = &H40000
        CRAT_INFO(51, 41, 5) = &H50000
        CRAT_INFO(51, 41, 6) = &H60000
        CRAT_INFO(51, 41, 7) = &H70000
        CRAT_INFO(51, 41, 8) = &H80000
        CRAT_INFO(51, 41, 9) = &H90000
        CRAT_INFO(51, 41, 10) = &HA0000
        CRAT_INFO(51, 41, 11) = &HB0000
        CRAT_INFO(51, 41, 12) = &HC0000
        CRAT_INFO(51, 41, 13) = &HD0000
        CRAT_INFO(51, 41, 14) = &HE0000
        CRAT_INFO(51, 41, 15) = &HF0000

        ' Row 6 starts at &H10000, which is the value rows 4 and 41 of this key hold at entry 1.
        CRAT_INFO(51, 6, 0) = &H10000
        CRAT_INFO(51, 6, 1) = &H100000

        ' Key 50 writes only entries 0 to 3 of rows 0 and 2, and those values match key 51's.
        ' Unlike key 51, it leaves entries 4 to 7 untouched, so they keep their earlier values.
        CRAT_INFO(50, 0, 0) = 192
        CRAT_INFO(50, 0, 1) = 208
        CRAT_INFO(50, 0, 2) = 224
        CRAT_INFO(50, 0, 3) = 240

        CRAT_INFO(50, 2, 0) = 0
        CRAT_INFO(50, 2, 1) = 16
        CRAT_INFO(50, 2, 2) = 32
        CRAT_INFO(50, 2, 3) = 48

        ' The third dimension must reach 127 for this loop. The largest value, 127 * 65536 =
        ' 8,323,072 (&H7F0000), fits easily in Integer.
        For I = 0 To 127
            CRAT_INFO(50, 4, I) = I * 65536
        Next

        ' Row 41 gets the same 128 values as row 4, so entry n of both rows is n * &H10000. The
        ' first 16 entries equal key 51's rows 4 and 41; for example, entry 15 is 15 * 65536 =
        ' &HF0000.
        For I = 0 To 127
            CRAT_INFO(50, 41, I) = I * 65536
        Next
        CRAT_INFO(50, 6, 0) = &H10000
        CRAT_INFO(50, 6, 1) = &H100000

        ' Row 0 takes 64 to 112 and then 192 to 240, which are the row 1 values of keys 33 and 49.
        CRAT_INFO(53, 0, 0) = 64
        CRAT_INFO(53, 0, 1) = 80
        CRAT_INFO(53, 0, 2) = 96
        CRAT_INFO(53, 0, 3) = 112
        CRAT_INFO(53, 0, 4) = 192
        CRAT_INFO(53, 0, 5) = 208
        CRAT_INFO(53, 0, 6) = 224
        CRAT_INFO(53, 0, 7) = 240

        ' Row 2 runs from 0 to 112 in steps of 16 over eight entries, so entry 4 is 64, the same
        ' as entry 0 of row 0.
        CRAT_INFO(53, 2, 0) = 0
        CRAT_INFO(53, 2, 1) = 16
        CRAT_INFO(53, 2, 2) = 32
        CRAT_INFO(53, 2, 3) = 48
        CRAT_INFO(53, 2, 4) = 64
        CRAT_INFO(53, 2, 5) = 80
        CRAT_INFO(53, 2, 6) = 96
        CRAT_INFO(53, 2, 7) = 112

        ' Row 4 is the same base-0 list as in key 51. This key writes no row 41 or row 51, so
        ' reads of those rows for key 53 return whatever the array already holds.
        CRAT_INFO(53, 4, 0) = &H0
        CRAT_INFO(53, 4, 1) = &H10000
        CRAT_INFO(53, 4, 2) = &H20000
        CRAT_INFO(53, 4, 3) = &H30000
        CRAT_INFO(53, 4, 4) = &H40000
        CRAT_INFO(53, 4, 5) = &H50000
        CRAT_INFO(53, 4, 6) = &H60000
        CRAT_INFO(53, 4, 7) = &H70000
        CRAT_INFO(53, 4, 8) = &H80000
        CRAT_INFO(53, 4, 9) = &H90000
        CRAT_INFO(53, 4, 10) = &HA0000
        CRAT_INFO(53, 4, 11) = &HB0000
        CRAT_INFO(53, 4, 12) = &HC0000
        CRAT_INFO(53, 4, 13) = &HD0000
        CRAT_INFO(53, 4, 14) = &HE0000
        CRAT_INFO(53, 4, 15) = &HF0000

        CRAT_INFO(53, 6, 0) = &H10000
        CRAT_INFO(53, 6, 1) = &H100000

        ' Rows 0 and 1 copy key 49's, 128 to 176 and then 192 to 240. Rows 2 and 3 differ from key
        ' 49's, as written below.
        CRAT_INFO(58, 0, 0) = 128
        CRAT_INFO(58, 0, 1) = 144
        CRAT_INFO(58, 0, 2) = 160
        CRAT_INFO(58, 0, 3) = 176

        CRAT_INFO(58, 1, 0) = 192
        CRAT_INFO(58, 1, 1) = 208
        CRAT_INFO(58, 1, 2) = 224
        CRAT_INFO(58, 1, 3) = 240

        ' All four entries of row 2 are set to 0 explicitly, so they read 0 even after earlier
        ' writes to the array.
        CRAT_INFO(58, 2, 0) = 0
        CRAT_INFO(58, 2, 1) = 0
        CRAT_INFO(58, 2, 2) = 0
        CRAT_INFO(58, 2, 3) = 0

        ' Row 3 holds 64 to 112, the values that keys 33 and 49 keep in row 1 and that key 53
        ' keeps in entries 0 to 3 of row 0.
        CRAT_INFO(58, 3, 0) = 64
        CRAT_INFO(58, 3, 1) = 80
        CRAT_INFO(58, 3, 2) = 96
        CRAT_INFO(58, 3, 3) = 112

        CRAT_INFO(58, 4, 0) = &H8000
        CRAT_INFO(58, 4, 1) = &H18000
        CRAT_INFO(58, 4, 2) = &H28000
        CRAT_INFO(58, 4, 3) = &H38000
        CRAT_INFO(58, 4, 4) = &H48000
        CRAT_INFO(58, 4, 5) = &H58000
        CRAT_INFO(58, 4, 6) = &H68000
        CRAT_INFO(58, 4, 7) = &H78000
        CRAT_INFO(58, 4, 8) = &H88000
        CRAT_INFO(58, 4, 9) = &H98000
        CRAT_INFO(58, 4, 10) = &HA8000
        CRAT_INFO(58, 4, 11) = &HB8000
        CRAT_INFO(58, 4, 12) = &HC8000
        CRAT_INFO(58, 4, 13) = &HD8000
        CRAT_INFO(58, 4, 14) = &HE8000
        CRAT_INFO(58, 4, 15) = &HF8000


        ' This is the same 0 to 127 ramp as key 50, written here to rows 5 and 51. Rows 4 and 41
        ' keep the 16-entry &H8000-based list.
        For I = 0 To 127
            CRAT_INFO(58, 5, I) = I * 65536
        Next

        CRAT_INFO(58, 41, 0) = &H8000
        CRAT_INFO(58, 41, 1) = &H18000
        CRAT_INFO(58, 41, 2) = &H28000
        CRAT_INFO(58, 41, 3) = &H38000
        CRAT_INFO(58, 41, 4) = &H48000
        CRAT_INFO(58, 41, 5) = &H58000
        CRAT_INFO(58, 41, 6) = &H68000
        CRAT_INFO(58, 41, 7) = &H78000
        CRAT_INFO(58, 41, 8) = &H88000
        CRAT_INFO(58, 41, 9) = &H98000
        CRAT_INFO(58, 41, 10) = &HA8000
        CRAT_INFO(58, 41, 11) = &HB8000
        CRAT_INFO(58, 41, 12) = &HC8000
        CRAT_INFO(58, 41, 13) = &HD8000
        CRAT_INFO(58, 41, 14) = &HE8000
        CRAT_INFO(58, 41, 15) = &HF8000


        ' Row 51 gets exactly the values that row 5 got above. For example, entry 100 is 100 *
        ' 65536 = 6,553,600.
        For I = 0 To 127
            CRAT_INFO(58, 51, I) = I * 65536
        Next

        CRAT_INFO(58, 6, 0) = &H8000

        CRAT_INFO(58, 6, 1) = &H100000
        ' Row 7 matches row 7 of keys 33 and 49: &H10000 and then &H100000.
        CRAT_INFO(58, 7, 0) = &H10000
        CRAT_INFO(58, 7, 1) = &H100000

    End Sub
End Class
