' Searches the byte array SPC_MAP_ROM for a one-, two- or three-byte hex pattern typed by the user
' and adds each matching address to the ROM address ListView, alongside handlers that switch
' search-mode controls on and off. ROM検索_コードランド reads the opcode and operand text boxes. It takes
' either the full 0–65536 range or a 4096-byte window picked with a NumericUpDown, scans byte by
' byte, and writes rows holding a six-digit hex address and the pattern text. If nothing matches,
' it writes a single "なし" row instead. The ALL and 1000h checkboxes set each other through their
' CheckedChanged handlers, so one of them stays checked. The clear button empties the result list.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "2015/01/21 コードランド_改"

    ''' <summary>
    ''' Adds rows to the result list after calling 検索毎クリア. The operand box is required, but the
    ''' opcode box may be empty. Together, an empty or filled opcode and an operand of at least
    ''' three characters or fewer choose one of four pattern shapes. Text that is not hex makes
    ''' Convert.ToInt32 throw a FormatException.
    ''' </summary>
    Public Sub ROM検索_コードランド()

        検索毎クリア()
        'コードランド検索
        Dim f_cdata As Boolean = False

        '検査
        If TextBox_オペランド.Text = "" Then
            ' Exits before any range or pattern is built, so no rows are added for an empty
            ' operand.
            MsgBox("オペランドを入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
            Exit Sub
        End If

        '開始終了の決定
        Dim rngstart As Integer
        Dim rngend As Integer

        ' rngend is exclusive. Each loop below stops at rngend minus the pattern length, so the
        ' last byte compared is at rngend - 1 and never past the window.
        If CheckBox_コードランド_ALL.Checked Then
            rngstart = 0
            rngend = 65536
        Else
            ' A window number times 4096 gives its start. For example, a value of 3 gives rngstart
            ' 12288 (0x3000) and rngend 16384, so addresses 0x3000–0x3FFF are scanned.
            rngstart = CInt(NumericUpDown_コードランド_1000h.Value * 4096)
            rngend = rngstart + 4096
        End If

        If TextBox_オペコード.Text = "" Then
            If TextBox_オペランド.TextLength >= 3 Then
                '3バイト文字列のとき
                '文字列の作成
                Dim moji As String
                ' Padding makes a three-digit operand four digits, for example "123" becomes
                ' "0123". Only the first four characters are split below.
                moji = TextBox_オペランド.Text.PadLeft(4, "0")

                Dim lo As String = moji.Substring(0, 2)
                Dim hi As String = moji.Substring(2, 2)

                ' The second pair of digits is matched first. With "0123", the ROM must hold 0x23
                ' at counter and 0x01 at counter + 1, which is the operand stored low byte first.
                Dim lo16 As Integer = Convert.ToInt32(hi, 16)
                Dim hi16 As Integer = Convert.ToInt32(lo, 16)

                Dim irekae As String
                Dim counter As Integer

                irekae = moji
                ' The bound rngend - 2 keeps counter + 1 inside the window.
                For counter = rngstart To (rngend - 2)
                    If SPC_MAP_ROM(counter) = lo16 AndAlso SPC_MAP_ROM(counter + 1) = hi16 Then
                        f_cdata = True
                        ' The address is shown as six hex digits, for example 0x1A2B becomes
                        ' "001A2B". The second column repeats the padded search text.
                        Dim seisei As String() = New String() {Hex(counter).PadLeft(6, "0"), irekae}
                        Dim ListView1Item As New ListViewItem(seisei)
                        ListView_ROMアドレス検索.Items.Add(ListView1Item)
                    End If
                Next

                ' f_cdata is set only by a match, so an empty result still gives one visible "なし"
                ' row.
                If f_cdata = False Then
                    Dim seisei As String() = New String() {"なし", irekae}
                    Dim ListView1Item As New ListViewItem(seisei)
                    ListView_ROMアドレス検索.Items.Add(ListView1Item)
                End If
            Else
                '2バイト以下のとき
                Dim kensu As Integer = 6
                '全範囲のときだけ警告する
                If CheckBox_コードランド_ALL.Checked Then
                    ' kensu starts at 6, which equals vbYes. Without the ALL checkbox the search
                    ' runs with no prompt. In full-range mode the user's Yes or No answer decides
                    ' whether to search.
                    kensu = MsgBox("検索数がかなり多くなることが予想されます。" & vbCr & "検索しますか？" & vbCr & "(かなり時間がかかります。フリーズ状態に見えますが検索終了までお待ち下さい。)", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "検索しますか？")
                End If
                If kensu = vbYes Then
                    '文字列の作成
                    Dim moji As String
                    ' A single hex digit is padded, for example "A" becomes "0A", so one byte is
                    ' searched for.
                    moji = TextBox_オペランド.Text.PadLeft(2, "0")

                    Dim moji16 As Integer = Convert.ToInt32(moji, 16)

                    Dim irekae As String
                    Dim counter As Integer

                    irekae = moji
                    ' The bound rngend - 1 checks every address in the window, since the pattern
                    ' is one byte long.
                    For counter = rngstart To (rngend - 1)
                        If SPC_MAP_ROM(counter) = moji16 Then
                            f_cdata = True
                            Dim seisei As String() = New String() {Hex(counter).PadLeft(6, "0"), irekae}
                            Dim ListView1Item As New ListViewItem(seisei)
                            ListView_ROMアドレス検索.Items.Add(ListView1Item)
                        End If
                    Next

                    If f_cdata = False Then
                        Dim seisei As String() = New String() {"なし", irekae}
                        Dim ListView1Item As New ListViewItem(seisei)
                        ListView_ROMアドレス検索.Items.Add(ListView1Item)
                    End If
                End If
            End If
        Else
            If TextBox_オペランド.TextLength >= 3 Then
                '3バイト文字列のとき
                '変数
                '文字列の作成
                Dim moji As String
                Dim moji2 As String
                Dim mojilo As String
                Dim mojihi As String
                Dim counter As Integer

                ' Builds an opcode byte followed by a 16-bit operand. Opcode "3F" with operand
                ' "1234" matches the bytes 3F, 34, 12 at consecutive addresses and is displayed as
                ' "3F:1234".
                moji = TextBox_オペコード.Text.PadLeft(2, "0")
                moji2 = TextBox_オペランド.Text.PadLeft(4, "0")
                '分解
                mojilo = moji2.Substring(0, 2)
                mojihi = moji2.Substring(2, 2)

                Dim moji16 As Integer = Convert.ToInt32(moji, 16)
                Dim mojilo16 As Integer = Convert.ToInt32(mojihi, 16)
                Dim mojihi16 As Integer = Convert.ToInt32(mojilo, 16)

                Dim irekae As String
                irekae = moji & ":" & moji2
                '検索
                'PC位置検索&コードの存在確認
                For counter = rngstart To (rngend - 3)
                    ' The operand's bytes follow the opcode in reversed digit-pair order, which is
                    ' the same low-byte-first order used in the operand-only case.
                    If SPC_MAP_ROM(counter) = moji16 AndAlso SPC_MAP_ROM(counter + 1) = mojilo16 AndAlso SPC_MAP_ROM(counter + 2) = mojihi16 Then
                        f_cdata = True
                        Dim seisei As String() = New String() {Hex(counter).PadLeft(6, "0"), irekae}
                        Dim ListView1Item As New ListViewItem(seisei)
                        ListView_ROMアドレス検索.Items.Add(ListView1Item)
                    End If
                Next

                If f_cdata = False Then
                    Dim seisei As String() = New String() {"なし", irekae}
                    Dim ListView1Item As New ListViewItem(seisei)
                    ListView_ROMアドレス検索.Items.Add(ListView1Item)
                End If
            Else
                '2バイト以下のとき
                '変数
                '文字列の作成
                Dim moji As String
                Dim moji2 As String
                Dim moji16 As Integer
                Dim moji216 As Integer
                Dim irekae As String
                Dim counter As Integer

                ' With an operand of one or two digits, the pattern is the opcode byte followed
                ' directly by the operand byte. For example, "A9" and "5" match A9, 05 and display
                ' as "A9:05".
                moji = TextBox_オペコード.Text.PadLeft(2, "0")
                moji2 = TextBox_オペランド.Text.PadLeft(2, "0")

                moji16 = Convert.ToInt32(moji, 16)
                moji216 = Convert.ToInt32(moji2, 16)

                irekae = moji & ":" & moji2
                '検索
                'コード検索&PC位置検索
                For counter = rngstart To rngend - 2
                    If SPC_MAP_ROM(counter) = moji16 AndAlso SPC_MAP_ROM(counter + 1) = moji216 Then
                        f_cdata = True
                        Dim seisei As String() = New String() {Hex(counter).PadLeft(6, "0"), irekae}
                        Dim ListView1Item As New ListViewItem(seisei)
                        ListView_ROMアドレス検索.Items.Add(ListView1Item)
                    End If
                Next

                If f_cdata = False Then
                    Dim seisei As String() = New String() {"なし", irekae}
                    Dim ListView1Item As New ListViewItem(seisei)
                    ListView_ROMアドレス検索.Items.Add(ListView1Item)
                End If
            End If
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Empties only the result list. Each search adds to whatever rows are already there.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索_クリア.Click
        ListView_ROMアドレス検索.Items.Clear()
    End Sub

#Region "2014/12/31 PSG等_追加"
    ''' <summary>
    ''' The handler also runs when the radio button is unchecked, so the combo box is disabled when
    ''' another mode is selected.
    ''' </summary>
    Private Sub RadioButton_PSG等_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_IOポート.CheckedChanged
        If RadioButton_IOポート.Checked = True Then
            ComboBox_io.Enabled = True
        Else
            ComboBox_io.Enabled = False
        End If
    End Sub
#End Region
#Region "2015/01/01 コード3行_追加"
    ''' <summary>
    ''' The three text boxes are enabled with this mode, but only two of the numeric fields are.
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
#End Region
#Region "2015/01/21 コードランド_追加"
    ''' <summary>
    ''' When the mode is enabled, the window number and its labels follow the ALL checkbox and stay
    ''' disabled while a full-range search is selected. When the mode is left, everything is
    ''' disabled regardless of the checkbox.
    ''' </summary>
    Private Sub RadioButton_コードデータ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_コードランド.CheckedChanged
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
#End Region
#Region "2015/02/01 CALL別1000単位_追加"
    ''' <summary>
    ''' Enables or disables the duplicate checkbox, the combo box, the numeric field and both of its
    ''' labels as one group with the radio button.
    ''' </summary>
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
#End Region
#Region "2015/02/08 CALL別1000単位_追加2"
    Private Sub NumericUpDown_CALL別1000単位_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_CALL別1000単位.ValueChanged
        ' Shows the end of the chosen unit's range. A value of 3 gives "000 - $3FFF".
        Label_CALL別1000単位_2.Text = "000 - $" & Hex(NumericUpDown_CALL別1000単位.Value) & "FFF"
    End Sub
#End Region
#Region "2015/02/21 コードランド_追加2"
    ''' <summary>
    ''' Setting the other checkbox raises its CheckedChanged handler, which writes back a value this
    ''' box already has. Since CheckedChanged fires only on a change, the exchange stops there, and
    ''' exactly one of the pair ends up checked.
    ''' </summary>
    Private Sub CheckBox_コードデータ_ALL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_コードランド_ALL.CheckedChanged
        If CheckBox_コードランド_ALL.Checked Then
            CheckBox_コードランド_1000h.Checked = False
            Label1_コードランド_1000h.Enabled = False
            NumericUpDown_コードランド_1000h.Enabled = False
            Label2_コードランド_1000h.Enabled = False
        Else
            CheckBox_コードランド_1000h.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Unchecking this box re-checks ALL, whose handler disables the window controls. Checking it
    ''' enables them so a window number can be chosen.
    ''' </summary>
    Private Sub CheckBox_コードデータ_1000h_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_コードランド_1000h.CheckedChanged
        If CheckBox_コードランド_1000h.Checked Then
            CheckBox_コードランド_ALL.Checked = False
            Label1_コードランド_1000h.Enabled = True
            NumericUpDown_コードランド_1000h.Enabled = True
            Label2_コードランド_1000h.Enabled = True
        Else
            CheckBox_コードランド_ALL.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same label format as the CALL unit field. A window value of 3 reads "000 - $3FFF",
    ''' matching the 0x3000–0x3FFF range searched.
    ''' </summary>
    Private Sub NumericUpDown_コードデータ_1000h_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown_コードランド_1000h.ValueChanged
        Label2_コードランド_1000h.Text = "000 - $" & Hex(NumericUpDown_コードランド_1000h.Value) & "FFF"
    End Sub
#End Region

End Class
