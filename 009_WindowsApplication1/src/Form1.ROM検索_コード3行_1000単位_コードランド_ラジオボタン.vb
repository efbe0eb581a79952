' Searches the loaded ROM_DATA array for byte patterns and lists each hit in ListView_ROMアドレス検索 as
' a six-digit hex address beside a label or the value found. Each of the four Public search
' routines first calls 検索毎クリア, then scans part of ROM_DATA and adds one "なし" row when nothing
' matched. Hex text from the form is turned into numbers with Convert.ToInt32 in base 16. The
' scanned range is either the whole PRG area of PRG_SIZE_INT * 1024 bytes or one 4096-byte block
' chosen by a NumericUpDown. The radio button and checkbox handlers enable the input controls of
' the chosen search mode and keep the two range checkboxes of the code/operand search mutually
' exclusive.
#Region "Imports"

Imports System.Resources
#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "定型文検索"

    ''' <summary>
    ''' Looks for two or three bytes spaced apart: the first at the scan address, the second
    ''' NumericUpDown_コード3行_1行 bytes later, and, when a third byte is given, the third a further
    ''' NumericUpDown_コード3行_2行 bytes after that. Every matching start address is listed with the
    ''' fixed label "OPcode3行".
    ''' </summary>
    Public Sub ROM検索_コード3行()

        検索毎クリア()

        Dim 検索成功 As Boolean = False
        Dim Find_code1_data As Integer
        Dim Find_code2_data As Integer
        Dim Find_code3_data As Integer
        ' アドレス開 and アドレス終 hold byte offsets between the pattern's bytes, not addresses.
        Dim アドレス開 As Integer
        Dim アドレス終 As Integer
        Dim OpCodeToStr As String = "OPcode3行"

        ' The first two hex fields are required; the third is optional and decides between the
        ' two-byte and three-byte search below.
        If TextBox_コード3行_1行.Text = "" OrElse TextBox_コード3行_2行.Text = "" Then
            MsgBox("1行目または2行目のオペコードを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")

        Else

            If TextBox_コード3行_3行.Text = "" Then
                ' Convert.ToInt32 with base 16 throws a FormatException on text that is not valid
                ' hexadecimal.
                Find_code1_data = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
                Find_code2_data = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
                アドレス開 = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)

                ''PRG_ROMファイルの全検索
                For アドレス As Integer = 0 To (PRG_SIZE_INT * 1024) - (アドレス開 + 1)
                    ' The loop ends at PRG_SIZE_INT * 1024 - (アドレス開 + 1), so the second read at
                    ' アドレス開 + アドレス reaches at most the last PRG byte; with PRG_SIZE_INT 16 and
                    ' offset 2 the scan runs 0 to 16381 and the last second-byte read is 16383.
                    If ROM_DATA(アドレス) = Find_code1_data AndAlso ROM_DATA(アドレス開 + アドレス) = Find_code2_data Then

                        検索成功 = True

                        ' The address column is hex padded to six digits, e.g. 1234 decimal
                        ' becomes "0004D2".
                        Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), OpCodeToStr}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                    End If
                Next

                ' A single placeholder row shows that the search ran but found nothing.
                If 検索成功 = False Then

                    Dim lvitem = New String() {"なし", OpCodeToStr}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                End If
            Else

                 Find_code1_data = Convert.ToInt32(TextBox_コード3行_1行.Text, 16)
                 Find_code2_data = Convert.ToInt32(TextBox_コード3行_2行.Text, 16)
                 Find_code3_data = Convert.ToInt32(TextBox_コード3行_3行.Text, 16)
                 アドレス開 = Convert.ToInt32(NumericUpDown_コード3行_1行.Value)
                 アドレス終 = Convert.ToInt32(NumericUpDown_コード3行_2行.Value)


                ''PRG_ROMファイルの全検索
                For アドレス As Integer = 0 To (PRG_SIZE_INT * 1024) - (アドレス開 + アドレス終 + 1)

                   
                    ' The bound PRG_SIZE_INT * 1024 - (アドレス開 + アドレス終 + 1) keeps the third read, at
                    ' both offsets added to the start, inside the PRG area; with 16384 bytes and
                    ' offsets 2 and 3 the scan ends at 16378 and reads up to 16383.
                    If ROM_DATA(アドレス) = Find_code1_data AndAlso ROM_DATA(アドレス開 + アドレス) = Find_code2_data AndAlso ROM_DATA(アドレス開 + アドレス終 + アドレス) = Find_code3_data Then


                        検索成功 = True

                        Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), OpCodeToStr}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                    End If
                Next

                If 検索成功 = False Then

                    Dim lvitem = New String() {"なし", OpCodeToStr}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' Scans one 4096-byte block for the JSR or JMP byte chosen in ComboBox_CALL別1000単位 and lists
    ''' each hit with the two-byte target after it, optionally skipping targets already listed.
    ''' </summary>
    Public Sub ROM検索_1000単位()

        検索毎クリア()

        Dim 検索成功 As Boolean = False
        Dim 検索データ2 As Integer
        ' 999 selects the branch below that compares only the opcode byte; any other value would
        ' also require the next byte to equal it.
        Dim 検索データ1 As Integer = 999
        Dim 検索アドレス1 As String
        Dim 検索アドレス2 As String
        Dim OpCodeToStr As String

        ' Index 0 selects 32 (&H20), the 6502 JSR opcode; every other index, including -1 when
        ' nothing is selected, selects 76 (&H4C), JMP absolute.
        If ComboBox_CALL別1000単位.SelectedIndex = 0 Then
            検索データ2 = 32
            OpCodeToStr = "JSR"
        Else
            検索データ2 = 76
            OpCodeToStr = "JMP"
        End If


        ' The block number times 4096 gives the block start, e.g. 3 gives 12288 (&H3000); the loop
        ' runs to start + 4092 (&H3FFC), so reads up to three bytes past the opcode stay within
        ' the block.
        Dim 増加値 As Integer = Convert.ToInt32(NumericUpDown_CALL別1000単位.Value * 4096)

        ''PRG_ROMファイルの全検索
        For アドレス As Integer = 増加値 To 増加値 + 4096 - 4
            If 検索データ1 = 999 Then
                ' The target is built high byte first from the two bytes after the opcode, which
                ' are stored low byte first; bytes 20 00 C0 yield "C000".
                If ROM_DATA(アドレス) = 検索データ2 Then
                    検索成功 = True

                    検索アドレス1 = Hex(ROM_DATA(アドレス + 2)).PadLeft(2, "0") & Hex(ROM_DATA(アドレス + 1)).PadLeft(2, "0")

                    ' With duplicate suppression on, a hit is added only if FindItemWithText,
                    ' searching items and subitems by prefix from row 0, finds no row whose text
                    ' begins with this target string; the first row is added without searching.
                    If CheckBox_CALL別1000単位_重複.Checked = True Then

                        If ListView_ROMアドレス検索.Items.Count = 0 Then
                            Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), 検索アドレス1}
                            ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                        Else

                            Dim MyItem As ListViewItem = ListView_ROMアドレス検索.FindItemWithText(検索アドレス1, True, 0, True)

                            ' The empty Then branch drops a hit whose target is already listed.
                            If MyItem IsNot Nothing Then

                            Else
                                Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), 検索アドレス1}
                                ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                            End If
                        End If
                    Else
                        ' Without suppression every call site is listed, so one target can appear
                        ' many times.
                        Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), 検索アドレス1}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))

                    End If
                End If
            Else
                ' This branch also requires the byte after the opcode to equal 検索データ1 and takes
                ' the target from the two bytes after that, again low byte first.
                If ROM_DATA(アドレス) = 検索データ2 AndAlso ROM_DATA(アドレス + 1) = 検索データ1 Then

                    検索成功 = True
                    検索アドレス2 = Hex(ROM_DATA(アドレス + 3)).PadLeft(2, "0") & Hex(ROM_DATA(アドレス + 2)).PadLeft(2, "0")

                    If CheckBox_CALL別1000単位_重複.Checked = True Then

                        If ListView_ROMアドレス検索.Items.Count = 0 Then
                            Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), 検索アドレス2}
                            ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                        Else

                            Dim MyItem As ListViewItem = ListView_ROMアドレス検索.FindItemWithText(検索アドレス2, True, 0, True)

                            If MyItem IsNot Nothing Then

                            Else
                                Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), 検索アドレス2}
                                ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))

                            End If
                        End If
                    Else
                        Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), 検索アドレス2}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                    End If
                End If
            End If
        Next

        ' With no hits, the placeholder row carries the opcode name instead of a target.
        If 検索成功 = False Then

            Dim lvitem = New String() {"なし", OpCodeToStr}
            ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
        End If

    End Sub


    ''' <summary>
    ''' Searches a chosen range for an operand alone or an opcode followed by an operand, picking
    ''' one of four cases by whether an opcode is entered and whether the operand has at least three
    ''' hex digits. Operands of three or more digits are matched as two bytes, low byte first.
    ''' </summary>
    Public Sub ROM検索_コードランド()

        検索毎クリア()

        Dim 検索成功 As Boolean = False
        Dim アドレス開 As Integer
        Dim アドレス終 As Integer
        Dim 検索アドレス As String
        Dim 検索データ1 As Integer
        Dim 検索データ2 As Integer
        Dim 検索データ3 As Integer
        Dim 検索比較サイズ As Integer
        Dim OpCodeToStr As String

        ' An operand is required in every case; the opcode may be left empty.
        If TextBox_オペランド.Text = "" Then

            MsgBox("オペランドを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub

        End If

        ' ALL covers the whole PRG area; otherwise the block from NumericUpDown_コードランド_1000h times
        ' 4096, e.g. 2 gives &H2000 up to but not including &H3000. アドレス終 is exclusive: each loop
        ' below subtracts its pattern length from it.
        If CheckBox_コードランド_ALL.Checked = True Then
            アドレス開 = 0
            アドレス終 = PRG_SIZE_INT * 1024
        Else
            アドレス開 = Convert.ToInt32(NumericUpDown_コードランド_1000h.Value * 4096)
            アドレス終 = アドレス開 + 4096
        End If

        ' With no opcode the operand alone is searched, as two bytes or as one.
        If TextBox_オペコード.Text = "" Then
            If TextBox_オペランド.TextLength >= 3 Then
                ' Padding to four digits turns "C00" into "0C00", split into high byte &H0C and
                ' low byte &H00; longer text is not padded, and only its first four characters are
                ' used.
                Dim 検索アドレス2 As String = TextBox_オペランド.Text.PadLeft(4, "0")
                Dim 検索アドレス3 As String = 検索アドレス2.Substring(0, 2)
                Dim 検索アドレス4 As String = 検索アドレス2.Substring(2, 2)

                検索データ1 = Convert.ToInt32(検索アドレス4, 16)
                検索データ2 = Convert.ToInt32(検索アドレス3, 16)
                検索比較サイズ = 1
                検索アドレス = 検索アドレス2
                OpCodeToStr = 検索アドレス

                ''PRG_ROMファイルの全検索
                For アドレス As Integer = アドレス開 To アドレス終 - 2


                    ' Comparing the low byte first matches the value as it is stored, so "0C00"
                    ' matches the byte pair 00 0C.
                    If ROM_DATA(アドレス) = 検索データ1 AndAlso ROM_DATA(アドレス + 1) = 検索データ2 Then
                        検索成功 = True

                        Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), OpCodeToStr}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                    End If
                Next

                If 検索成功 = False Then

                    Dim lvitem = New String() {"なし", OpCodeToStr}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                End If

            Else

                ' 6 is the value of MsgBoxResult.Yes, so outside ALL mode, where no question is
                ' asked, the search proceeds as if the user had answered Yes.
                Dim Msg As Integer = 6

                If CheckBox_コードランド_ALL.Checked = True Then

                    ' A one-byte search over the whole area can match very many addresses, each
                    ' added to the ListView, so the user is asked first; answering No ends the
                    ' method with no rows added.
                    Msg = MsgBox("検索数がかなり多くなることが予想されます。" & vbCr & "検索しますか？" & vbCr & "(かなり時間がかかります。フリーズ状態に見えますが検索終了までお待ち下さい。)", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "検索しますか？")
                End If

                If Msg = 6 Then


                    ' A one-digit operand is padded, e.g. "A" becomes "0A", and every address
                    ' holding &H0A is listed.
                    Dim 検索アドレス2 As String
                    検索アドレス2 = TextBox_オペランド.Text.PadLeft(2, "0")
                    検索データ1 = Convert.ToInt32(検索アドレス2, 16)
                    検索比較サイズ = 0
                    検索アドレス = 検索アドレス2
                    OpCodeToStr = 検索アドレス

                    ''PRG_ROMファイルの全検索
                    For アドレス As Integer = アドレス開 To アドレス終 - 1
                        If ROM_DATA(アドレス) = 検索データ1 Then
                            検索成功 = True

                            Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), OpCodeToStr}
                            ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                        End If
                    Next

                    If 検索成功 = False Then

                        Dim lvitem = New String() {"なし", OpCodeToStr}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                    End If

                End If

            End If

        Else
            ' With an opcode given, the operand length again decides between a two-byte and a
            ' one-byte operand.
            If TextBox_オペランド.TextLength >= 3 Then
                ' The opcode is padded to two digits and the label joins it to the operand, e.g.
                ' "AD" with "2000" shows "AD:2000" and matches the bytes AD 00 20.
                Dim 検索アドレス1 As String = TextBox_オペコード.Text.PadLeft(2, "0")
                Dim 検索アドレス2 As String = TextBox_オペランド.Text.PadLeft(4, "0")
                Dim 検索アドレス3 As String = 検索アドレス2.Substring(0, 2)
                Dim 検索アドレス4 As String = 検索アドレス2.Substring(2, 2)

                検索データ1 = Convert.ToInt32(検索アドレス1, 16)
                検索データ2 = Convert.ToInt32(検索アドレス4, 16)
                検索データ3 = Convert.ToInt32(検索アドレス3, 16)

                検索比較サイズ = 2
                検索アドレス = 検索アドレス1 & ":" & 検索アドレス2
                OpCodeToStr = 検索アドレス

                ''PRG_ROMファイルの全検索
                For アドレス As Integer = アドレス開 To アドレス終 - 3


                    ' The loop bound アドレス終 - 3 keeps the read at アドレス + 2 below アドレス終.
                    If ROM_DATA(アドレス) = 検索データ1 AndAlso ROM_DATA(アドレス + 1) = 検索データ2 AndAlso ROM_DATA(アドレス + 2) = 検索データ3 Then


                        検索成功 = True

                        Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), OpCodeToStr}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                    End If
                Next

                If 検索成功 = False Then

                    Dim lvitem = New String() {"なし", OpCodeToStr}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                End If
            Else

                ' A one- or two-digit operand gives the opcode followed by one byte, e.g. "A9" and
                ' "1" match A9 01 and are labelled "A9:01".
                Dim 検索アドレス1 As String = TextBox_オペコード.Text.PadLeft(2, "0")
                Dim 検索アドレス2 As String = TextBox_オペランド.Text.PadLeft(2, "0")

                検索データ1 = Convert.ToInt32(検索アドレス1, 16)
                検索データ3 = Convert.ToInt32(検索アドレス2, 16)
                検索比較サイズ = 0
                検索アドレス = 検索アドレス1 & ":" & 検索アドレス2
                OpCodeToStr = 検索アドレス

                ''PRG_ROMファイルの全検索
                For アドレス As Integer = アドレス開 To アドレス終 - 2


                    If ROM_DATA(アドレス) = 検索データ1 AndAlso ROM_DATA(アドレス + 1) = 検索データ3 Then

                        検索成功 = True

                        Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), OpCodeToStr}
                        ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                    End If

                Next

                If 検索成功 = False Then

                    Dim lvitem = New String() {"なし", OpCodeToStr}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Lists every PRG address whose byte equals one of the fixed values below, with the two
    ''' following bytes shown as one value, high byte first. No input controls are read.
    ''' </summary>
    Public Sub ROM検索_データ()

        検索毎クリア()

        Dim 検索データ As Integer
        ' "DATA" survives only when nothing matched, so it labels the placeholder row; each hit
        ' overwrites it with its operand text.
        Dim 検索アドレス As String = "DATA"
        Dim 検索成功 As Boolean = False

        ''PRG_ROMファイルの全検索
        For アドレス As Integer = 0 To (PRG_SIZE_INT * 1024) - 3
            ' The loop ends at PRG_SIZE_INT * 1024 - 3 so the read at アドレス + 2 stays inside the
            ' PRG area.
            If ROM_DATA(アドレス) = &HD OrElse ROM_DATA(アドレス) = &HE OrElse ROM_DATA(アドレス) = &H19 OrElse ROM_DATA(アドレス) = &H1D OrElse ROM_DATA(アドレス) = &H1E OrElse ROM_DATA(アドレス) = &H2C OrElse ROM_DATA(アドレス) = &H2D OrElse ROM_DATA(アドレス) = &H2E OrElse ROM_DATA(アドレス) = &H39 OrElse ROM_DATA(アドレス) = &H3D OrElse ROM_DATA(アドレス) = &H3E OrElse ROM_DATA(アドレス) = &H4D OrElse ROM_DATA(アドレス) = &H4E OrElse ROM_DATA(アドレス) = &H59 OrElse ROM_DATA(アドレス) = &H5D OrElse ROM_DATA(アドレス) = &H5E OrElse ROM_DATA(アドレス) = &H6D OrElse ROM_DATA(アドレス) = &H6E OrElse ROM_DATA(アドレス) = &H79 OrElse ROM_DATA(アドレス) = &H7D OrElse ROM_DATA(アドレス) = &H7E OrElse ROM_DATA(アドレス) = &HAC OrElse ROM_DATA(アドレス) = &HAD OrElse ROM_DATA(アドレス) = &HAE OrElse ROM_DATA(アドレス) = &HB9 OrElse ROM_DATA(アドレス) = &HBC OrElse ROM_DATA(アドレス) = &HBD OrElse ROM_DATA(アドレス) = &HBE OrElse ROM_DATA(アドレス) = &HCC OrElse ROM_DATA(アドレス) = &HCD OrElse ROM_DATA(アドレス) = &HCE OrElse ROM_DATA(アドレス) = &HD9 OrElse ROM_DATA(アドレス) = &HDD OrElse ROM_DATA(アドレス) = &HDE OrElse ROM_DATA(アドレス) = &HEC OrElse ROM_DATA(アドレス) = &HED OrElse ROM_DATA(アドレス) = &HEE OrElse ROM_DATA(アドレス) = &HF9 OrElse ROM_DATA(アドレス) = &HFD OrElse ROM_DATA(アドレス) = &HFE Then
                If ROM_DATA(アドレス + 2) >= 検索データ Then

                    検索成功 = True
                    検索アドレス = Hex(ROM_DATA(アドレス + 2)).PadLeft(2, "0") & Hex(ROM_DATA(アドレス + 1)).PadLeft(2, "0")
                    ' Bytes at +1 and +2 are stored low byte first, so AD 34 12 is listed as
                    ' "1234".
                    Dim lvitem = New String() {Hex(アドレス).PadLeft(6, "0"), 検索アドレス}
                    ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
                End If

            End If

        Next

        If 検索成功 = False Then

            Dim lvitem = New String() {"なし", 検索アドレス}
            ListView_ROMアドレス検索.Items.Add(New ListViewItem(lvitem))
        End If

    End Sub

#End Region

#Region "ROMアドレス検索まとめてクリアボタン"

    ''' <summary>
    ''' Clears every result row at once, outside any search.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索_クリア.Click
        ListView_ROMアドレス検索.Items.Clear()
    End Sub

#End Region

#Region "ROMアドレス検索_ラジオボタン"

    ''' <summary>
    ''' ComboBox_io is editable only while RadioButton_IOポート is checked; the handlers below apply
    ''' the same pattern to their own controls.
    ''' </summary>
    Private Sub RadioButton_PSG等_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_IOポート.CheckedChanged
        If RadioButton_IOポート.Checked = True Then
            ComboBox_io.Enabled = True
        Else
            ComboBox_io.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Toggles the two labels, the start and end boxes and CmbBox_BANK together with the bank
    ''' address option.
    ''' </summary>
    Private Sub RadioButton_バンクアドレス_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_バンクアドレス.CheckedChanged

        If RadioButton_バンクアドレス.Checked = True Then

            Label1_バンクアドレス.Enabled = True
            Label2_バンクアドレス.Enabled = True
            TextBox_バンクアドレス_開.Enabled = True
            TextBox_バンクアドレス_終.Enabled = True
            CmbBox_BANK.Enabled = True

        Else

            Label1_バンクアドレス.Enabled = False
            Label2_バンクアドレス.Enabled = False
            TextBox_バンクアドレス_開.Enabled = False
            TextBox_バンクアドレス_終.Enabled = False
            CmbBox_BANK.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Ties the three hex fields and both offset spinners of ROM検索_コード3行 to this option.
    ''' </summary>
    Private Sub RadioButton_コード3行_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_コード3行.CheckedChanged

        If RadioButton_コード3行.Checked = True Then

            TextBox_コード3行_1行.Enabled = True
            TextBox_コード3行_2行.Enabled = True
            TextBox_コード3行_3行.Enabled = True
            NumericUpDown_コード3行_1行.Enabled = True
            NumericUpDown_コード3行_2行.Enabled = True
        Else

            TextBox_コード3行_1行.Enabled = False
            TextBox_コード3行_2行.Enabled = False
            TextBox_コード3行_3行.Enabled = False
            NumericUpDown_コード3行_1行.Enabled = False
            NumericUpDown_コード3行_2行.Enabled = False
        End If

    End Sub

    Private Sub RadioButton_コードデータ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_コードランド.CheckedChanged

        ' When this mode is selected, the block spinner and its labels are enabled only if ALL is
        ' unchecked, so they match the range ROM検索_コードランド will scan.
        If RadioButton_コードランド.Checked = True Then
            If CheckBox_コードランド_ALL.Checked = True Then
                NumericUpDown_コードランド_1000h.Enabled = False
                Label2_コードランド_1000h.Enabled = False
                Label1_コードランド_1000h.Enabled = False
            Else
                NumericUpDown_コードランド_1000h.Enabled = True
                Label1_コードランド_1000h.Enabled = True
                Label2_コードランド_1000h.Enabled = True
            End If
            CheckBox_コードランド_ALL.Enabled = True
            CheckBox_コードランド_1000h.Enabled = True
            TextBox_オペコード.Enabled = True
            TextBox_オペランド.Enabled = True
            Label_オペコード.Enabled = True
            Label_オペランド.Enabled = True
        Else
            CheckBox_コードランド_ALL.Enabled = False
            CheckBox_コードランド_1000h.Enabled = False
            NumericUpDown_コードランド_1000h.Enabled = False
            Label2_コードランド_1000h.Enabled = False
            Label1_コードランド_1000h.Enabled = False
            TextBox_オペコード.Enabled = False
            TextBox_オペランド.Enabled = False
            Label_オペコード.Enabled = False
            Label_オペランド.Enabled = False

        End If

    End Sub

    Private Sub RadioButton_CALL別1000単位_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_CALL別1000単位.CheckedChanged

        If RadioButton_CALL別1000単位.Checked = True Then

            CheckBox_CALL別1000単位_重複.Enabled = True
            ComboBox_CALL別1000単位.Enabled = True
            Label_CALL別1000単位_1.Enabled = True
            NumericUpDown_CALL別1000単位.Enabled = True
            Label_CALL別1000単位_2.Enabled = True

        Else
            CheckBox_CALL別1000単位_重複.Enabled = False
            ComboBox_CALL別1000単位.Enabled = False
            Label_CALL別1000単位_1.Enabled = False
            NumericUpDown_CALL別1000単位.Enabled = False
            Label_CALL別1000単位_2.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Shows the block's range, e.g. value 3 gives "000 - $3FFF" and 10 gives "000 - $AFFF".
    ''' </summary>
    Private Sub NumericUpDown_CALL別1000単位_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_CALL別1000単位.ValueChanged
        Label_CALL別1000単位_2.Text = "000 - $" & Hex(NumericUpDown_CALL別1000単位.Value) & "FFF"
    End Sub


    ''' <summary>
    ''' ALL and 1000h form a pair with exactly one checked, as each handler sets the other's
    ''' Checked. Setting Checked to its current value raises no CheckedChanged, so the calls stop
    ''' after one bounce: checking ALL unchecks 1000h, whose handler sets ALL to True, which it
    ''' already is.
    ''' </summary>
    Private Sub CheckBox_コードデータ_ALL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_コードランド_ALL.CheckedChanged

        If CheckBox_コードランド_ALL.Checked = True Then
            CheckBox_コードランド_1000h.Checked = False
            Label1_コードランド_1000h.Enabled = False
            NumericUpDown_コードランド_1000h.Enabled = False
            Label2_コードランド_1000h.Enabled = False
        Else
            ' Unchecking ALL checks 1000h, whose handler enables the block controls.
            CheckBox_コードランド_1000h.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the ALL handler; unchecking 1000h rechecks ALL, so both can never be unchecked
    ''' together.
    ''' </summary>
    Private Sub CheckBox_コードデータ_1000h_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_コードランド_1000h.CheckedChanged
        If CheckBox_コードランド_1000h.Checked = True Then
            CheckBox_コードランド_ALL.Checked = False
            Label1_コードランド_1000h.Enabled = True
            NumericUpDown_コードランド_1000h.Enabled = True
            Label2_コードランド_1000h.Enabled = True
        Else
            CheckBox_コードランド_ALL.Checked = True
        End If
    End Sub


    Private Sub NumericUpDown_コードデータ_1000h_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_コードランド_1000h.ValueChanged
        ' Uses the same label format as the call search, e.g. 15 gives "000 - $FFFF".
        Label2_コードランド_1000h.Text = "000 - $" & Hex(NumericUpDown_コードランド_1000h.Value) & "FFF"
    End Sub


#End Region

#Region "Designerで使用"


#End Region

End Class
