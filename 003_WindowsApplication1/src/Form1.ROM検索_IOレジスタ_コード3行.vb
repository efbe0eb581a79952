' Scans the byte image SPC_MAP_ROM (indexed up to &HFFFF) for patterns chosen on the form, listing
' each hit in ListView_ROMアドレス検索 as a row holding a six-digit hex address and a label.
' Button3_Click picks one of four searches from the radio buttons and wraps it in one Try, so a
' bad hex entry or an out-of-range index ends the search with the ERR40 message and keeps the rows
' already added. The I/O register search relies on IOコンボ having filled ComboBox_io in its fixed
' write/read order. Each search adds a なし row when nothing matched. The ST4_IO helpers separately
' write into ST4 the register label that the bytes after ROMアドレス point to.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Labels the register only when the byte after ROMアドレス is one of F0..F7 or FA..FF and the byte
    ''' after that is zero, e.g. F4 00 gives "Port-0". Any other pair, including F8 00 or F9 00,
    ''' leaves ST4 holding whatever it held before.
    ''' </summary>
    Public Sub ST4_IO2()
        If SPC_MAP_ROM(ROMアドレス + 1) = &HF0 AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "(test)"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF1 AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Control"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF2 AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "DSP Reg Add"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF3 AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "DSP Reg Data"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF4 AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Port-0"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF5 AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Port-1"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF6 AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Port-2"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF7 AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Port-3"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFA AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Timer-0"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFB AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Timer-1"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFC AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Timer-2"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFD AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Counter-0"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFE AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Counter-1"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFF AndAlso SPC_MAP_ROM(ROMアドレス + 2) = &H0 Then
            ST4 = "Counter-2"
        End If
    End Sub

    ''' <summary>
    ''' Accepts the register value in either of the two bytes after ROMアドレス. The branches are tried
    ''' from F0 upward, so when both bytes are register values the lower one wins: bytes F5 F0 give
    ''' "(test)", not "Port-1".
    ''' </summary>
    Public Sub ST4_IO3()
        If SPC_MAP_ROM(ROMアドレス + 1) = &HF0 OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HF0 Then
            ST4 = "(test)"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF1 OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HF1 Then
            ST4 = "Control"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF2 OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HF2 Then
            ST4 = "DSP Reg Add"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF3 OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HF3 Then
            ST4 = "DSP Reg Data"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF4 OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HF4 Then
            ST4 = "Port-0"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF5 OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HF5 Then
            ST4 = "Port-1"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF6 OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HF6 Then
            ST4 = "Port-2"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HF7 OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HF7 Then
            ST4 = "Port-3"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFA OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HFA Then
            ST4 = "Timer-0"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFB OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HFB Then
            ST4 = "Timer-1"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFC OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HFC Then
            ST4 = "Timer-2"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFD OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HFD Then
            ST4 = "Counter-0"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFE OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HFE Then
            ST4 = "Counter-1"
        ElseIf SPC_MAP_ROM(ROMアドレス + 1) = &HFF OrElse SPC_MAP_ROM(ROMアドレス + 2) = &HFF Then
            ST4 = "Counter-2"
        End If
    End Sub

    Public Sub ST4_IO4()
        ' ZPEAG_ADD returns text that is parsed as hexadecimal here; text that is not valid hex
        ' throws a FormatException, which this method does not catch.
        Dim HEXtoD As Integer = Convert.ToInt32(ZPEAG_ADD(ROMアドレス, 1), 16)

        ' Same label table as ST4_IO2 and ST4_IO3, but tested against one parsed value; F8, F9 and
        ' any value outside the table leave ST4 unchanged.
        If HEXtoD = &HF0 Then
            ST4 = "(test)"
        ElseIf HEXtoD = &HF1 Then
            ST4 = "Control"
        ElseIf HEXtoD = &HF2 Then
            ST4 = "DSP Reg Add"
        ElseIf HEXtoD = &HF3 Then
            ST4 = "DSP Reg Data"
        ElseIf HEXtoD = &HF4 Then
            ST4 = "Port-0"
        ElseIf HEXtoD = &HF5 Then
            ST4 = "Port-1"
        ElseIf HEXtoD = &HF6 Then
            ST4 = "Port-2"
        ElseIf HEXtoD = &HF7 Then
            ST4 = "Port-3"
        ElseIf HEXtoD = &HFA Then
            ST4 = "Timer-0"
        ElseIf HEXtoD = &HFB Then
            ST4 = "Timer-1"
        ElseIf HEXtoD = &HFC Then
            ST4 = "Timer-2"
        ElseIf HEXtoD = &HFD Then
            ST4 = "Counter-0"
        ElseIf HEXtoD = &HFE Then
            ST4 = "Counter-1"
        ElseIf HEXtoD = &HFF Then
            ST4 = "Counter-2"
        End If
    End Sub

    ''' <summary>
    ''' Entry point for the search button; it only validates that some search kind is chosen and
    ''' dispatches, each search doing its own result-list setup.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索.Click

        Try
            ' With none of the four kinds selected, no search runs and the list is left as it was.
            If Me.RadioButton_コード3行.Checked = False AndAlso Me.RadioButton_CALL別1000単位.Checked = False AndAlso Me.RadioButton_コードランド.Checked = False AndAlso Me.RadioButton_IOポート.Checked = False Then
                MsgBox("検索するものを選択してください。", MsgBoxStyle.Exclamation, "選択エラー")
            Else
                ' The order of these tests decides which search runs if more than one radio button
                ' were ever checked at once; the I/O port search comes first.
                If Me.RadioButton_IOポート.Checked Then
                    ROM検索_IOレジスタ()
                ElseIf Me.RadioButton_コード3行.Checked Then
                    ROM検索_コード3行()
                ElseIf Me.RadioButton_CALL別1000単位.Checked Then
                    ROM検索_1000単位()
                ElseIf Me.RadioButton_コードランド.Checked Then
                    ROM検索_コードランド()
                End If
            End If
        Catch ex As Exception
            ' Any exception from the chosen search lands here, including hex parse errors from the
            ' code-pattern text boxes and index errors from the block search; rows added before
            ' the failure stay in the list.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR40]", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub

    ''' <summary>
    ''' Item order is part of the contract with ROM検索_IOレジスタ: for each register the WRITE entry
    ''' comes first and the READ entry second, so even indices are writes and odd indices are reads,
    ''' e.g. index 8 and 9 are the F4 pair.
    ''' </summary>
    Public Sub IOコンボ()
        With Me.ComboBox_io.Items
            .Add("$F0-WRITE : (test)")
            .Add("$F0-READ  : (test)")
            .Add("$F1-WRITE : Control")
            .Add("$F1-READ  : Control")
            .Add("$F2-WRITE : DSP add")
            .Add("$F2-READ  : DSP add")
            .Add("$F3-WRITE : DSP data")
            .Add("$F3-READ  : DSP data")
            .Add("$F4-WRITE : Port-0")
            .Add("$F4-READ  : Port-0")
            .Add("$F5-WRITE : Port-1")
            .Add("$F5-READ  : Port-1")
            .Add("$F6-WRITE : Port-2")
            .Add("$F6-READ  : Port-2")
            .Add("$F7-WRITE : Port-3")
            .Add("$F7-READ  : Port-3")
            .Add("$FA-WRITE : Timer-0")
            .Add("$FA-READ  : Timer-0")
            .Add("$FB-WRITE : Timer-1")
            .Add("$FB-READ  : Timer-1")
            .Add("$FC-WRITE : Timer-2")
            .Add("$FC-READ  : Timer-2")
            .Add("$FD-WRITE : Counter-0")
            .Add("$FD-READ  : Counter-0")
            .Add("$FE-WRITE : Counter-1")
            .Add("$FE-READ  : Counter-1")
            .Add("$FF-WRITE : Counter-2")
            .Add("$FF-READ  : Counter-2")
        End With
        ' Preselects the first entry, so a search started without touching the combo box looks for
        ' F0 writes.
        Me.ComboBox_io.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Turns the combo box choice into an access kind WR, a register byte TH and a label IOWR, then
    ''' walks the image once, testing the opcode at each address against groups of opcode values and
    ''' checking its operand bytes for TH.
    ''' </summary>
    Public Sub ROM検索_IOレジスタ()
        検索毎クリア()
        Dim If1 As Boolean = False
        Dim i As Integer
        Dim IOWR As String = ""
        ' WR 1 runs the write scan, 2 the read scan, and 99 runs no scan at all; 99 is also what
        ' remains if SelectedIndex matches none of the branches, for instance -1.
        Dim WR As Integer = 99
        Dim TH As Integer

        ' Indices must match IOコンボ's order; inserting or reordering combo items without updating
        ' this chain pairs the wrong register with the wrong access kind.
        If Me.ComboBox_io.SelectedIndex = 0 Then
            WR = 1 : TH = &HF0 : IOWR = "F0-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 1 Then
            WR = 2 : TH = &HF0 : IOWR = "F0-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 2 Then
            WR = 1 : TH = &HF1 : IOWR = "F1-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 3 Then
            ' Index 3 (F1 read), indices 17, 19 and 21 (FA to FC read) and indices 22, 24 and 26
            ' (FD to FF write) set WR to 99, so for them the result is only the なし row.
            WR = 99 : TH = &HF1 : IOWR = "F1-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 4 Then
            WR = 1 : TH = &HF2 : IOWR = "F2-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 5 Then
            WR = 2 : TH = &HF2 : IOWR = "F2-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 6 Then
            WR = 1 : TH = &HF3 : IOWR = "F3-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 7 Then
            WR = 2 : TH = &HF3 : IOWR = "F3-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 8 Then
            WR = 1 : TH = &HF4 : IOWR = "F4-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 9 Then
            WR = 2 : TH = &HF4 : IOWR = "F4-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 10 Then
            WR = 1 : TH = &HF5 : IOWR = "F5-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 11 Then
            WR = 2 : TH = &HF5 : IOWR = "F5-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 12 Then
            WR = 1 : TH = &HF6 : IOWR = "F6-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 13 Then
            WR = 2 : TH = &HF6 : IOWR = "F6-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 14 Then
            WR = 1 : TH = &HF7 : IOWR = "F7-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 15 Then
            WR = 2 : TH = &HF7 : IOWR = "F7-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 16 Then
            WR = 1 : TH = &HFA : IOWR = "FA-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 17 Then
            WR = 99 : TH = &HFA : IOWR = "FA-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 18 Then
            WR = 1 : TH = &HFB : IOWR = "FB-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 19 Then
            WR = 99 : TH = &HFB : IOWR = "FB-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 20 Then
            WR = 1 : TH = &HFC : IOWR = "FC-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 21 Then
            WR = 99 : TH = &HFC : IOWR = "FC-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 22 Then
            WR = 99 : TH = &HFD : IOWR = "FD-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 23 Then
            WR = 2 : TH = &HFD : IOWR = "FD-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 24 Then
            WR = 99 : TH = &HFE : IOWR = "FE-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 25 Then
            WR = 2 : TH = &HFE : IOWR = "FE-R"
        ElseIf Me.ComboBox_io.SelectedIndex = 26 Then
            WR = 99 : TH = &HFF : IOWR = "FF-W"
        ElseIf Me.ComboBox_io.SelectedIndex = 27 Then
            WR = 2 : TH = &HFF : IOWR = "FF-R"
        End If

        If WR = 1 Then
            ' The loop stops at &HFFFD because the checks below read up to two bytes past i,
            ' keeping i + 2 at or below &HFFFF.
            For i = 0 To &HFFFD
                ' First group: the operand byte checked for TH is chosen per opcode through SPC's
                ' fourth-column entry, as the following comment describes.
                If SPC_MAP_ROM(i) = &HB OrElse SPC_MAP_ROM(i) = &H1A OrElse SPC_MAP_ROM(i) = &H2B OrElse SPC_MAP_ROM(i) = &H3A OrElse
                    SPC_MAP_ROM(i) = &H4B OrElse SPC_MAP_ROM(i) = &H6B OrElse SPC_MAP_ROM(i) = &H8B OrElse SPC_MAP_ROM(i) = &HAB OrElse
                    SPC_MAP_ROM(i) = &H18 OrElse SPC_MAP_ROM(i) = &H38 OrElse SPC_MAP_ROM(i) = &H58 OrElse SPC_MAP_ROM(i) = &H78 OrElse
                    SPC_MAP_ROM(i) = &H8F OrElse SPC_MAP_ROM(i) = &H98 OrElse SPC_MAP_ROM(i) = &HB8 OrElse SPC_MAP_ROM(i) = &H2E OrElse
                    SPC_MAP_ROM(i) = &H6E OrElse SPC_MAP_ROM(i) = &HDE OrElse SPC_MAP_ROM(i) = &HC4 OrElse SPC_MAP_ROM(i) = &HD8 OrElse
                    SPC_MAP_ROM(i) = &HCB OrElse SPC_MAP_ROM(i) = &HDA OrElse
                    SPC_MAP_ROM(i) = &H2 OrElse SPC_MAP_ROM(i) = &H12 OrElse SPC_MAP_ROM(i) = &H22 OrElse SPC_MAP_ROM(i) = &H32 OrElse
                    SPC_MAP_ROM(i) = &H42 OrElse SPC_MAP_ROM(i) = &H52 OrElse SPC_MAP_ROM(i) = &H62 OrElse SPC_MAP_ROM(i) = &H72 OrElse
                    SPC_MAP_ROM(i) = &H82 OrElse SPC_MAP_ROM(i) = &H92 OrElse SPC_MAP_ROM(i) = &HA2 OrElse SPC_MAP_ROM(i) = &HB2 OrElse
                    SPC_MAP_ROM(i) = &HC2 OrElse SPC_MAP_ROM(i) = &HD2 OrElse SPC_MAP_ROM(i) = &HE2 OrElse SPC_MAP_ROM(i) = &HF2 OrElse
                    SPC_MAP_ROM(i) = &H3 OrElse SPC_MAP_ROM(i) = &H13 OrElse SPC_MAP_ROM(i) = &H23 OrElse SPC_MAP_ROM(i) = &H33 OrElse
                    SPC_MAP_ROM(i) = &H43 OrElse SPC_MAP_ROM(i) = &H53 OrElse SPC_MAP_ROM(i) = &H63 OrElse SPC_MAP_ROM(i) = &H73 OrElse
                    SPC_MAP_ROM(i) = &H83 OrElse SPC_MAP_ROM(i) = &H93 OrElse SPC_MAP_ROM(i) = &HA3 OrElse SPC_MAP_ROM(i) = &HB3 OrElse
                    SPC_MAP_ROM(i) = &HC3 OrElse SPC_MAP_ROM(i) = &HD3 OrElse SPC_MAP_ROM(i) = &HE3 OrElse SPC_MAP_ROM(i) = &HF3 OrElse
                    SPC_MAP_ROM(i) = &H1B OrElse SPC_MAP_ROM(i) = &H3B OrElse SPC_MAP_ROM(i) = &H5B OrElse SPC_MAP_ROM(i) = &H7B OrElse
                    SPC_MAP_ROM(i) = &H9B OrElse SPC_MAP_ROM(i) = &HBB OrElse SPC_MAP_ROM(i) = &HDE OrElse SPC_MAP_ROM(i) = &HD4 OrElse
                    SPC_MAP_ROM(i) = &HDB OrElse SPC_MAP_ROM(i) = &HD9 OrElse SPC_MAP_ROM(i) = &HD7 OrElse SPC_MAP_ROM(i) = &HC7 Then
                    ' Format 4 rows (dp,#imm) hold the destination in the second operand byte.
                    If SPC_MAP_ROM(i + If(SPC(SPC_MAP_ROM(i), 3) = "4", 2, 1)) = TH Then
                        If1 = True
                        Dim Mes As String = IOWR
                        Dim msg(1) As String
                        ' The address column is the hex of i padded to six characters, e.g. i =
                        ' &H1A2B becomes "001A2B".
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = Mes
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                        ' Jumping to kansi1 skips the remaining opcode groups, so each address
                        ' yields at most one row even if a later group would also match.
                        GoTo kansi1
                    End If
                End If

                ' Second group requires the exact two-byte pair TH then zero after the opcode,
                ' e.g. opcode followed by F4 00 when searching F4-W; a pair such as F4 01 is not
                ' counted.
                If SPC_MAP_ROM(i) = &HC OrElse SPC_MAP_ROM(i) = &HE OrElse SPC_MAP_ROM(i) = &H2C OrElse SPC_MAP_ROM(i) = &H3F OrElse
                    SPC_MAP_ROM(i) = &H4C OrElse SPC_MAP_ROM(i) = &H4E OrElse SPC_MAP_ROM(i) = &H5F OrElse SPC_MAP_ROM(i) = &H6C OrElse
                    SPC_MAP_ROM(i) = &H8C OrElse SPC_MAP_ROM(i) = &HAC OrElse SPC_MAP_ROM(i) = &HC5 OrElse SPC_MAP_ROM(i) = &HC9 OrElse
                    SPC_MAP_ROM(i) = &HCC OrElse SPC_MAP_ROM(i) = &HD5 OrElse SPC_MAP_ROM(i) = &HD6 OrElse SPC_MAP_ROM(i) = &H1F Then
                    If SPC_MAP_ROM(i + 1) = TH AndAlso SPC_MAP_ROM(i + 2) = &H0 Then
                        If1 = True
                        Dim Mes As String = IOWR
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = Mes
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                        GoTo kansi1
                    End If
                End If

                ' Third group counts a hit when TH appears in either of the two bytes after the
                ' opcode, without checking which one is the destination.
                If SPC_MAP_ROM(i) = &H9 OrElse SPC_MAP_ROM(i) = &H29 OrElse SPC_MAP_ROM(i) = &H49 OrElse SPC_MAP_ROM(i) = &H69 OrElse
                    SPC_MAP_ROM(i) = &H89 OrElse SPC_MAP_ROM(i) = &HA9 OrElse SPC_MAP_ROM(i) = &HFA Then
                    If SPC_MAP_ROM(i + 1) = TH OrElse SPC_MAP_ROM(i + 2) = TH Then
                        If1 = True
                        Dim Mes As String = IOWR
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = Mes
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                        GoTo kansi1
                    End If
                End If

                If SPC_MAP_ROM(i) = &HCA OrElse SPC_MAP_ROM(i) = &HEA Then
                    ' Here the test is on the value ZPEAG_ADD_10 produces for this address rather
                    ' than on a raw byte; this is the last group, so no jump is needed to reach
                    ' kansi1.
                    If ZPEAG_ADD_10(i, 1) = TH Then
                        If1 = True
                        Dim Mes As String = IOWR
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = Mes
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                    End If
                End If
kansi1:
            Next i

        ElseIf WR = 2 Then
            ' Read scan follows the same pattern as the write scan with its own opcode groups and
            ' the same &HFFFD limit for the two-byte look-ahead.
            For i = 0 To &HFFFD
                ' First read group needs only the single byte after the opcode to equal TH.
                If SPC_MAP_ROM(i) = &H4 OrElse SPC_MAP_ROM(i) = &H24 OrElse SPC_MAP_ROM(i) = &H44 OrElse SPC_MAP_ROM(i) = &H64 OrElse
                    SPC_MAP_ROM(i) = &H84 OrElse SPC_MAP_ROM(i) = &HA4 OrElse SPC_MAP_ROM(i) = &HE4 OrElse
                    SPC_MAP_ROM(i) = &H14 OrElse SPC_MAP_ROM(i) = &H34 OrElse SPC_MAP_ROM(i) = &H54 OrElse SPC_MAP_ROM(i) = &H74 OrElse
                    SPC_MAP_ROM(i) = &H94 OrElse SPC_MAP_ROM(i) = &HB4 OrElse SPC_MAP_ROM(i) = &HF4 OrElse
                    SPC_MAP_ROM(i) = &H17 OrElse SPC_MAP_ROM(i) = &H37 OrElse SPC_MAP_ROM(i) = &H57 OrElse SPC_MAP_ROM(i) = &H77 OrElse
                    SPC_MAP_ROM(i) = &H97 OrElse SPC_MAP_ROM(i) = &HB7 OrElse SPC_MAP_ROM(i) = &HF7 OrElse
                    SPC_MAP_ROM(i) = &H7 OrElse SPC_MAP_ROM(i) = &H27 OrElse SPC_MAP_ROM(i) = &H47 OrElse SPC_MAP_ROM(i) = &H67 OrElse
                    SPC_MAP_ROM(i) = &H87 OrElse SPC_MAP_ROM(i) = &HA7 OrElse SPC_MAP_ROM(i) = &HE7 OrElse
                    SPC_MAP_ROM(i) = &H3E OrElse SPC_MAP_ROM(i) = &HF8 OrElse SPC_MAP_ROM(i) = &HF9 OrElse SPC_MAP_ROM(i) = &H7E OrElse
                    SPC_MAP_ROM(i) = &HEB OrElse SPC_MAP_ROM(i) = &HFB OrElse SPC_MAP_ROM(i) = &H5A OrElse SPC_MAP_ROM(i) = &H7A OrElse
                    SPC_MAP_ROM(i) = &H9A OrElse SPC_MAP_ROM(i) = &HBA Then
                    If SPC_MAP_ROM(i + 1) = TH Then
                        If1 = True
                        Dim Mes As String = IOWR
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = Mes
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                        GoTo kansi2
                    End If
                End If

                ' Second read group again requires TH followed by zero in the next two bytes.
                If SPC_MAP_ROM(i) = &H5 OrElse SPC_MAP_ROM(i) = &H25 OrElse SPC_MAP_ROM(i) = &H45 OrElse SPC_MAP_ROM(i) = &H65 OrElse
                    SPC_MAP_ROM(i) = &H85 OrElse SPC_MAP_ROM(i) = &HA5 OrElse SPC_MAP_ROM(i) = &HE5 OrElse
                    SPC_MAP_ROM(i) = &H15 OrElse SPC_MAP_ROM(i) = &H35 OrElse SPC_MAP_ROM(i) = &H55 OrElse SPC_MAP_ROM(i) = &H75 OrElse
                    SPC_MAP_ROM(i) = &H95 OrElse SPC_MAP_ROM(i) = &HB5 OrElse SPC_MAP_ROM(i) = &HF5 OrElse
                    SPC_MAP_ROM(i) = &H16 OrElse SPC_MAP_ROM(i) = &H36 OrElse SPC_MAP_ROM(i) = &H56 OrElse SPC_MAP_ROM(i) = &H76 OrElse
                    SPC_MAP_ROM(i) = &H96 OrElse SPC_MAP_ROM(i) = &HB6 OrElse SPC_MAP_ROM(i) = &HF6 OrElse
                    SPC_MAP_ROM(i) = &H1E OrElse SPC_MAP_ROM(i) = &HE9 OrElse SPC_MAP_ROM(i) = &H5E OrElse SPC_MAP_ROM(i) = &HEC Then
                    If SPC_MAP_ROM(i + 1) = TH AndAlso SPC_MAP_ROM(i + 2) = &H0 Then
                        If1 = True
                        Dim Mes As String = IOWR
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = Mes
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                        GoTo kansi2
                    End If
                End If

                ' Last read group compares ZPEAG_ADD_10's value for this address with TH, as in
                ' the write scan.
                If SPC_MAP_ROM(i) = &HA OrElse SPC_MAP_ROM(i) = &H2A OrElse SPC_MAP_ROM(i) = &H4A OrElse SPC_MAP_ROM(i) = &H6A OrElse
                    SPC_MAP_ROM(i) = &H8A OrElse SPC_MAP_ROM(i) = &HAA Then
                    If ZPEAG_ADD_10(i, 1) = TH Then
                        If1 = True
                        Dim Mes As String = IOWR
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = Mes
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                    End If
                End If
kansi2:
            Next i

        End If

        ' If1 is set only when a row was added, so a WR of 99 or a scan with no hits both end with
        ' a single なし row carrying the IOWR label.
        If If1 = False Then
            Dim msg(1) As String
            msg(0) = "なし"
            msg(1) = IOWR
            Dim str As New ListViewItem(msg)
            ListView_ROMアドレス検索.Items.Add(str)
        End If

    End Sub

    ''' <summary>
    ''' Finds addresses where two or three given byte values occur at chosen distances from each
    ''' other; every hit row is labeled with the fixed text in Mes.
    ''' </summary>
    Public Sub ROM検索_コード3行()
        検索毎クリア()
        Dim If1 As Boolean = False
        Dim i As Integer
        Dim Mes As String = "OPcode3行"

        ' Only the first two entries are required; an empty third entry switches to the two-byte
        ' search below, and non-hex text throws from Convert.ToInt32 and is reported by
        ' Button3_Click.
        If Me.TextBox_コード3行_1行.Text = "" OrElse Me.TextBox_コード3行_2行.Text = "" Then
            MsgBox("1行目または2行目のオペコードを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")

        Else
            Dim OPc1, OPc2, OPc3 As Integer
            Dim I1, I2 As Integer

            If Me.TextBox_コード3行_3行.Text = "" Then
                OPc1 = Convert.ToInt32(Me.TextBox_コード3行_1行.Text, 16)
                OPc2 = Convert.ToInt32(Me.TextBox_コード3行_2行.Text, 16)
                ' I1 is the distance from the first byte to the second, e.g. 2 means the second
                ' value is looked for two bytes after the first; 0 makes both tests read the same
                ' byte.
                I1 = Convert.ToInt32(Me.NumericUpDown_コード3行_1行.Value)

                ' The upper bound keeps I1 + i at or below &HFFFF: with I1 = 2 the last start
                ' address is &HFFFD.
                For i = 0 To &H10000 - (I1 + 1)
                    ' Every start address is tested independently, so overlapping matches are all
                    ' listed.
                    If OPc1 = SPC_MAP_ROM(i) AndAlso OPc2 = SPC_MAP_ROM(I1 + i) Then

                        If1 = True
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = Mes
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                    End If
                Next

                If If1 = False Then
                    Dim msg(1) As String
                    msg(0) = "なし"
                    msg(1) = Mes
                    Dim str As New ListViewItem(msg)
                    ListView_ROMアドレス検索.Items.Add(str)
                End If

            Else
                OPc1 = Convert.ToInt32(Me.TextBox_コード3行_1行.Text, 16)
                OPc2 = Convert.ToInt32(Me.TextBox_コード3行_2行.Text, 16)
                OPc3 = Convert.ToInt32(Me.TextBox_コード3行_3行.Text, 16)
                I1 = Convert.ToInt32(Me.NumericUpDown_コード3行_1行.Value)
                ' I2 is the distance from the second byte to the third, so the third value is read
                ' at I1 + I2 past the start.
                I2 = Convert.ToInt32(Me.NumericUpDown_コード3行_2行.Value)

                ' With I1 = 1 and I2 = 2 the last start address is &H10000 - 4 = &HFFFC, whose
                ' third byte sits at &HFFFF.
                For i = 0 To &H10000 - (I1 + I2 + 1)
                    If OPc1 = SPC_MAP_ROM(i) AndAlso OPc2 = SPC_MAP_ROM(I1 + i) AndAlso OPc3 = SPC_MAP_ROM(I1 + I2 + i) Then

                        If1 = True
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = Mes
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                    End If
                Next

                If If1 = False Then
                    Dim msg(1) As String
                    msg(0) = "なし"
                    msg(1) = Mes
                    Dim str As New ListViewItem(msg)
                    ListView_ROMアドレス検索.Items.Add(str)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists every CALL or JMP opcode byte inside one &amp;H1000-byte block chosen by the numeric
    ''' control, optionally suppressing rows whose target text is already in the list.
    ''' </summary>
    Public Sub ROM検索_1000単位()
        検索毎クリア()
        Dim NUM1, NUM2 As Integer
        Dim If1 As Boolean = False
        Dim i As Integer
        Dim TXT1_2 As String

        ' 999 can never equal a byte value, so it serves as the marker for CALL mode, which tests
        ' only NUM1; JMP mode overwrites it with a second opcode value.
        NUM2 = 999
        ' Any selection other than index 0, including no selection at all, runs the JMP search
        ' with both opcode values.
        If Me.ComboBox_CALL別1000単位.SelectedIndex = 0 Then
            NUM1 = &H3F
            TXT1_2 = "CALL"
        Else
            NUM1 = &H1F
            NUM2 = &H5F
            TXT1_2 = "JMP"
        End If

        ' For example, a value of 3 gives HH = &H3000, so the scan covers &H3000 to &H3FFD.
        Dim HH As Integer = Convert.ToInt32(Me.NumericUpDown_CALL別1000単位.Value * &H1000)

        ' Stops 3 bytes short of the block end, since WORD_H reads the two bytes after i. A block
        ' that starts past the image end throws, and the caller catches it.
        For i = HH To HH + &H1000 - &H3
            ' Hits are raw byte matches, so a data byte that happens to equal the opcode is listed
            ' as well.
            If NUM2 = 999 Then

                If SPC_MAP_ROM(i) = NUM1 Then
                    If1 = True
                    Dim TXT1 As String = "CALL $" & WORD_H(i, 1)

                    ' With the duplicate option on, FindItemWithText searches items and subitems
                    ' from the top with prefix matching, so a row is added only when no existing
                    ' text begins with TXT1; a repeated target therefore appears once, at its
                    ' lowest address.
                    If Me.CheckBox_CALL別1000単位_重複.Checked Then
                        ' An empty list has nothing to compare against, so the first hit is always
                        ' added.
                        If Me.ListView_ROMアドレス検索.Items.Count = 0 Then
                            Dim msg(1) As String
                            msg(0) = Hex(i).PadLeft(6, "0"c)
                            msg(1) = TXT1
                            Dim str As New ListViewItem(msg)
                            ListView_ROMアドレス検索.Items.Add(str)
                        Else
                            Dim findItem As ListViewItem = Me.ListView_ROMアドレス検索.FindItemWithText(TXT1, True, 0, True)
                            If findItem IsNot Nothing Then
                            Else
                                Dim msg(1) As String
                                msg(0) = Hex(i).PadLeft(6, "0"c)
                                msg(1) = TXT1
                                Dim str As New ListViewItem(msg)
                                ListView_ROMアドレス検索.Items.Add(str)
                            End If
                        End If
                    Else
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = TXT1
                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                    End If
                End If

            Else
                ' Both JMP opcode values get the same "JMP $" text, so the duplicate check treats
                ' them as one target.
                If SPC_MAP_ROM(i) = NUM1 OrElse SPC_MAP_ROM(i) = NUM2 Then
                    If1 = True
                    Dim TXT2 As String = "JMP $" & WORD_H(i, 1)

                    ' Same duplicate handling as the CALL branch, keyed on TXT2.
                    If Me.CheckBox_CALL別1000単位_重複.Checked Then
                        If Me.ListView_ROMアドレス検索.Items.Count = 0 Then
                            Dim msg(1) As String
                            msg(0) = Hex(i).PadLeft(6, "0"c)
                            msg(1) = TXT2

                            Dim str As New ListViewItem(msg)
                            ListView_ROMアドレス検索.Items.Add(str)
                        Else
                            Dim findItem As ListViewItem = Me.ListView_ROMアドレス検索.FindItemWithText(TXT2, True, 0, True)
                            If findItem IsNot Nothing Then
                            Else
                                Dim msg(1) As String
                                msg(0) = Hex(i).PadLeft(6, "0"c)
                                msg(1) = TXT2
                                Dim str As New ListViewItem(msg)
                                ListView_ROMアドレス検索.Items.Add(str)
                            End If
                        End If
                    Else
                        Dim msg(1) As String
                        msg(0) = Hex(i).PadLeft(6, "0"c)
                        msg(1) = TXT2

                        Dim str As New ListViewItem(msg)
                        ListView_ROMアドレス検索.Items.Add(str)
                    End If
                End If
            End If
        Next

        ' If1 is set by any opcode match, even one whose row the duplicate check suppressed, so なし
        ' appears only when the block holds no matching opcode byte at all.
        If If1 = False Then
            Dim msg(1) As String
            msg(0) = "なし"
            msg(1) = TXT1_2
            Dim str As New ListViewItem(msg)
            ListView_ROMアドレス検索.Items.Add(str)
        End If

    End Sub

End Class
