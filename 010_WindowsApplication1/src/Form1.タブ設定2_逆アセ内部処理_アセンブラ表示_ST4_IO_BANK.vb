' Disassembles the byte array ArDataPCE into ListView rows, one instruction per row, using the
' table opcode, whose columns are read as mnemonic (0), byte length (1), operand mode (2) and
' label kind (3). 逆アセ開始 loops over 逆アセ内部処理 and アセンブラ表示, which share the fields ST1 (hex bytes),
' ST2 (mnemonic), ST3 (operand text), ST4 (label), 次アドレス, ROMアドレス and 開始アドレス. ST4_IO and ST4_BANK
' read ROMアドレス, not the caller's ROM_ADD, so they assume the two are equal. The other subs enable
' the list-6 controls and copy the case menu choice into 大小文字.
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Enables the marking, bookmark and address-jump controls for list 6; nothing here disables
    ''' them again.
    ''' </summary>
    Public Sub タブ設定2_リスト6()

        RadioButton_リスト6_マーキング1.Enabled = True
        RadioButton_リスト6_マーキング2.Enabled = True
        TextBox_リスト6_マーキング1.Enabled = True
        TextBox_リスト6_マーキング2.Enabled = True

        Button_リスト6_マーキング戻る1.Enabled = True
        Button_リスト6_マーキング戻る2.Enabled = True
        Buttonリスト6_マーキングクリア1.Enabled = True
        Buttonリスト6_マーキングクリア2.Enabled = True

        'リストからリスト6
        TextBox_BM6.Enabled = True
        Button_TCL_BM6.Enabled = True
        Button_BM6.Enabled = True
        ComboBox_BM6.Enabled = True
        Button_CL_BM6.Enabled = True
        Button_JP_BM6.Enabled = True
        'アドレスジャンプ
        Label_リストからリスト6.Enabled = True
        Label_リスト6_アドレスジャンプ.Enabled = True
        TextBox_リスト6_アドレスジャンプ.Enabled = True
        Button_リスト6_アドレスクリア.Enabled = True
        Button_リスト6_アドレスジャンプ.Enabled = True

    End Sub


    ''' <summary>
    ''' Copies the checked state of the upper-case menu item into 大小文字 for the given list index.
    ''' </summary>
    Public Sub 大文字小文字(ByVal リストNo As Integer)
        If ToolStripMenuItem_大文字.Checked = True Then
            大小文字(リストNo) = True
        Else
            大小文字(リストNo) = False
        End If
    End Sub

    ''' <summary>
    ''' プログレス becomes the bar's maximum. Because the loop is Do...Loop While, at least one
    ''' instruction is disassembled even when ROMアドレス already exceeds 逆アセ終了.
    ''' </summary>
    Public Sub 逆アセ開始(ByVal プログレス As Integer, 逆アセ終了 As Integer)


        ProgressBar1.Value = 0

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = プログレス

        ' Suspends redrawing of the list while rows are added; EndUpdate below must run to repaint
        ' it.
        list.BeginUpdate()

        Do
            逆アセ内部処理(ROMアドレス, 逆アセ終了)
            アセンブラ表示()
            ' The step is set to the length just decoded, so the bar advances by bytes consumed; a
            ' 3-byte instruction moves it by 3. PerformStep stops at Maximum.
            ProgressBar1.Step = 次アドレス
            ProgressBar1.PerformStep()
        Loop While (ROMアドレス <= 逆アセ終了)

        list.EndUpdate()
        ProgressBar1.Value = 0


    End Sub

    ''' <summary>
    ''' If the instruction's length would carry it past END_ROM_ADD, only its first byte is emitted
    ''' as DB with length 1. For example, with END_ROM_ADD &amp;H1FFF, ROM_ADD &amp;H1FFE and length
    ''' 3, &amp;H1FFE + 3 = &amp;H2001 &gt; &amp;H2000, so DB is used.
    ''' </summary>
    Public Sub 逆アセ内部処理(ByVal ROM_ADD As Integer, ByVal END_ROM_ADD As Integer)

        'ファイルの最後までアセンブラを処理する
        If ROM_ADD + opcode(ArDataPCE(ROM_ADD), 1) > END_ROM_ADD + 1 Then
            ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
            次アドレス = 1
            ST2 = "DB"
            ST3 = ""
            ST4 = ""
        Else

            ' Handles lengths 1, 2, 3, 4 and 7; the raw bytes are printed in memory order,
            ' separated by spaces.
            If opcode(ArDataPCE(ROM_ADD), 1) = "1" Then
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0")
                次アドレス = 1
            ElseIf opcode(ArDataPCE(ROM_ADD), 1) = "2" Then
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
                次アドレス = 2
            ElseIf opcode(ArDataPCE(ROM_ADD), 1) = "3" Then
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")
                次アドレス = 3
            ElseIf opcode(ArDataPCE(ROM_ADD), 1) = "4" Then
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0")
                次アドレス = 4
            ElseIf opcode(ArDataPCE(ROM_ADD), 1) = "7" Then
                ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 4)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 5)).PadLeft(2, "0") & " " & Hex(ArDataPCE(ROM_ADD + 6)).PadLeft(2, "0")
                次アドレス = 7
            End If

            ' The lower-case menu item lowers the mnemonic; otherwise the table text is used
            ' unchanged.
            If ToolStripMenuItem_小文字.Checked = True Then
                ST2 = opcode(ArDataPCE(ROM_ADD), 0).ToLower
            Else
                ST2 = opcode(ArDataPCE(ROM_ADD), 0)
            End If


            ' Builds the operand text from the mode code. Modes 0 and 1 take no operand bytes.
            If opcode(ArDataPCE(ROM_ADD), 2) = "0" Then
                ST3 = ""
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "1" Then
                ST3 = "A"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "2" Then
                ST3 = "#$" & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "3" Then
                ' A one-byte operand is shown as a four-digit address by adding &H2000, so byte
                ' &H10 prints as $2010.
                ST3 = "#$" & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ",$" & Hex(&H2000 + ArDataPCE(ROM_ADD + 2)).PadLeft(4, "0")

            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "4" Then
                ' Two-byte addresses are little-endian, so the higher byte (offset +3 here) is
                ' printed first.
                ST3 = "#$" & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ",$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0")
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "5" Then
                ST3 = "#$" & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ",$" & Hex(&H2000 + ArDataPCE(ROM_ADD + 2)).PadLeft(4, "0") & ",x"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "6" Then
                ST3 = "#$" & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ",$" & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & ",x"

            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "7" Then
                ST3 = "$" & Hex(&H2000 + ArDataPCE(ROM_ADD + 1)).PadLeft(4, "0")
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "8" Then
                ST3 = "$" & Hex(&H2000 + ArDataPCE(ROM_ADD + 1)).PadLeft(4, "0") & ",X"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "9" Then
                ST3 = "$" & Hex(&H2000 + ArDataPCE(ROM_ADD + 1)).PadLeft(4, "0") & ",Y"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "10" Then
                ' Mode 10 treats the third byte as a signed branch offset from the next
                ' instruction, 3 bytes on. At 開始アドレス &H8000, offset &H05 gives &H8008; offset &HFB
                ' gives &H8000 - 4 + 2 = &H7FFE, the same as -5 + 3.
                If ArDataPCE(ROM_ADD + 2) < 128 Then
                    ST3 = "$" & Hex(&H2000 + ArDataPCE(ROM_ADD + 1)).PadLeft(4, "0") & ",$" & Hex(開始アドレス + ArDataPCE(ROM_ADD + 2) + 3).PadLeft(4, "0")
                Else
                    ST3 = "$" & Hex(&H2000 + ArDataPCE(ROM_ADD + 1)).PadLeft(4, "0") & ",$" & Hex(開始アドレス - (255 - ArDataPCE(ROM_ADD + 2)) + 2).PadLeft(4, "0")
                End If
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "11" Then
                ST3 = "($" & Hex(&H2000 + ArDataPCE(ROM_ADD + 1)).PadLeft(4, "0") & ")"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "12" Then
                ST3 = "($" & Hex(&H2000 + ArDataPCE(ROM_ADD + 1)).PadLeft(4, "0") & ",X)"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "13" Then
                ST3 = "($" & Hex(&H2000 + ArDataPCE(ROM_ADD + 1)).PadLeft(4, "0") & "),Y"

            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "14" Then
                ST3 = "$" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0")
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "15" Then
                ST3 = "$" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ",X"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "16" Then
                ST3 = "$" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ",Y"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "17" Then
                ST3 = "(" & "$" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ")"
            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "18" Then
                ST3 = "(" & "$" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ",x)"

            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "19" Then
                ' Mode 19 prints three little-endian 16-bit values, taken from byte pairs 1-2, 3-4
                ' and 5-6.
                ST3 = "$" & Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0") & ",$" & Hex(ArDataPCE(ROM_ADD + 4)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 3)).PadLeft(2, "0") & ",$" & Hex(ArDataPCE(ROM_ADD + 6)).PadLeft(2, "0") & Hex(ArDataPCE(ROM_ADD + 5)).PadLeft(2, "0")

            ElseIf opcode(ArDataPCE(ROM_ADD), 2) = "20" Then
                ' Mode 20 is a signed offset in byte 1, relative to 開始アドレス + 2. At &HC000, &H10
                ' gives &HC012, and &HFE gives &HC000 - 1 + 1 = &HC000.
                If ArDataPCE(ROM_ADD + 1) < 128 Then
                    ST3 = "$" & Hex(開始アドレス + ArDataPCE(ROM_ADD + 1) + 2).PadLeft(4, "0")
                Else
                    ST3 = "$" & Hex(開始アドレス - (255 - ArDataPCE(ROM_ADD + 1)) + 1).PadLeft(4, "0")
                End If

            End If
            ' Cleared first so a label from the previous instruction does not carry over. Codes 1
            ' and 6 decode an I/O register from the operand, code 2 decodes a bank mask, and codes
            ' 3 to 5 are fixed names.
            ST4 = ""
            If opcode(ArDataPCE(ROM_ADD), 3) = "1" Then
                ST4_IO()
            ElseIf opcode(ArDataPCE(ROM_ADD), 3) = "2" Then
                ST4_BANK()
            ElseIf opcode(ArDataPCE(ROM_ADD), 3) = "3" Then
                ST4 = "VDC_CONTROL"
            ElseIf opcode(ArDataPCE(ROM_ADD), 3) = "4" Then
                ST4 = "VDC_DATA_LSB"
            ElseIf opcode(ArDataPCE(ROM_ADD), 3) = "5" Then
                ST4 = "VDC_DATA_MSB"
            ElseIf opcode(ArDataPCE(ROM_ADD), 3) = "6" Then
                ST4_IO()
            End If

        End If

    End Sub

    Public Sub アセンブラ表示()

        ' Row columns are the displayed address, padded to four hex digits, then ST1 to ST4.
        Dim s() As String = {Hex(開始アドレス).PadLeft(4, "0"), ST1, ST2, ST3, ST4}

        ' The row goes to the list of the tab selected at this moment.
        list = リスト(TabControl1.SelectedIndex)
        list.Items.Add(New ListViewItem(s))


        ' Checked before ROMアドレス advances, so it tests this row's own first byte; rows starting
        ' with &H40 or &H60 are coloured blue.
        If ArDataPCE(ROMアドレス) = &H40 OrElse ArDataPCE(ROMアドレス) = &H60 Then

            list.Items(list.Items.Count - 1).ForeColor = Color.Blue


        End If

        ' Both counters advance together. ROMアドレス indexes the array and 開始アドレス is the address
        ' shown, so the gap between them stays fixed.
        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス


    End Sub

    Sub ST4_IO()


        Dim B1 As Integer
        Dim B2 As Integer

        ' Code "1" takes the register address from bytes 1 (low) and 2 (high); other codes shift
        ' it one byte later, to bytes 2 and 3. If bytes 1 and 2 are 02 04, then B3 = 2 and B4 = 4,
        ' which gives VCE_PTA_LSB.
        If opcode(ArDataPCE(ROMアドレス), 3) = "1" Then
            B1 = 2
            B2 = 1
        Else
            B1 = 3
            B2 = 2
        End If

        Dim B3 As Integer
        Dim B4 As Integer

        B3 = ArDataPCE(ROMアドレス + B2)
        B4 = ArDataPCE(ROMアドレス + B1)



        ' Only exact high/low pairs are matched, and no two tests can both succeed. An address not
        ' listed leaves ST4 empty.
        If B4 = 0 AndAlso B3 = 0 Then ST4 = "VDC_CONTROL"
        If B4 = 0 AndAlso B3 = 2 Then ST4 = "VDC_DATA_LSB"
        If B4 = 0 AndAlso B3 = 3 Then ST4 = "VDC_DATA_MSB"
        If B4 = 4 AndAlso B3 = 0 Then ST4 = "VCE_CONTROL"
        If B4 = 4 AndAlso B3 = 2 Then ST4 = "VCE_PTA_LSB"
        If B4 = 4 AndAlso B3 = 3 Then ST4 = "VCE_PTA_MSB"
        If B4 = 4 AndAlso B3 = 4 Then ST4 = "VCE_PTD_LSB"
        If B4 = 4 AndAlso B3 = 5 Then ST4 = "VCE_PTD_MSB"
        If B4 = 12 AndAlso B3 = 0 Then ST4 = "TMR_RELOAD"
        If B4 = 12 AndAlso B3 = 1 Then ST4 = "TMR_CONTROL"
        If B4 = 8 AndAlso B3 = 0 Then ST4 = "PSG_CHANNEL"
        If B4 = 8 AndAlso B3 = 1 Then ST4 = "PSG_VOLUME"
        If B4 = 8 AndAlso B3 = 2 Then ST4 = "PSG_FRE_LO"
        If B4 = 8 AndAlso B3 = 3 Then ST4 = "PSG_FRE_HI"
        If B4 = 8 AndAlso B3 = 4 Then ST4 = "PSG_ON/DAA/AL"
        If B4 = 8 AndAlso B3 = 5 Then ST4 = "PSG_BALANCE"
        If B4 = 8 AndAlso B3 = 6 Then ST4 = "PSG_WAVE_BUF"
        If B4 = 8 AndAlso B3 = 7 Then ST4 = "PSG_NOISE"
        If B4 = 8 AndAlso B3 = 8 Then ST4 = "PSG_LFO_FRE"
        If B4 = 8 AndAlso B3 = 9 Then ST4 = "PSG_LFO_CNT"


        If B4 = 16 AndAlso B3 = 0 Then ST4 = "JOYPAD"

        If B4 = 20 AndAlso B3 = 2 Then ST4 = "IRQ_MASK"
        If B4 = 20 AndAlso B3 = 3 Then ST4 = "IRQ_STATUS/TIRQ"

        ' These two blocks match a whole range of low bytes: 0-15 for high byte 24 and 0-10 for
        ' high byte 26.
        If B4 = 24 AndAlso B3 >= 0 AndAlso B3 <= 15 Then ST4 = "CD-ROM_INTERFACE"
        If B4 = 26 AndAlso B3 >= 0 AndAlso B3 <= 10 Then ST4 = "A-CARD_INTERFACE"

    End Sub


    ''' <summary>
    ''' Byte 1 must have exactly one bit set: values 1 through 128 select MPR0 through MPR7. Any
    ''' other value, such as 3, matches nothing and leaves ST4 empty. An opcode byte of &amp;H43
    ''' appends _R; every other opcode appends _W.
    ''' </summary>
    Sub ST4_BANK()

        If ArDataPCE(ROMアドレス + 1) = 1 Then
            If ArDataPCE(ROMアドレス) = &H43 Then
                ST4 = "MPR0_$0000_R"
            Else
                ST4 = "MPR0_$0000_W"
            End If
        End If

        If ArDataPCE(ROMアドレス + 1) = 2 Then
            If ArDataPCE(ROMアドレス) = &H43 Then
                ST4 = "MPR1_$2000_R"
            Else
                ST4 = "MPR1_$2000_W"
            End If
        End If

        If ArDataPCE(ROMアドレス + 1) = 4 Then
            If ArDataPCE(ROMアドレス) = &H43 Then
                ST4 = "MPR2_$4000_R"
            Else
                ST4 = "MPR2_$4000_W"
            End If
        End If

        If ArDataPCE(ROMアドレス + 1) = 8 Then
            If ArDataPCE(ROMアドレス) = &H43 Then
                ST4 = "MPR3_$6000_R"
            Else
                ST4 = "MPR3_$6000_W"
            End If
        End If

        If ArDataPCE(ROMアドレス + 1) = 16 Then
            If ArDataPCE(ROMアドレス) = &H43 Then
                ST4 = "MPR4_$8000_R"
            Else
                ST4 = "MPR4_$8000_W"
            End If
        End If

        If ArDataPCE(ROMアドレス + 1) = 32 Then
            If ArDataPCE(ROMアドレス) = &H43 Then
                ST4 = "MPR5_$A000_R"
            Else
                ST4 = "MPR5_$A000_W"
            End If
        End If

        If ArDataPCE(ROMアドレス + 1) = 64 Then
            If ArDataPCE(ROMアドレス) = &H43 Then
                ST4 = "MPR6_$C000_R"
            Else
                ST4 = "MPR6_$C000_W"
            End If
        End If

        If ArDataPCE(ROMアドレス + 1) = 128 Then
            If ArDataPCE(ROMアドレス) = &H43 Then
                ST4 = "MPR7_$E000_R"
            Else
                ST4 = "MPR7_$E000_W"
            End If
        End If

    End Sub

End Class
