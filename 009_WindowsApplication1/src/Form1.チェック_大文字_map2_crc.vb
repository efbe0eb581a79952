' Handles input and settings on the form, and looks up a bank address range in a table keyed by a
' checksum string. Check boxes for lists 2 to 4 control their ROM range combo boxes. A shared
' KeyPress handler limits many address and code text boxes to hexadecimal digits. Two menu items
' act as an exclusive pair, and the choice is written to My.Settings.文字_大小. map2_crc calls CRC計算
' and then scans a fixed 100-row table for the form-level CRC value; on a match it turns
' map237_ONOFF on and fills bank_S and bank_E.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ties the list 2 ROM range combo box to its check box. Enabled simply mirrors Checked, so
    ''' clearing the box greys the combo out without changing its selected item. Lists 3 and 4 below
    ''' follow the same pattern with their own controls.
    ''' </summary>
    Private Sub CkBox_リスト2_使用_CheckedChanged(sender As Object, e As EventArgs) Handles CkBox_リスト2.CheckedChanged
        If CkBox_リスト2.Checked Then : CmbBox_リスト2_ROM範囲.Enabled = True
        Else : CmbBox_リスト2_ROM範囲.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト3_使用_CheckedChanged(sender As Object, e As EventArgs) Handles CkBox_リスト3.CheckedChanged
        ' The single-line If with colon separators does the same as assigning CkBox_リスト3.Checked
        ' straight to Enabled.
        If CkBox_リスト3.Checked Then : CmbBox_リスト3_ROM範囲.Enabled = True
        Else : CmbBox_リスト3_ROM範囲.Enabled = False
        End If
    End Sub

    Private Sub CkBox_リスト4_使用_CheckedChanged(sender As Object, e As EventArgs) Handles CkBox_リスト4.CheckedChanged
        If CkBox_リスト4.Checked Then : CmbBox_リスト4_ROM範囲.Enabled = True
        Else : CmbBox_リスト4_ROM範囲.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' One handler serves every hex-entry text box listed in Handles, so a new box needs only to be
    ''' added to this list. Setting e.Handled to True drops the keystroke before the text box
    ''' inserts it. Text assigned from code raises no KeyPress and is not checked here.
    ''' </summary>
    Private Sub TextBox_任意データ_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox_バンクアドレス_開.KeyPress, TextBox_バンクアドレス_終.KeyPress, TextBox_リスト1_アドレスジャンプ.KeyPress, TextBox_リスト2_アドレスジャンプ.KeyPress, TextBox_リスト3_アドレスジャンプ.KeyPress, TextBox_リスト4_アドレスジャンプ.KeyPress, TextBox_BM1.KeyPress, TextBox_BM2.KeyPress, TextBox_BM3.KeyPress, TextBox_オペコード.KeyPress, TextBox_オペランド.KeyPress, TextBox_コード3行_1行.KeyPress, TextBox_コード3行_2行.KeyPress, TextBox_コード3行_3行.KeyPress
        ' A character passes only if it is a digit 0 to 9, a letter A to F in either case, or
        ' backspace (vbBack). Anything else, including space, minus and Enter, is rejected.
        ' Example: typing 'g' fails every test and is dropped, while 'c' matches the lowercase
        ' test and is kept as typed, so letter case is not normalised here. And and Or do not
        ' short-circuit, but every operand is a plain comparison, so evaluating all of them has no
        ' side effects.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> "A"c And e.KeyChar <> "a"c And e.KeyChar <> "B"c And e.KeyChar <> "b"c And e.KeyChar <> "C"c And e.KeyChar <> "c"c And e.KeyChar <> "D"c And e.KeyChar <> "d"c And e.KeyChar <> "E"c And e.KeyChar <> "e"c And e.KeyChar <> "F"c And e.KeyChar <> "f"c And e.KeyChar <> vbBack Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Makes 大文字 and 小文字 behave like a radio pair. Whichever item raised Click is checked and the
    ''' other is unchecked, and the setting is then derived from the result.
    ''' </summary>
    Private Sub ToolStripMenuItem_大文字_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem_大文字.Click, ToolStripMenuItem_小文字.Click
        Dim t() As ToolStripMenuItem = {Me.ToolStripMenuItem_大文字, Me.ToolStripMenuItem_小文字}
        Dim tsmi As ToolStripMenuItem
        For Each tsmi In t
            ' Comparing by reference against sender lets one loop serve both items. Clicking the
            ' item that is already checked leaves it checked rather than toggling it off, so
            ' exactly one of the pair ends up checked after any click.
            If tsmi Is sender Then
                tsmi.CheckState = CheckState.Checked
            Else
                tsmi.CheckState = CheckState.Unchecked
            End If
        Next
        ' 文字_大小 becomes True when 大文字 ends up checked and False otherwise. The loop above must run
        ' first, since it decides that checked state.
        If ToolStripMenuItem_大文字.Checked = True Then My.Settings.文字_大小 = True Else My.Settings.文字_大小 = False
    End Sub

    ''' <summary>
    ''' Looks up the current checksum in a fixed table. On a match it switches map237_ONOFF on and
    ''' sets bank_S and bank_E to that row's start and end strings. If no row matches, none of the
    ''' three is assigned, so they keep whatever values they held before the call.
    ''' </summary>
    Sub map2_crc()
        ' Runs before the table scan, so whatever it leaves in CRC is the value the loop compares.
        CRC計算()
        ' The table has 100 rows by 5 columns, all strings. Columns 0 and 1 are alternative
        ' checksum keys; column 1 is filled only in rows 10, 41 and 44. Column 2 is empty in every
        ' row. Columns 3 and 4 hold the start and end of the range as four-digit hex text.
        Dim data_p(99, 4) As String

        ' Range values are copied out as text and never parsed here. The end may equal the start,
        ' as in rows 72 and 85; in every row the end is not below the start.
        data_p(0, 0) = "BF3635CF" : data_p(0, 1) = "" : data_p(0, 2) = "" : data_p(0, 3) = "C000" : data_p(0, 4) = "C007"
        data_p(1, 0) = "1C66BAF6" : data_p(1, 1) = "" : data_p(1, 2) = "" : data_p(1, 3) = "C000" : data_p(1, 4) = "C007"
        data_p(2, 0) = "6D65CAC6" : data_p(2, 1) = "" : data_p(2, 2) = "" : data_p(2, 3) = "C556" : data_p(2, 4) = "C55D"
        data_p(3, 0) = "3FA96277" : data_p(3, 1) = "" : data_p(3, 2) = "" : data_p(3, 3) = "D7A0" : data_p(3, 4) = "D7A7"
        data_p(4, 0) = "37F59450" : data_p(4, 1) = "" : data_p(4, 2) = "" : data_p(4, 3) = "C0E6" : data_p(4, 4) = "C0ED"
        data_p(5, 0) = "AB47A50E" : data_p(5, 1) = "" : data_p(5, 2) = "" : data_p(5, 3) = "C000" : data_p(5, 4) = "C007"
        data_p(6, 0) = "721B5217" : data_p(6, 1) = "" : data_p(6, 2) = "" : data_p(6, 3) = "C17E" : data_p(6, 4) = "C185"
        data_p(7, 0) = "DB196068" : data_p(7, 1) = "" : data_p(7, 2) = "" : data_p(7, 3) = "C000" : data_p(7, 4) = "C007"
        data_p(8, 0) = "2BB6A0F8" : data_p(8, 1) = "" : data_p(8, 2) = "" : data_p(8, 3) = "C000" : data_p(8, 4) = "C006"
        data_p(9, 0) = "EA31CCD3" : data_p(9, 1) = "" : data_p(9, 2) = "" : data_p(9, 3) = "F891" : data_p(9, 4) = "F898"
        ' Row 10 carries a second key in column 1. A CRC equal to either key selects the same
        ' range, C000 to C007; rows 41 and 44 work the same way.
        data_p(10, 0) = "BE95B219" : data_p(10, 1) = "60E563F1" : data_p(10, 2) = "" : data_p(10, 3) = "C000" : data_p(10, 4) = "C007"
        data_p(11, 0) = "C5CFE54E" : data_p(11, 1) = "" : data_p(11, 2) = "" : data_p(11, 3) = "C41D" : data_p(11, 4) = "C427"
        data_p(12, 0) = "2AC5233C" : data_p(12, 1) = "" : data_p(12, 2) = "" : data_p(12, 3) = "8000" : data_p(12, 4) = "8007"
        data_p(13, 0) = "F6139EE9" : data_p(13, 1) = "" : data_p(13, 2) = "" : data_p(13, 3) = "FFF0" : data_p(13, 4) = "FFF7"
        data_p(14, 0) = "48349B0B" : data_p(14, 1) = "" : data_p(14, 2) = "" : data_p(14, 3) = "C2DC" : data_p(14, 4) = "C2E3"
        data_p(15, 0) = "B04BA659" : data_p(15, 1) = "" : data_p(15, 2) = "" : data_p(15, 3) = "C000" : data_p(15, 4) = "C007"
        data_p(16, 0) = "0B8E8649" : data_p(16, 1) = "" : data_p(16, 2) = "" : data_p(16, 3) = "C000" : data_p(16, 4) = "C007"
        data_p(17, 0) = "AE128FAC" : data_p(17, 1) = "" : data_p(17, 2) = "" : data_p(17, 3) = "C000" : data_p(17, 4) = "C007"
        data_p(18, 0) = "B834EB30" : data_p(18, 1) = "" : data_p(18, 2) = "" : data_p(18, 3) = "C82C" : data_p(18, 4) = "C833"
        data_p(19, 0) = "6A6B7239" : data_p(19, 1) = "" : data_p(19, 2) = "" : data_p(19, 3) = "FFF3" : data_p(19, 4) = "FFF9"
        data_p(20, 0) = "92F04530" : data_p(20, 1) = "" : data_p(20, 2) = "" : data_p(20, 3) = "C000" : data_p(20, 4) = "C007"
        data_p(21, 0) = "3CD6BB0E" : data_p(21, 1) = "" : data_p(21, 2) = "" : data_p(21, 3) = "C000" : data_p(21, 4) = "C007"
        data_p(22, 0) = "10D62149" : data_p(22, 1) = "" : data_p(22, 2) = "" : data_p(22, 3) = "FFEE" : data_p(22, 4) = "FFF5"
        data_p(23, 0) = "F7893859" : data_p(23, 1) = "" : data_p(23, 2) = "" : data_p(23, 3) = "FFF0" : data_p(23, 4) = "FFF7"
        data_p(24, 0) = "A7D3635E" : data_p(24, 1) = "" : data_p(24, 2) = "" : data_p(24, 3) = "FF2F" : data_p(24, 4) = "FF36"
        data_p(25, 0) = "E1B260DA" : data_p(25, 1) = "" : data_p(25, 2) = "" : data_p(25, 3) = "8000" : data_p(25, 4) = "8007"
        data_p(26, 0) = "D1F7DF3A" : data_p(26, 1) = "" : data_p(26, 2) = "" : data_p(26, 3) = "DEE2" : data_p(26, 4) = "DEE8"
        data_p(27, 0) = "8BCDE59A" : data_p(27, 1) = "" : data_p(27, 2) = "" : data_p(27, 3) = "C000" : data_p(27, 4) = "C007"
        data_p(28, 0) = "B15653BD" : data_p(28, 1) = "" : data_p(28, 2) = "" : data_p(28, 3) = "C56C" : data_p(28, 4) = "C572"
        data_p(29, 0) = "ADB810F8" : data_p(29, 1) = "" : data_p(29, 2) = "" : data_p(29, 3) = "C1C3" : data_p(29, 4) = "C1CA"
        data_p(30, 0) = "4178497A" : data_p(30, 1) = "" : data_p(30, 2) = "" : data_p(30, 3) = "C06F" : data_p(30, 4) = "C076"
        data_p(31, 0) = "784272F2" : data_p(31, 1) = "" : data_p(31, 2) = "" : data_p(31, 3) = "FFF0" : data_p(31, 4) = "FFF9"
        data_p(32, 0) = "A56208A0" : data_p(32, 1) = "" : data_p(32, 2) = "" : data_p(32, 3) = "C000" : data_p(32, 4) = "C007"
        data_p(33, 0) = "F989296C" : data_p(33, 1) = "" : data_p(33, 2) = "" : data_p(33, 3) = "C290" : data_p(33, 4) = "C296"
        data_p(34, 0) = "6C70A17B" : data_p(34, 1) = "" : data_p(34, 2) = "" : data_p(34, 3) = "C0E6" : data_p(34, 4) = "C0ED"
        data_p(35, 0) = "BD9D0E85" : data_p(35, 1) = "" : data_p(35, 2) = "" : data_p(35, 3) = "FFF0" : data_p(35, 4) = "FFF6"
        data_p(36, 0) = "9F8336DB" : data_p(36, 1) = "" : data_p(36, 2) = "" : data_p(36, 3) = "C000" : data_p(36, 4) = "C007"
        data_p(37, 0) = "F450DB3A" : data_p(37, 1) = "" : data_p(37, 2) = "" : data_p(37, 3) = "C000" : data_p(37, 4) = "C007"
        data_p(38, 0) = "4536FE1C" : data_p(38, 1) = "" : data_p(38, 2) = "" : data_p(38, 3) = "FFD0" : data_p(38, 4) = "FFD7"
        data_p(39, 0) = "C76AADF4" : data_p(39, 1) = "" : data_p(39, 2) = "" : data_p(39, 3) = "C104" : data_p(39, 4) = "C10B"
        data_p(40, 0) = "51BD8336" : data_p(40, 1) = "" : data_p(40, 2) = "" : data_p(40, 3) = "C000" : data_p(40, 4) = "C007"
        data_p(41, 0) = "D0DF726E" : data_p(41, 1) = "E0B6B7BB" : data_p(41, 2) = "" : data_p(41, 3) = "C000" : data_p(41, 4) = "C007"
        data_p(42, 0) = "7C3D2EA3" : data_p(42, 1) = "" : data_p(42, 2) = "" : data_p(42, 3) = "D9D5" : data_p(42, 4) = "D9DB"
        data_p(43, 0) = "C37F225C" : data_p(43, 1) = "" : data_p(43, 2) = "" : data_p(43, 3) = "C000" : data_p(43, 4) = "C007"
        data_p(44, 0) = "8E066CCB" : data_p(44, 1) = "9FAE4D46" : data_p(44, 2) = "" : data_p(44, 3) = "C000" : data_p(44, 4) = "C007"
        data_p(45, 0) = "7B0A41B9" : data_p(45, 1) = "" : data_p(45, 2) = "" : data_p(45, 3) = "C1F0" : data_p(45, 4) = "C1FF"
        data_p(46, 0) = "3DCADA42" : data_p(46, 1) = "" : data_p(46, 2) = "" : data_p(46, 3) = "C000" : data_p(46, 4) = "C007"
        data_p(47, 0) = "B20C1030" : data_p(47, 1) = "" : data_p(47, 2) = "" : data_p(47, 3) = "FFD8" : data_p(47, 4) = "FFDF"
        data_p(48, 0) = "7AA02377" : data_p(48, 1) = "" : data_p(48, 2) = "" : data_p(48, 3) = "C000" : data_p(48, 4) = "C007"
        data_p(49, 0) = "35EFFD0E" : data_p(49, 1) = "" : data_p(49, 2) = "" : data_p(49, 3) = "C2CF" : data_p(49, 4) = "C2D6"
        data_p(50, 0) = "B39A3F5B" : data_p(50, 1) = "" : data_p(50, 2) = "" : data_p(50, 3) = "FC00" : data_p(50, 4) = "FC07"
        data_p(51, 0) = "37CB1801" : data_p(51, 1) = "" : data_p(51, 2) = "" : data_p(51, 3) = "FFD0" : data_p(51, 4) = "FFD7"
        data_p(52, 0) = "8A368744" : data_p(52, 1) = "" : data_p(52, 2) = "" : data_p(52, 3) = "EEC4" : data_p(52, 4) = "EF0A"
        data_p(53, 0) = "D31DC910" : data_p(53, 1) = "" : data_p(53, 2) = "" : data_p(53, 3) = "C000" : data_p(53, 4) = "C007"
        data_p(54, 0) = "5440811C" : data_p(54, 1) = "" : data_p(54, 2) = "" : data_p(54, 3) = "C000" : data_p(54, 4) = "C007"
        data_p(55, 0) = "805F81BC" : data_p(55, 1) = "" : data_p(55, 2) = "" : data_p(55, 3) = "FFD8" : data_p(55, 4) = "FFDF"
        data_p(56, 0) = "8E7ABDFC" : data_p(56, 1) = "" : data_p(56, 2) = "" : data_p(56, 3) = "FFF0" : data_p(56, 4) = "FFF7"
        data_p(57, 0) = "7D55CF29" : data_p(57, 1) = "" : data_p(57, 2) = "" : data_p(57, 3) = "FFE0" : data_p(57, 4) = "FFE7"
        data_p(58, 0) = "02863604" : data_p(58, 1) = "" : data_p(58, 2) = "" : data_p(58, 3) = "E325" : data_p(58, 4) = "E32B"
        data_p(59, 0) = "DAD88CC5" : data_p(59, 1) = "" : data_p(59, 2) = "" : data_p(59, 3) = "FFF2" : data_p(59, 4) = "FFF9"
        data_p(60, 0) = "484A60DB" : data_p(60, 1) = "" : data_p(60, 2) = "" : data_p(60, 3) = "FFD0" : data_p(60, 4) = "FFD7"
        data_p(61, 0) = "5A18F611" : data_p(61, 1) = "" : data_p(61, 2) = "" : data_p(61, 3) = "C000" : data_p(61, 4) = "C007"
        data_p(62, 0) = "0A42D84F" : data_p(62, 1) = "" : data_p(62, 2) = "" : data_p(62, 3) = "C000" : data_p(62, 4) = "C007"
        data_p(63, 0) = "96BA90B0" : data_p(63, 1) = "" : data_p(63, 2) = "" : data_p(63, 3) = "C000" : data_p(63, 4) = "C007"
        data_p(64, 0) = "28C1D3D5" : data_p(64, 1) = "" : data_p(64, 2) = "" : data_p(64, 3) = "DA15" : data_p(64, 4) = "DA1B"
        data_p(65, 0) = "219DFABF" : data_p(65, 1) = "" : data_p(65, 2) = "" : data_p(65, 3) = "C000" : data_p(65, 4) = "C007"
        data_p(66, 0) = "4E42F13A" : data_p(66, 1) = "" : data_p(66, 2) = "" : data_p(66, 3) = "C000" : data_p(66, 4) = "C007"
        data_p(67, 0) = "8324A464" : data_p(67, 1) = "" : data_p(67, 2) = "" : data_p(67, 3) = "FFD8" : data_p(67, 4) = "FFDF"
        data_p(68, 0) = "FA704C86" : data_p(68, 1) = "" : data_p(68, 2) = "" : data_p(68, 3) = "FFF2" : data_p(68, 4) = "FFF9"
        data_p(69, 0) = "3DA2085E" : data_p(69, 1) = "" : data_p(69, 2) = "" : data_p(69, 3) = "FFE0" : data_p(69, 4) = "FFEF"
        data_p(70, 0) = "99A62E47" : data_p(70, 1) = "" : data_p(70, 2) = "" : data_p(70, 3) = "EC00" : data_p(70, 4) = "EC07"
        data_p(71, 0) = "69D07DDB" : data_p(71, 1) = "" : data_p(71, 2) = "" : data_p(71, 3) = "FF5F" : data_p(71, 4) = "FF66"
        data_p(72, 0) = "07910BF9" : data_p(72, 1) = "" : data_p(72, 2) = "" : data_p(72, 3) = "8000" : data_p(72, 4) = "8000"
        data_p(73, 0) = "F64CB545" : data_p(73, 1) = "" : data_p(73, 2) = "" : data_p(73, 3) = "FFF0" : data_p(73, 4) = "FFF7"
        data_p(74, 0) = "B5576820" : data_p(74, 1) = "" : data_p(74, 2) = "" : data_p(74, 3) = "FFD0" : data_p(74, 4) = "FFDF"
        data_p(75, 0) = "E24DF353" : data_p(75, 1) = "" : data_p(75, 2) = "" : data_p(75, 3) = "FFF0" : data_p(75, 4) = "FFF6"
        data_p(76, 0) = "F6751D3D" : data_p(76, 1) = "" : data_p(76, 2) = "" : data_p(76, 3) = "FFF0" : data_p(76, 4) = "FFF7"
        data_p(77, 0) = "04109355" : data_p(77, 1) = "" : data_p(77, 2) = "" : data_p(77, 3) = "C000" : data_p(77, 4) = "C007"
        data_p(78, 0) = "D8F651E2" : data_p(78, 1) = "" : data_p(78, 2) = "" : data_p(78, 3) = "C000" : data_p(78, 4) = "C00F"
        data_p(79, 0) = "DCB7C0A1" : data_p(79, 1) = "" : data_p(79, 2) = "" : data_p(79, 3) = "FFDB" : data_p(79, 4) = "FFE1"
        data_p(80, 0) = "F89300FB" : data_p(80, 1) = "" : data_p(80, 2) = "" : data_p(80, 3) = "C000" : data_p(80, 4) = "C007"
        data_p(81, 0) = "1F74EA6C" : data_p(81, 1) = "" : data_p(81, 2) = "" : data_p(81, 3) = "FFD8" : data_p(81, 4) = "FFDF"
        data_p(82, 0) = "804F898A" : data_p(82, 1) = "" : data_p(82, 2) = "" : data_p(82, 3) = "FFD0" : data_p(82, 4) = "FFD7"
        data_p(83, 0) = "1ED48C5C" : data_p(83, 1) = "" : data_p(83, 2) = "" : data_p(83, 3) = "C000" : data_p(83, 4) = "C007"
        data_p(84, 0) = "B1B16B8A" : data_p(84, 1) = "" : data_p(84, 2) = "" : data_p(84, 3) = "FFD8" : data_p(84, 4) = "FFDF"
        data_p(85, 0) = "38BFC03C" : data_p(85, 1) = "" : data_p(85, 2) = "" : data_p(85, 3) = "C000" : data_p(85, 4) = "C000"
        data_p(86, 0) = "2061772A" : data_p(86, 1) = "" : data_p(86, 2) = "" : data_p(86, 3) = "FFF2" : data_p(86, 4) = "FFF9"
        data_p(87, 0) = "917D9262" : data_p(87, 1) = "" : data_p(87, 2) = "" : data_p(87, 3) = "8000" : data_p(87, 4) = "8007"
        data_p(88, 0) = "2FFDE228" : data_p(88, 1) = "" : data_p(88, 2) = "" : data_p(88, 3) = "FFD8" : data_p(88, 4) = "FFDF"
        data_p(89, 0) = "3CF67AEC" : data_p(89, 1) = "" : data_p(89, 2) = "" : data_p(89, 3) = "C000" : data_p(89, 4) = "C007"
        data_p(90, 0) = "64C0FA3B" : data_p(90, 1) = "" : data_p(90, 2) = "" : data_p(90, 3) = "FFDE" : data_p(90, 4) = "FFE4"
        data_p(91, 0) = "3ECDB1F7" : data_p(91, 1) = "" : data_p(91, 2) = "" : data_p(91, 3) = "8000" : data_p(91, 4) = "8006"
        data_p(92, 0) = "F3808245" : data_p(92, 1) = "" : data_p(92, 2) = "" : data_p(92, 3) = "FFD8" : data_p(92, 4) = "FFDF"
        data_p(93, 0) = "67D5C3F9" : data_p(93, 1) = "" : data_p(93, 2) = "" : data_p(93, 3) = "FFD0" : data_p(93, 4) = "FFD7"
        data_p(94, 0) = "5229FCDD" : data_p(94, 1) = "" : data_p(94, 2) = "" : data_p(94, 3) = "C000" : data_p(94, 4) = "C007"
        data_p(95, 0) = "0EAA7515" : data_p(95, 1) = "" : data_p(95, 2) = "" : data_p(95, 3) = "C000" : data_p(95, 4) = "C007"
        data_p(96, 0) = "A0F99BB8" : data_p(96, 1) = "" : data_p(96, 2) = "" : data_p(96, 3) = "C000" : data_p(96, 4) = "C007"
        data_p(97, 0) = "9F03B11F" : data_p(97, 1) = "" : data_p(97, 2) = "" : data_p(97, 3) = "8000" : data_p(97, 4) = "8007"
        data_p(98, 0) = "EDDCC468" : data_p(98, 1) = "" : data_p(98, 2) = "" : data_p(98, 3) = "D380" : data_p(98, 4) = "D387"
        ' Row 99 is the array's upper bound. Adding a row needs a larger first dimension in the
        ' Dim and a matching loop limit below.
        data_p(99, 0) = "FCB5CB1E" : data_p(99, 1) = "" : data_p(99, 2) = "" : data_p(99, 3) = "FF00" : data_p(99, 4) = "FF07"

        Dim i As Integer
        ' i starts at 0 and the loop tests i <= 99 after each step. Rows 0 through 99 are each
        ' checked at most once, and the index never passes the array bound.
        i = 0
        Do
            ' The first row whose column 0 or column 1 equals CRC wins, and Exit Do stops the
            ' scan, so a key repeated in a later row would never be reached. Example: if CRC is
            ' "6D65CAC6", the loop stops at i = 2 with bank_S = "C556" and bank_E = "C55D". This
            ' method only ever sets map237_ONOFF to True, never to False.
            If CRC = data_p(i, 0) OrElse CRC = data_p(i, 1) Then map237_ONOFF = True : bank_S = data_p(i, 3) : bank_E = data_p(i, 4) : Exit Do
            ' Reached only when the current row did not match, because a match leaves the loop
            ' through Exit Do first.
            i += 1
        Loop While i <= 99
    End Sub

End Class
