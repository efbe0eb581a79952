' Sets up the form's four ROM-range windows for a chosen bank layout and resets the form's display
' state. Each TYPE_ method does the same steps in order. It sets the per-window flags and the
' address labels, empties all four combo boxes, then refills the active ones with "bank:offset-"
' entries worked out from PRG_SIZE_INT. Last, it selects a default bank per window, chosen by
' MAPPER_INT. The type combo's change handler picks which TYPE_ method to run from MAPPER_INT,
' MAP_OTHER and PRG_SIZE_INT. The clear methods put the list, bookmark and jump controls back to
' their unloaded state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds four 8-unit windows covering 8000-FFFF; COM1 to COM4 set whether the user may change
    ''' each window's bank, but all four lists are still filled.
    ''' </summary>
    Public Sub TYPE_8_8_8_8(ByVal COM1 As Boolean, ByVal COM2 As Boolean, ByVal COM3 As Boolean, ByVal COM4 As Boolean)
        Dim CMB(3) As ComboBox
        CMB(0) = CmbBox_リスト1_ROM範囲
        CMB(1) = CmbBox_リスト2_ROM範囲
        CMB(2) = CmbBox_リスト3_ROM範囲
        CMB(3) = CmbBox_リスト4_ROM範囲
        CB_リスト_チェック(True, True, True, True)
        CB_リスト_イネーブル(True, True, True, True)
        ラベル_イネーブル(True, True, True, True)
        Lbl_リスト1_アドレス.Text = "8000-9FFF"
        Lbl_リスト2_アドレス.Text = "A000-BFFF"
        Lbl_リスト3_アドレス.Text = "C000-DFFF"
        Lbl_リスト4_アドレス.Text = "E000-FFFF"

        CMB(0).Enabled = COM1
        CMB(1).Enabled = COM2
        CMB(2).Enabled = COM3
        CMB(3).Enabled = COM4

        ' The lists are cleared before refilling because every layout change reuses the same four
        ' combo boxes, and old entries would otherwise stay after new ones.
        For i As Integer = 0 To 3
            CMB(i).Items.Clear()
        Next

        Dim P As Integer
        Dim L As Integer
        For L = 0 To 3
            P = &H0
            ' Each window lists every bank of PRG_SIZE_INT / 8 banks, and the offset P grows by 2
            ' per bank, shown with "000" appended, so each step is 0x2000 and the size is treated
            ' as kilobytes; for PRG_SIZE_INT = 32 the items are "00:00000-", "01:02000-",
            ' "02:04000-" and "03:06000-".
            For i As Integer = 0 To ((PRG_SIZE_INT / 8) - 1)
                ' Hex(P) is padded to two digits and then "000" is added, so offsets past 0xFF000
                ' give longer text; bank 0x0C at P = 0x18 reads "0C:18000-".
                CMB(L).Items.Add(Hex(i).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                P = P + &H2
            Next
        Next

        ' For MAPPER_INT 5 all four windows default to the last bank.
        If MAPPER_INT = 5 Then
            CMB(0).SelectedIndex = CMB(0).Items.Count - 1
            CMB(1).SelectedIndex = CMB(1).Items.Count - 1
            CMB(2).SelectedIndex = CMB(2).Items.Count - 1
            CMB(3).SelectedIndex = CMB(3).Items.Count - 1
        ElseIf MAPPER_INT = 9 Then
            ' For MAPPER_INT 9 the first window starts at bank 0 and the other three take the last
            ' three banks.
            CMB(0).SelectedIndex = 0
            CMB(1).SelectedIndex = CMB(1).Items.Count - 3
            CMB(2).SelectedIndex = CMB(2).Items.Count - 2
            CMB(3).SelectedIndex = CMB(3).Items.Count - 1
        ElseIf MAPPER_INT = 19 OrElse MAPPER_INT = 32 OrElse MAPPER_INT = 65 Then
            CMB(0).SelectedIndex = 0
            CMB(1).SelectedIndex = 1
            CMB(2).SelectedIndex = CMB(2).Items.Count - 2
            CMB(3).SelectedIndex = CMB(3).Items.Count - 1
        Else
            ' The default maps the last four banks in order; with 16 banks that is 0C, 0D, 0E and
            ' 0F. It needs at least four items, since a SelectedIndex below -1 throws, so
            ' PRG_SIZE_INT must be at least 32.
            CMB(0).SelectedIndex = CMB(0).Items.Count - 4
            CMB(1).SelectedIndex = CMB(1).Items.Count - 3
            CMB(2).SelectedIndex = CMB(2).Items.Count - 2
            CMB(3).SelectedIndex = CMB(3).Items.Count - 1
        End If


    End Sub


    ''' <summary>
    ''' A single fixed window at C000-FFFF with the one entry "00:00000-"; the other three windows
    ''' are disabled and left empty.
    ''' </summary>
    Public Sub TYPE_16()
        Dim CMB(3) As ComboBox
        CMB(0) = CmbBox_リスト1_ROM範囲
        CMB(1) = CmbBox_リスト2_ROM範囲
        CMB(2) = CmbBox_リスト3_ROM範囲
        CMB(3) = CmbBox_リスト4_ROM範囲
        CB_リスト_チェック(True, False, False, False)
        CB_リスト_イネーブル(True, False, False, False)
        ラベル_イネーブル(True, False, False, False)
        Lbl_リスト1_アドレス.Text = "C000-FFFF"
        Lbl_リスト2_アドレス.Text = ""
        Lbl_リスト3_アドレス.Text = ""
        Lbl_リスト4_アドレス.Text = ""

        CMB(0).Enabled = True
        CMB(1).Enabled = False
        CMB(2).Enabled = False
        CMB(3).Enabled = False

        For i As Integer = 0 To 3
            CMB(i).Items.Clear()
        Next

        CmbBox_リスト1_ROM範囲.Items.Add("00:00000-")
        CmbBox_リスト1_ROM範囲.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Builds one 32-unit window; only window 1 is filled, and how it is filled depends on
    ''' MAPPER_INT and on whether PRG_SIZE_INT is above 16.
    ''' </summary>
    Public Sub TYPE_32()
        Dim CMB(3) As ComboBox
        CMB(0) = CmbBox_リスト1_ROM範囲
        CMB(1) = CmbBox_リスト2_ROM範囲
        CMB(2) = CmbBox_リスト3_ROM範囲
        CMB(3) = CmbBox_リスト4_ROM範囲
        CB_リスト_チェック(True, False, False, False)
        CB_リスト_イネーブル(True, False, False, False)
        ラベル_イネーブル(True, False, False, False)
        Lbl_リスト2_アドレス.Text = ""
        Lbl_リスト3_アドレス.Text = ""
        Lbl_リスト4_アドレス.Text = ""
        CMB(0).Enabled = True
        CMB(1).Enabled = False
        CMB(2).Enabled = False
        CMB(3).Enabled = False
        For i As Integer = 0 To 3
            CMB(i).Items.Clear()
        Next

        ' Window 1's label text is set in each branch below.
        Dim P As Integer

        If MAPPER_INT = 5 Then

            Lbl_リスト1_アドレス.Text = "8000-FFFF"
            P = &H0
            ' With MAPPER_INT 5, the loop steps through the 8-unit banks four at a time and lists
            ' all four under one shared offset, so the list is still numbered per 8-unit bank.
            ' With 64 this gives 00 to 03 at "00000" and 04 to 07 at "08000".
            For I As Integer = 0 To ((PRG_SIZE_INT / 8) - 1) Step 4
                With CMB(0)
                    .Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                    .Items.Add(Hex(I + 1).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                    .Items.Add(Hex(I + 2).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                    .Items.Add(Hex(I + 3).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                End With
                ' P grows by 8 per group, which is 0x8000 once "000" is added, one 32-unit block.
                P = P + &H8
            Next

            ' Count - 4 is the first entry of the last group, so the default is the final 32-unit
            ' block; this needs at least four entries.
            CMB(0).SelectedIndex = CMB(0).Items.Count - 4
        Else

            If PRG_SIZE_INT > 16 Then

                Lbl_リスト1_アドレス.Text = "8000-FFFF"
                P = &H0
                ' Without MAPPER_INT 5, there is one entry per 32-unit block; for 64 that is
                ' "00:00000-" and "01:08000-".
                For I As Integer = 0 To ((PRG_SIZE_INT / 32) - 1)
                    CmbBox_リスト1_ROM範囲.Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                    P = P + &H8
                Next
            Else

                ' A size of 16 or less cannot fill 8000-FFFF, so the label shows C000-FFFF with
                ' one fixed entry.
                Lbl_リスト1_アドレス.Text = "C000-FFFF"
                CmbBox_リスト1_ROM範囲.Items.Add("00:00000-")
            End If
            CmbBox_リスト1_ROM範囲.SelectedIndex = 0

        End If


    End Sub

    ''' <summary>
    ''' A single window labelled 0000-FFFF with one fixed entry; windows 2 to 4 are disabled and
    ''' emptied.
    ''' </summary>
    Public Sub TYPE_32_0000()
        Dim CMB(3) As ComboBox
        CMB(0) = CmbBox_リスト1_ROM範囲
        CMB(1) = CmbBox_リスト2_ROM範囲
        CMB(2) = CmbBox_リスト3_ROM範囲
        CMB(3) = CmbBox_リスト4_ROM範囲
        CB_リスト_チェック(True, False, False, False)
        CB_リスト_イネーブル(True, False, False, False)
        ラベル_イネーブル(True, False, False, False)
        Lbl_リスト1_アドレス.Text = "0000-FFFF"
        Lbl_リスト2_アドレス.Text = ""
        Lbl_リスト3_アドレス.Text = ""
        Lbl_リスト4_アドレス.Text = ""
        CMB(0).Enabled = True
        CMB(1).Enabled = False
        CMB(2).Enabled = False
        CMB(3).Enabled = False
        For i As Integer = 0 To 3
            CMB(i).Items.Clear()
        Next

        CmbBox_リスト1_ROM範囲.Items.Add("00:00000-")
        CmbBox_リスト1_ROM範囲.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Builds two 16-unit windows at 8000-BFFF and C000-FFFF; COM1 and COM2 set whether each window
    ''' can be changed.
    ''' </summary>
    Public Sub TYPE_16_16(ByVal COM1 As Boolean, ByVal COM2 As Boolean)
        Dim CMB(3) As ComboBox
        CMB(0) = CmbBox_リスト1_ROM範囲
        CMB(1) = CmbBox_リスト2_ROM範囲
        CMB(2) = CmbBox_リスト3_ROM範囲
        CMB(3) = CmbBox_リスト4_ROM範囲
        CB_リスト_チェック(True, True, False, False)
        CB_リスト_イネーブル(True, True, False, False)
        ラベル_イネーブル(True, True, False, False)
        Lbl_リスト1_アドレス.Text = "8000-BFFF"
        Lbl_リスト2_アドレス.Text = "C000-FFFF"
        Lbl_リスト3_アドレス.Text = ""
        Lbl_リスト4_アドレス.Text = ""
        CMB(0).Enabled = COM1
        CMB(1).Enabled = COM2

        CMB(2).Enabled = False
        CMB(3).Enabled = False

        For i As Integer = 0 To 3
            CMB(i).Items.Clear()
        Next

        Dim P As Integer
        Dim L As Integer

        If MAPPER_INT = 5 Then

            For L = 0 To 1
                P = &H0
                ' With MAPPER_INT 5, each pair of 8-unit banks shares one offset, and P grows by 4
                ' (0x4000) per pair; with 32 the list is 00 and 01 at "00000", then 02 and 03 at
                ' "04000".
                For I As Integer = 0 To ((PRG_SIZE_INT / 8) - 1) Step 2
                    With CMB(L)
                        .Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                        .Items.Add(Hex(I + 1).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                    End With
                    P = P + &H4
                Next
            Next
            ' Count - 2 is the first entry of the last pair, so both windows default to the last
            ' 16-unit block.
            CMB(0).SelectedIndex = CMB(0).Items.Count - 2
            CMB(1).SelectedIndex = CMB(1).Items.Count - 2

        Else

            For L = 0 To 1
                P = &H0
                ' Otherwise, there is one entry per 16-unit bank, PRG_SIZE_INT / 16 of them, each
                ' 0x4000 further on.
                For I As Integer = 0 To ((PRG_SIZE_INT / 16) - 1)
                    CMB(L).Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                    P = P + &H4
                Next
            Next

            ' Per-mapper defaults: 92 and 180 take banks 0 and 1, and 97 puts the last bank first
            ' and bank 0 second.
            If MAPPER_INT = 92 Then
                CMB(0).SelectedIndex = 0
                CMB(1).SelectedIndex = 1

            ElseIf MAPPER_INT = 97 Then
                CMB(0).SelectedIndex = CMB(0).Items.Count - 1
                CMB(1).SelectedIndex = 0

            ElseIf MAPPER_INT = 180 Then
                CMB(0).SelectedIndex = 0
                CMB(1).SelectedIndex = 1

            ElseIf MAPPER_INT = 188 Then
                CMB(0).SelectedIndex = 0
                ' Index 7 needs at least eight entries, that is PRG_SIZE_INT of 128 or more, or
                ' the assignment throws.
                CMB(1).SelectedIndex = 7

            Else
                ' The default is the first bank in window 1 and the last bank in window 2.
                CMB(0).SelectedIndex = 0
                CMB(1).SelectedIndex = CMB(1).Items.Count - 1

            End If

        End If

    End Sub

    ''' <summary>
    ''' Builds one 16-unit window at 8000-BFFF followed by two 8-unit windows; COM1 to COM3 set
    ''' whether each can be changed.
    ''' </summary>
    Public Sub TYPE_16_8_8(ByVal COM1 As Boolean, ByVal COM2 As Boolean, ByVal COM3 As Boolean)
        Dim CMB(3) As ComboBox
        CMB(0) = CmbBox_リスト1_ROM範囲
        CMB(1) = CmbBox_リスト2_ROM範囲
        CMB(2) = CmbBox_リスト3_ROM範囲
        CMB(3) = CmbBox_リスト4_ROM範囲
        CB_リスト_チェック(True, True, True, False)
        CB_リスト_イネーブル(True, True, True, False)
        ラベル_イネーブル(True, True, True, False)
        Lbl_リスト1_アドレス.Text = "8000-BFFF"
        Lbl_リスト2_アドレス.Text = "C000-DFFF"
        Lbl_リスト3_アドレス.Text = "E000-FFFF"
        Lbl_リスト4_アドレス.Text = ""
        CMB(0).Enabled = COM1
        CMB(1).Enabled = COM2
        CMB(2).Enabled = COM3

        CMB(3).Enabled = False

        For i As Integer = 0 To 3
            CMB(i).Items.Clear()
        Next

        Dim P As Integer
        Dim L As Integer

        ' Window 1 uses the paired 8-unit numbering for MAPPER_INT 5 and plain 16-unit numbering
        ' otherwise, the same two schemes TYPE_16_16 uses.
        If MAPPER_INT = 5 Then
            P = &H0
            For I As Integer = 0 To ((PRG_SIZE_INT / 8) - 1) Step 2
                With CMB(0)
                    .Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                    .Items.Add(Hex(I + 1).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                End With
                P = P + &H4
            Next
        Else
            P = &H0
            For I As Integer = 0 To ((PRG_SIZE_INT / 16) - 1)
                CMB(0).Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                P = P + &H4
            Next
        End If

        ' Windows 2 and 3 always list every 8-unit bank at 0x2000 steps, whatever the mapper.
        For L = 1 To 2
            P = &H0
            For I As Integer = 0 To ((PRG_SIZE_INT / 8) - 1)
                CMB(L).Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                P = P + &H2
            Next
        Next

        ' With MAPPER_INT 5, window 1 takes the last pair and both 8-unit windows take the last
        ' bank.
        If MAPPER_INT = 5 Then

            CMB(0).SelectedIndex = CMB(0).Items.Count - 2
            CMB(1).SelectedIndex = CMB(1).Items.Count - 1
            CMB(2).SelectedIndex = CMB(2).Items.Count - 1

        Else

            ' Otherwise, window 1 takes the second-to-last 16-unit bank and windows 2 and 3 take
            ' the last two 8-unit banks.
            CMB(0).SelectedIndex = CMB(0).Items.Count - 2
            CMB(1).SelectedIndex = CMB(1).Items.Count - 2
            CMB(2).SelectedIndex = CMB(2).Items.Count - 1
        End If

    End Sub

    ''' <summary>
    ''' Builds two 8-unit windows at 8000-BFFF and one 16-unit window at C000-FFFF, all enabled.
    ''' </summary>
    Public Sub TYPE_8_8_16()

        Dim CMB(3) As ComboBox
        CMB(0) = CmbBox_リスト1_ROM範囲
        CMB(1) = CmbBox_リスト2_ROM範囲
        CMB(2) = CmbBox_リスト3_ROM範囲
        CMB(3) = CmbBox_リスト4_ROM範囲
        CB_リスト_チェック(True, True, True, False)
        CB_リスト_イネーブル(True, True, True, False)
        ラベル_イネーブル(True, True, True, False)
        Lbl_リスト1_アドレス.Text = "8000-9FFF"
        Lbl_リスト2_アドレス.Text = "A000-BFFF"
        Lbl_リスト3_アドレス.Text = "C000-FFFF"
        Lbl_リスト4_アドレス.Text = ""
        CMB(0).Enabled = True
        CMB(1).Enabled = True
        CMB(2).Enabled = True
        CMB(3).Enabled = False
        For i As Integer = 0 To 3
            CMB(i).Items.Clear()
        Next

        Dim P As Integer
        Dim L As Integer
        For L = 0 To 1
            P = &H0
            For I As Integer = 0 To ((PRG_SIZE_INT / 8) - 1)
                CMB(L).Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                P = P + &H2
            Next
        Next

        ' The 16-unit window lists 8-unit banks in pairs that share an offset, so its entries stay
        ' numbered like the 8-unit windows.
        P = &H0
        For I As Integer = 0 To ((PRG_SIZE_INT / 8) - 1) Step 2
            With CMB(2)
                .Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                .Items.Add(Hex(I + 1).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
            End With
            P = P + &H4
        Next
        ' The defaults cover the last four 8-unit banks. With 32, window 1 takes 00 and window 2
        ' takes 01, and window 3 at Count - 2 takes "02:04000-", the start of the last pair.
        CMB(0).SelectedIndex = CMB(0).Items.Count - 4
        CMB(1).SelectedIndex = CMB(1).Items.Count - 3
        CMB(2).SelectedIndex = CMB(2).Items.Count - 2
    End Sub

    ''' <summary>
    ''' Builds an 8-unit window, then a 16-unit window at A000-DFFF, then an 8-unit window at
    ''' E000-FFFF.
    ''' </summary>
    Public Sub TYPE_8_16_8()
        Dim CMB(3) As ComboBox
        CMB(0) = CmbBox_リスト1_ROM範囲
        CMB(1) = CmbBox_リスト2_ROM範囲
        CMB(2) = CmbBox_リスト3_ROM範囲
        CMB(3) = CmbBox_リスト4_ROM範囲
        CB_リスト_チェック(True, True, True, False)
        CB_リスト_イネーブル(True, True, True, False)
        ラベル_イネーブル(True, True, True, False)
        Lbl_リスト1_アドレス.Text = "8000-9FFF"
        Lbl_リスト2_アドレス.Text = "A000-DFFF"
        Lbl_リスト3_アドレス.Text = "E000-FFFF"
        Lbl_リスト4_アドレス.Text = ""

        CMB(0).Enabled = True
        CMB(1).Enabled = True
        CMB(2).Enabled = True

        CMB(3).Enabled = False

        For i As Integer = 0 To 3
            CMB(i).Items.Clear()
        Next

        Dim P As Integer = &H0
        For I As Integer = 0 To ((PRG_SIZE_INT / 8) - 1)
            CMB(0).Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
            P = P + &H2
        Next

        P = &H0
        ' The middle window uses paired entries with P stepping 4, so each pair names one 16-unit
        ' block by its 8-unit bank numbers.
        For I As Integer = 0 To ((PRG_SIZE_INT / 8) - 1) Step 2
            With CMB(1)
                .Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
                .Items.Add(Hex(I + 1).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
            End With
            P = P + &H4
        Next

        P = &H0
        For I As Integer = 0 To ((PRG_SIZE_INT / 8) - 1)
            CMB(2).Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
            P = P + &H2
        Next

        ' The defaults again point at the last four 8-unit banks. Window 1 takes n-4, window 2
        ' takes the pair entry n-3, which holds the same offset as n-4, and window 3 takes the
        ' last bank.
        CMB(0).SelectedIndex = CMB(0).Items.Count - 4
        CMB(1).SelectedIndex = CMB(1).Items.Count - 3
        CMB(2).SelectedIndex = CMB(2).Items.Count - 1

    End Sub

    ''' <summary>
    ''' Builds an 8-unit window at 8000-9FFF and a 24-unit window at A000-FFFF whose only entry is
    ''' fixed to the last three 8-unit banks.
    ''' </summary>
    Public Sub TYPE_8_24()
        Dim CMB(3) As ComboBox
        CMB(0) = CmbBox_リスト1_ROM範囲
        CMB(1) = CmbBox_リスト2_ROM範囲
        CMB(2) = CmbBox_リスト3_ROM範囲
        CMB(3) = CmbBox_リスト4_ROM範囲
        CB_リスト_チェック(True, True, False, False)
        CB_リスト_イネーブル(True, True, False, False)
        ラベル_イネーブル(True, True, False, False)
        Lbl_リスト1_アドレス.Text = "8000-9FFF"
        Lbl_リスト2_アドレス.Text = "A000-FFFF"
        Lbl_リスト3_アドレス.Text = ""
        Lbl_リスト4_アドレス.Text = ""
        CMB(0).Enabled = True
        CMB(1).Enabled = True
        CMB(2).Enabled = False
        CMB(3).Enabled = False
        Dim I As Integer
        For I = 0 To 3
            CMB(I).Items.Clear()
        Next

        Dim P As Integer
        P = &H0
        ' Window 1 lists every 8-unit bank except the last three, which window 2 covers.
        For I = 0 To ((PRG_SIZE_INT / 8) - 4)
            CMB(0).Items.Add(Hex(I).PadLeft(2, "0") & ":" & Hex(P).PadLeft(2, "0") & "000-")
            P = P + &H2
        Next

        P = &H0
        For I = 0 To ((PRG_SIZE_INT / 8) - 1)
            P = P + &H2
        Next

        CMB(1).Items.Add(Hex(I - 3).PadLeft(2, "0") & ":" & Hex(P - 6).PadLeft(2, "0") & "000-")

        CMB(0).SelectedIndex = 0
        CMB(1).SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Applies the layout picked in the type combo, but only while BANK_TYPE_ON is True. The checks
    ''' are separate Ifs rather than ElseIf, so when more than one matches, each runs in turn and
    ''' the last one's layout is the one left.
    ''' </summary>
    Private Sub CmbBox_タイプ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbBox_タイプ.SelectedIndexChanged
        If BANK_TYPE_ON = False Then Exit Sub

        ' For these mappers at size 16, only window 1's label changes, since the window keeps its
        ' single entry; index 0 shows C000-FFFF and index 1 shows 8000-BFFF.
        If MAPPER_INT = 0 OrElse MAPPER_INT = 87 OrElse MAPPER_INT = 185 Then
            If PRG_SIZE_INT = 16 Then
                If CmbBox_タイプ.SelectedIndex = 0 Then
                    Lbl_リスト1_アドレス.Text = "C000-FFFF"
                ElseIf CmbBox_タイプ.SelectedIndex = 1 Then
                    Lbl_リスト1_アドレス.Text = "8000-BFFF"
                End If
            End If
        End If

        ' MAPPER_INT 1 offers two layouts: index 0 gives two 16-unit windows and any other index
        ' gives one 32-unit window.
        If MAPPER_INT = 1 Then
            If CmbBox_タイプ.SelectedIndex = 0 Then
                TYPE_16_16(True, True)
            Else
                TYPE_32()
            End If
        End If

        ' MAPPER_INT 5 offers four layouts, from four 8-unit windows at index 0 to one 32-unit
        ' window at index 3; any other index leaves the windows as they are.
        If MAPPER_INT = 5 Then
            If CmbBox_タイプ.SelectedIndex = 0 Then
                TYPE_8_8_8_8(True, True, True, True)
            ElseIf CmbBox_タイプ.SelectedIndex = 1 Then
                TYPE_16_8_8(True, True, True)
            ElseIf CmbBox_タイプ.SelectedIndex = 2 Then
                TYPE_16_16(True, True)
            ElseIf CmbBox_タイプ.SelectedIndex = 3 Then
                TYPE_32()
            End If
        End If

        ' With MAP_OTHER, size 16 only relabels window 1, which keeps the layouts that need at
        ' least four 8-unit entries away from small images. Larger sizes choose from six layouts
        ' in index order.
        If MAP_OTHER = True Then
            If PRG_SIZE_INT = 16 Then
                If CmbBox_タイプ.SelectedIndex = 0 Then
                    Lbl_リスト1_アドレス.Text = "C000-FFFF"
                ElseIf CmbBox_タイプ.SelectedIndex = 1 Then
                    Lbl_リスト1_アドレス.Text = "8000-BFFF"
                End If
            Else
                If CmbBox_タイプ.SelectedIndex = 0 Then
                    TYPE_8_8_8_8(True, True, True, True)
                ElseIf CmbBox_タイプ.SelectedIndex = 1 Then
                    TYPE_8_8_16()
                ElseIf CmbBox_タイプ.SelectedIndex = 2 Then
                    TYPE_8_16_8()
                ElseIf CmbBox_タイプ.SelectedIndex = 3 Then
                    TYPE_16_8_8(True, True, True)
                ElseIf CmbBox_タイプ.SelectedIndex = 4 Then
                    TYPE_16_16(True, True)
                ElseIf CmbBox_タイプ.SelectedIndex = 5 Then
                    TYPE_32()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears everything for a new load: it closes the guessed memory-map form, disables saving and
    ''' then resets the list pages.
    ''' </summary>
    Public Sub オールクリア()
        My.Forms.メモリマップ推測.Close()
        MenuItem_保存.Enabled = False
        クリア初期_アセンブル()
        クリア_ROM検索()
    End Sub

    ''' <summary>
    ''' Returns to the first tab and puts placeholder bank, ROM and map text on all four list pages
    ''' before clearing each list's controls and memory views.
    ''' </summary>
    Public Sub クリア初期_アセンブル()
        TabControl1.SelectedIndex = 0
        Label_リスト1_B_ROM.Text = "B:-- ROM:------"
        Label_リスト2_B_ROM.Text = "B:-- ROM:------"
        Label_リスト3_B_ROM.Text = "B:-- ROM:------"
        Label_リスト4_B_ROM.Text = "B:-- ROM:------"
        TabPage_リスト1.Text = " MAP:--------- "
        TabPage_リスト2.Text = " MAP:--------- "
        TabPage_リスト3.Text = " MAP:--------- "
        TabPage_リスト4.Text = " MAP:--------- "
        クリア読込時_アセンブル1()
        クリア読込時_アセンブル2()
        クリア読込時_アセンブル3()
        クリア読込時_アセンブル4()
        クリア_メモリ11()
        クリア_メモリ12()
        クリア_メモリ21()
        クリア_メモリ22()
        クリア_メモリ31()
        クリア_メモリ32()
        クリア_メモリ41()
        クリア_メモリ42()
    End Sub

    ''' <summary>
    ''' Puts list 1's controls back to their unloaded state. Marking, bookmark and jump controls are
    ''' disabled, their text is emptied, and the disassembly view is cleared.
    ''' </summary>
    Public Sub クリア読込時_アセンブル1()
        RadioButton_リスト1_マーキング1.Enabled = False
        RadioButton_リスト1_マーキング2.Enabled = False
        ' Marking 1 is checked even while disabled, so it is the choice in place when the controls
        ' are enabled again.
        RadioButton_リスト1_マーキング1.Checked = True
        TextBox_リスト1_マーキング1.Enabled = False
        TextBox_リスト1_マーキング2.Enabled = False
        Button_リスト1_マーキング戻る1.Enabled = False
        Button_リスト1_マーキング戻る2.Enabled = False
        Buttonリスト1_マーキングクリア1.Enabled = False
        Buttonリスト1_マーキングクリア2.Enabled = False

        TextBox_BM1.Text = ""
        TextBox_BM1.Enabled = False
        Button_TCL_BM1.Enabled = False
        Button_BM1.Enabled = False
        ' The bookmark combo's entries are removed as well as disabled, so bookmarks from an
        ' earlier file do not carry over.
        ComboBox_BM1.Items.Clear()
        ComboBox_BM1.Enabled = False
        Button_CL_BM1.Enabled = False
        Button_JP_BM1.Enabled = False

        Label_リストからリスト1.Enabled = False
        Label_リスト1_アドレスジャンプ.Enabled = False
        TextBox_リスト1_アドレスジャンプ.Enabled = False
        Button_リスト1_アドレスクリア.Enabled = False
        Button_リスト1_アドレスジャンプ.Enabled = False

        ListView_リスト1_アセンブラ表示.Items.Clear()

        Label_リストからリスト1.Text = "リスト-(----) → ----"
        TextBox_リスト1_アドレスジャンプ.Text = ""
    End Sub

    ''' <summary>
    ''' Does the same reset as list 1 for list 2's marking, bookmark, jump and display controls.
    ''' </summary>
    Public Sub クリア読込時_アセンブル2()
        RadioButton_リスト2_マーキング1.Enabled = False
        RadioButton_リスト2_マーキング2.Enabled = False
        RadioButton_リスト2_マーキング1.Checked = True
        TextBox_リスト2_マーキング1.Enabled = False
        TextBox_リスト2_マーキング2.Enabled = False
        Button_リスト2_マーキング戻る1.Enabled = False
        Button_リスト2_マーキング戻る2.Enabled = False
        Buttonリスト2_マーキングクリア1.Enabled = False
        Buttonリスト2_マーキングクリア2.Enabled = False

        TextBox_BM2.Text = ""
        TextBox_BM2.Enabled = False
        Button_TCL_BM2.Enabled = False
        Button_BM2.Enabled = False
        ' Emptying list 2's bookmark entries here keeps them from pointing into a file that is no
        ' longer loaded.
        ComboBox_BM2.Items.Clear()
        ComboBox_BM2.Enabled = False
        Button_CL_BM2.Enabled = False
        Button_JP_BM2.Enabled = False

        Label_リストからリスト2.Enabled = False
        Label_リスト2_アドレスジャンプ.Enabled = False
        TextBox_リスト2_アドレスジャンプ.Enabled = False
        Button_リスト2_アドレスクリア.Enabled = False
        Button_リスト2_アドレスジャンプ.Enabled = False

        ListView_リスト2_アセンブラ表示.Items.Clear()

        Label_リストからリスト2.Text = "リスト-(----) → ----"
        TextBox_リスト2_アドレスジャンプ.Text = ""
    End Sub

    ''' <summary>
    ''' Does the same reset for list 3, leaving marking 1 as the checked choice.
    ''' </summary>
    Public Sub クリア読込時_アセンブル3()
        RadioButton_リスト3_マーキング1.Enabled = False
        RadioButton_リスト3_マーキング2.Enabled = False
        RadioButton_リスト3_マーキング1.Checked = True
        TextBox_リスト3_マーキング1.Enabled = False
        TextBox_リスト3_マーキング2.Enabled = False
        Button_リスト3_マーキング戻る1.Enabled = False
        Button_リスト3_マーキング戻る2.Enabled = False
        Buttonリスト3_マーキングクリア1.Enabled = False
        Buttonリスト3_マーキングクリア2.Enabled = False

        TextBox_BM3.Text = ""
        TextBox_BM3.Enabled = False
        Button_TCL_BM3.Enabled = False
        Button_BM3.Enabled = False
        ComboBox_BM3.Items.Clear()
        ComboBox_BM3.Enabled = False
        Button_CL_BM3.Enabled = False
        Button_JP_BM3.Enabled = False

        Label_リストからリスト3.Enabled = False
        Label_リスト3_アドレスジャンプ.Enabled = False
        TextBox_リスト3_アドレスジャンプ.Enabled = False
        Button_リスト3_アドレスクリア.Enabled = False
        Button_リスト3_アドレスジャンプ.Enabled = False

        ' Clearing list 3's view here means nothing from the previous file stays on screen until
        ' it is disassembled again.
        ListView_リスト3_アセンブラ表示.Items.Clear()

        Label_リストからリスト3.Text = "リスト-(----) → ----"
        TextBox_リスト3_アドレスジャンプ.Text = ""
    End Sub

End Class
