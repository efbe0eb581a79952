' Resets, fills and re-enables the six disassembly tabs, each covering one 8K window: $4000,
' $6000, $8000, $A000, $C000 and $E000. Button_アセンブラ表示_Click can first reload the ROM bytes from
' FullFileName, falling back to the in-memory copy. It then calls 逆アセ_リスト1 through 逆アセ_リスト6 in
' order, and each one does work only when its checkbox is checked. Each pass writes the shared
' fields list, 開始アドレス, タブ_開始アドレス, バンクNo and ROMアドレス, which タブ設定_リストN and 逆アセ開始 read, so the next
' pass overwrites them. タブ設定_リストN copies the values into per-list slots and clears the tab;
' タブ設定2_リストN enables its controls once the listing is filled.
Option Explicit On
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts list 2's tab back into its pre-disassembly state: every marking, bookmark and
    ''' address-jump control is disabled, and the bookmark entries, listing rows and jump text are
    ''' emptied.
    ''' </summary>
    Public Sub クリア読込時_アセンブル2()

        RadioButton_リスト2_マーキング1.Enabled = False
        RadioButton_リスト2_マーキング2.Enabled = False
        ' Marking 1 is selected while the pair is disabled, so the radio pair has a known choice
        ' when タブ設定2_リスト2 enables it again.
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
        ' The dashes are placeholder text until a list-to-list link is set.
        Label_リストからリスト2.Text = "リスト-(----) → ----"
        TextBox_リスト2_アドレスジャンプ.Text = ""
    End Sub

    ''' <summary>
    ''' Same reset as クリア読込時_アセンブル2, control for control, for list 3.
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
        ListView_リスト3_アセンブラ表示.Items.Clear()
        Label_リストからリスト3.Text = "リスト-(----) → ----"
        TextBox_リスト3_アドレスジャンプ.Text = ""
    End Sub

    ''' <summary>
    ''' Same reset for list 4.
    ''' </summary>
    Public Sub クリア読込時_アセンブル4()

        RadioButton_リスト4_マーキング1.Enabled = False
        RadioButton_リスト4_マーキング2.Enabled = False
        RadioButton_リスト4_マーキング1.Checked = True
        TextBox_リスト4_マーキング1.Enabled = False
        TextBox_リスト4_マーキング2.Enabled = False
        Button_リスト4_マーキング戻る1.Enabled = False
        Button_リスト4_マーキング戻る2.Enabled = False
        Buttonリスト4_マーキングクリア1.Enabled = False
        Buttonリスト4_マーキングクリア2.Enabled = False
        TextBox_BM4.Text = ""
        TextBox_BM4.Enabled = False
        Button_TCL_BM4.Enabled = False
        Button_BM4.Enabled = False
        ComboBox_BM4.Items.Clear()
        ComboBox_BM4.Enabled = False
        Button_CL_BM4.Enabled = False
        Button_JP_BM4.Enabled = False
        Label_リストからリスト4.Enabled = False
        Label_リスト4_アドレスジャンプ.Enabled = False
        TextBox_リスト4_アドレスジャンプ.Enabled = False
        Button_リスト4_アドレスクリア.Enabled = False
        Button_リスト4_アドレスジャンプ.Enabled = False
        ListView_リスト4_アセンブラ表示.Items.Clear()
        Label_リストからリスト4.Text = "リスト-(----) → ----"
        TextBox_リスト4_アドレスジャンプ.Text = ""
    End Sub

    ''' <summary>
    ''' Same reset for list 5.
    ''' </summary>
    Public Sub クリア読込時_アセンブル5()

        RadioButton_リスト5_マーキング1.Enabled = False
        RadioButton_リスト5_マーキング2.Enabled = False
        RadioButton_リスト5_マーキング1.Checked = True
        TextBox_リスト5_マーキング1.Enabled = False
        TextBox_リスト5_マーキング2.Enabled = False
        Button_リスト5_マーキング戻る1.Enabled = False
        Button_リスト5_マーキング戻る2.Enabled = False
        Buttonリスト5_マーキングクリア1.Enabled = False
        Buttonリスト5_マーキングクリア2.Enabled = False
        TextBox_BM5.Text = ""
        TextBox_BM5.Enabled = False
        Button_TCL_BM5.Enabled = False
        Button_BM5.Enabled = False
        ComboBox_BM5.Items.Clear()
        ComboBox_BM5.Enabled = False
        Button_CL_BM5.Enabled = False
        Button_JP_BM5.Enabled = False
        Label_リストからリスト5.Enabled = False
        Label_リスト5_アドレスジャンプ.Enabled = False
        TextBox_リスト5_アドレスジャンプ.Enabled = False
        Button_リスト5_アドレスクリア.Enabled = False
        Button_リスト5_アドレスジャンプ.Enabled = False
        ListView_リスト5_アセンブラ表示.Items.Clear()
        Label_リストからリスト5.Text = "リスト-(----) → ----"
        TextBox_リスト5_アドレスジャンプ.Text = ""
    End Sub

    ''' <summary>
    ''' Same reset for list 6.
    ''' </summary>
    Public Sub クリア読込時_アセンブル6()

        RadioButton_リスト6_マーキング1.Enabled = False
        RadioButton_リスト6_マーキング2.Enabled = False
        RadioButton_リスト6_マーキング1.Checked = True
        TextBox_リスト6_マーキング1.Enabled = False
        TextBox_リスト6_マーキング2.Enabled = False
        Button_リスト6_マーキング戻る1.Enabled = False
        Button_リスト6_マーキング戻る2.Enabled = False
        Buttonリスト6_マーキングクリア1.Enabled = False
        Buttonリスト6_マーキングクリア2.Enabled = False
        TextBox_BM6.Text = ""
        TextBox_BM6.Enabled = False
        Button_TCL_BM6.Enabled = False
        Button_BM6.Enabled = False
        ComboBox_BM6.Items.Clear()
        ComboBox_BM6.Enabled = False
        Button_CL_BM6.Enabled = False
        Button_JP_BM6.Enabled = False
        Label_リストからリスト6.Enabled = False
        Label_リスト6_アドレスジャンプ.Enabled = False
        TextBox_リスト6_アドレスジャンプ.Enabled = False
        Button_リスト6_アドレスクリア.Enabled = False
        Button_リスト6_アドレスジャンプ.Enabled = False
        ListView_リスト6_アセンブラ表示.Items.Clear()
        Label_リストからリスト6.Text = "リスト-(----) → ----"
        TextBox_リスト6_アドレスジャンプ.Text = ""
    End Sub

    ''' <summary>
    ''' Empties list 1's marking-1 text box and sets M_C11 to 0. In the M_C names the first digit is
    ''' the list and the second is the marking slot, and every クリア_メモリ routine below follows this
    ''' pattern.
    ''' </summary>
    Public Sub クリア_メモリ11()

        TextBox_リスト1_マーキング1.Text = ""
        M_C11 = 0
    End Sub

    ''' <summary>
    ''' Same for list 1, marking 2, paired with M_C12.
    ''' </summary>
    Public Sub クリア_メモリ12()

        TextBox_リスト1_マーキング2.Text = ""
        M_C12 = 0
    End Sub

    ''' <summary>
    ''' List 2, marking 1, paired with M_C21.
    ''' </summary>
    Public Sub クリア_メモリ21()

        TextBox_リスト2_マーキング1.Text = ""
        M_C21 = 0
    End Sub

    ''' <summary>
    ''' List 2, marking 2, paired with M_C22.
    ''' </summary>
    Public Sub クリア_メモリ22()

        TextBox_リスト2_マーキング2.Text = ""
        M_C22 = 0
    End Sub

    ''' <summary>
    ''' List 3, marking 1, paired with M_C31.
    ''' </summary>
    Public Sub クリア_メモリ31()

        TextBox_リスト3_マーキング1.Text = ""
        M_C31 = 0
    End Sub

    ''' <summary>
    ''' List 3, marking 2, paired with M_C32.
    ''' </summary>
    Public Sub クリア_メモリ32()

        TextBox_リスト3_マーキング2.Text = ""
        M_C32 = 0
    End Sub

    ''' <summary>
    ''' List 4, marking 1, paired with M_C41.
    ''' </summary>
    Public Sub クリア_メモリ41()

        TextBox_リスト4_マーキング1.Text = ""
        M_C41 = 0
    End Sub

    ''' <summary>
    ''' List 4, marking 2, paired with M_C42.
    ''' </summary>
    Public Sub クリア_メモリ42()

        TextBox_リスト4_マーキング2.Text = ""
        M_C42 = 0
    End Sub

    ''' <summary>
    ''' List 5, marking 1, paired with M_C51.
    ''' </summary>
    Public Sub クリア_メモリ51()

        TextBox_リスト5_マーキング1.Text = ""
        M_C51 = 0
    End Sub

    ''' <summary>
    ''' List 5, marking 2, paired with M_C52.
    ''' </summary>
    Public Sub クリア_メモリ52()

        TextBox_リスト5_マーキング2.Text = ""
        M_C52 = 0
    End Sub

    ''' <summary>
    ''' List 6, marking 1, paired with M_C61.
    ''' </summary>
    Public Sub クリア_メモリ61()

        TextBox_リスト6_マーキング1.Text = ""
        M_C61 = 0
    End Sub

    ''' <summary>
    ''' List 6, marking 2, paired with M_C62.
    ''' </summary>
    Public Sub クリア_メモリ62()

        TextBox_リスト6_マーキング2.Text = ""
        M_C62 = 0
    End Sub

    ''' <summary>
    ''' Always empties the ROM address search results, unlike 検索毎クリア, which depends on a checkbox.
    ''' </summary>
    Public Sub クリア_ROM検索()

        ListView_ROMアドレス検索.Items.Clear()

    End Sub

    ''' <summary>
    ''' Puts the form into a no-file state. The assembler and ROM search groups are disabled, the
    ''' vector labels and file name are reset, and the menu item is disabled; オールクリア then runs last.
    ''' </summary>
    Public Sub エラー用クリア()

        GroupBox_アセンブラ.Enabled = False
        GroupBox_ROM検索.Enabled = False
        ' All five vector labels get "$----" placeholders, so no address from an earlier file
        ' stays visible.
        LinkLabel_IRQ2.Text = "IRQ2/BRK:$----"
        LinkLabel_IRQ1.Text = "IRQ1:$----"
        LinkLabel_TIRQ.Text = "TIRQ:$----"
        LinkLabel_NMI.Text = "NMI:$----"
        LinkLabel_RST.Text = "RST:$----"
        MenuItem_メモリマップ推測.Enabled = False
        TextBox_ファイル名.Text = ""
        オールクリア()

    End Sub

    ''' <summary>
    ''' Clears the search results only when CheckBox_検索毎にクリア is ticked; otherwise the existing rows
    ''' are left in place.
    ''' </summary>
    Public Sub 検索毎クリア()

        If CheckBox_検索毎にクリア.Checked = True Then
            ListView_ROMアドレス検索.Items.Clear()

        End If
    End Sub

    ''' <summary>
    ''' Optionally reloads the ROM from file, then disassembles every checked window and finally
    ''' shows the first checked tab. A failure anywhere in that sequence ends in the ERR20 message.
    ''' </summary>
    Private Sub Button_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示.Click
        Try
            ' With file reading on, ArDataPCE is refilled from FullFileName so the listing follows
            ' the file's current bytes.
            If My.Settings.ファイル読込設定 = True Then
                If System.IO.File.Exists(FullFileName) = True Then
                    ' Clone keeps the current bytes before ArDataPCE is cut to one element and
                    ' ファイル読込 refills it. The copy serves both as the size reference and as the
                    ' data to restore.
                    Dim R_size() As Byte = ArDataPCE.Clone  'ファイルサイズ比較用
                    Dim R_int As Integer = R_size.Length
                    ReDim ArDataPCE(0)
                    ファイル読込()
                    ' Only the length is compared: a file of the same size counts as reloaded,
                    ' while any other size puts the old bytes back.
                    If R_int <> ArDataPCE.Length Then
                        '変更されていた
                        MsgBox("ファイルサイズが変更されました。" & ControlChars.NewLine & _
                               "ファイルから読み込むことができません。" & ControlChars.NewLine & _
                               "メモリから読込みます。" & ControlChars.NewLine & _
                               "また「読込み設定」も変更します。", MsgBoxStyle.Exclamation, "サイズ変更")
                        ' After restoring the saved bytes, the setting is switched off and
                        ' RB_mem_R on the ファイル form is checked. Later clicks then read from memory
                        ' without retrying the file.
                        ReDim ArDataPCE(0)
                        ArDataPCE = R_size.Clone
                        My.Settings.ファイル読込設定 = False
                        ファイル.RB_mem_R.Checked = True
                    End If
                Else
                    ' With no file, ArDataPCE is never touched, so the in-memory copy is
                    ' disassembled and the setting is switched to memory in the same way.
                    MsgBox(FullFileName & ControlChars.NewLine & ControlChars.NewLine & _
                           "ファイルがありません。" & ControlChars.NewLine & _
                           "メモリから読込みます。" & ControlChars.NewLine & _
                           "また「読込み設定」も変更します。", MsgBoxStyle.Exclamation, "ファイル")

                    My.Settings.ファイル読込設定 = False
                    ファイル.RB_mem_R.Checked = True
                End If
            End If
            逆アセ_リスト1_8K_4000()
            逆アセ_リスト2_8K_6000()
            逆アセ_リスト3_8K_8000()
            逆アセ_リスト4_8K_A000()
            逆アセ_リスト5_8K_C000()
            逆アセ_リスト6_8K_E000()
            タブ優先表示()

            ' Reached only after all six disassembly calls and タブ優先表示 return without an exception.
            ' With AutoCheck on, clicking a checkbox toggles it.
            CkBox_リスト1.AutoCheck = True
            CkBox_リスト2.AutoCheck = True
            CkBox_リスト3.AutoCheck = True
            CkBox_リスト4.AutoCheck = True
            CkBox_リスト5.AutoCheck = True
            CkBox_リスト6.AutoCheck = True

            ' Saving is enabled even when no list was checked, since nothing above depends on a
            ' checkbox being set.
            MenuItem_保存.Enabled = True
        Catch ex As Exception
            ' Any exception from the reload or from a disassembly pass ends here. Lists finished
            ' before the failure keep their rows, and saving stays as it was.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Each disassembly pass switches SelectedIndex to its own tab, leaving the last checked one
    ''' shown. This shows the lowest-numbered checked list instead, where the tab index is the list
    ''' number minus one; with none checked the selection is unchanged.
    ''' </summary>
    Public Sub タブ優先表示()
        If CkBox_リスト1.Checked = True Then
            TabControl1.SelectedIndex = 0
        ElseIf CkBox_リスト2.Checked = True Then
            TabControl1.SelectedIndex = 1
        ElseIf CkBox_リスト3.Checked = True Then
            TabControl1.SelectedIndex = 2
        ElseIf CkBox_リスト4.Checked = True Then
            TabControl1.SelectedIndex = 3
        ElseIf CkBox_リスト5.Checked = True Then
            TabControl1.SelectedIndex = 4
        ElseIf CkBox_リスト6.Checked = True Then
            TabControl1.SelectedIndex = 5
        End If
    End Sub

    ''' <summary>
    ''' Disassembles $4000–$5FFF into list 1. タブ設定_リスト1 must run before 逆アセ開始 because it clears the
    ''' view and sets the per-list slots, and タブ設定2 runs after it. レングス_リスト別(0) becomes 8192, and
    ''' 逆アセ開始 receives the last offset 8191 and the last ROM address, e.g. ROMアドレス 73728 gives
    ''' 81919.
    ''' </summary>
    Public Sub 逆アセ_リスト1_8K_4000()

        If CkBox_リスト1.Checked = True Then
            list = ListView_リスト1_アセンブラ表示

            開始アドレス = 16384
            タブ_開始アドレス = "4000"
            ' The selected item is read by position: characters 0–2 give バンクNo, character 3 is
            ' skipped, and characters 4–9 are six hex digits. For example, "…012000" gives 73728.
            ' No selection or an item shorter than ten characters throws, which the click handler
            ' catches.
            Dim tN As String = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(0, 3)
            Dim tR As String = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(4, 6)
            バンクNo = tN
            ' Convert.ToInt32 with base 16 throws a FormatException if tR holds any non-hex
            ' character.
            ROMアドレス = Convert.ToInt32(tR, 16)
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()
            レングス_リスト別(0) = 8191 + 1
            逆アセ開始(8191, ROMアドレス + 8191)
            タブ設定2_リスト1()

        End If
    End Sub

    ''' <summary>
    ''' Same sequence for $6000–$7FFF into list 2, using tab index 1 and per-list slot 1; 24576 is
    ''' $6000.
    ''' </summary>
    Public Sub 逆アセ_リスト2_8K_6000()

        If CkBox_リスト2.Checked = True Then
            list = ListView_リスト2_アセンブラ表示

            開始アドレス = 24576
            タブ_開始アドレス = "6000"
            Dim tN As String = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(0, 3)
            Dim tR As String = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(4, 6)
            バンクNo = tN
            ROMアドレス = Convert.ToInt32(tR, 16)
            TabControl1.SelectedIndex = 1
            タブ設定_リスト2()
            レングス_リスト別(1) = 8191 + 1
            逆アセ開始(8191, ROMアドレス + 8191)
            タブ設定2_リスト2()

        End If
    End Sub

    ''' <summary>
    ''' Same sequence for $8000–$9FFF into list 3, using tab index 2 and slot 2; 32768 is $8000.
    ''' </summary>
    Public Sub 逆アセ_リスト3_8K_8000()

        If CkBox_リスト3.Checked = True Then
            list = ListView_リスト3_アセンブラ表示

            開始アドレス = 32768
            タブ_開始アドレス = "8000"
            Dim tN As String = CmbBox_リスト3_ROM範囲.SelectedItem.Substring(0, 3)
            Dim tR As String = CmbBox_リスト3_ROM範囲.SelectedItem.Substring(4, 6)
            バンクNo = tN
            ROMアドレス = Convert.ToInt32(tR, 16)
            TabControl1.SelectedIndex = 2
            タブ設定_リスト3()
            レングス_リスト別(2) = 8191 + 1
            逆アセ開始(8191, ROMアドレス + 8191)
            タブ設定2_リスト3()

        End If
    End Sub

    ''' <summary>
    ''' Same sequence for $A000–$BFFF into list 4, using tab index 3 and slot 3; 40960 is $A000.
    ''' </summary>
    Public Sub 逆アセ_リスト4_8K_A000()

        If CkBox_リスト4.Checked = True Then
            list = ListView_リスト4_アセンブラ表示

            開始アドレス = 40960
            タブ_開始アドレス = "A000"
            Dim tN As String = CmbBox_リスト4_ROM範囲.SelectedItem.Substring(0, 3)
            Dim tR As String = CmbBox_リスト4_ROM範囲.SelectedItem.Substring(4, 6)
            バンクNo = tN
            ROMアドレス = Convert.ToInt32(tR, 16)
            TabControl1.SelectedIndex = 3
            タブ設定_リスト4()
            レングス_リスト別(3) = 8191 + 1
            逆アセ開始(8191, ROMアドレス + 8191)
            タブ設定2_リスト4()

        End If
    End Sub

    ''' <summary>
    ''' Same sequence for $C000–$DFFF into list 5, using tab index 4 and slot 4; 49152 is $C000.
    ''' </summary>
    Public Sub 逆アセ_リスト5_8K_C000()

        If CkBox_リスト5.Checked = True Then
            list = ListView_リスト5_アセンブラ表示

            開始アドレス = 49152
            タブ_開始アドレス = "C000"
            Dim tN As String = CmbBox_リスト5_ROM範囲.SelectedItem.Substring(0, 3)
            Dim tR As String = CmbBox_リスト5_ROM範囲.SelectedItem.Substring(4, 6)
            バンクNo = tN
            ROMアドレス = Convert.ToInt32(tR, 16)
            TabControl1.SelectedIndex = 4
            タブ設定_リスト5()
            レングス_リスト別(4) = 8191 + 1
            逆アセ開始(8191, ROMアドレス + 8191)
            タブ設定2_リスト5()

        End If
    End Sub

    ''' <summary>
    ''' Same sequence for $E000–$FFFF into list 6, using tab index 5 and slot 5; 57344 is $E000, so
    ''' the window ends at 65535.
    ''' </summary>
    Public Sub 逆アセ_リスト6_8K_E000()

        If CkBox_リスト6.Checked = True Then
            list = ListView_リスト6_アセンブラ表示

            開始アドレス = 57344
            タブ_開始アドレス = "E000"
            Dim tN As String = CmbBox_リスト6_ROM範囲.SelectedItem.Substring(0, 3)
            Dim tR As String = CmbBox_リスト6_ROM範囲.SelectedItem.Substring(4, 6)
            バンクNo = tN
            ROMアドレス = Convert.ToInt32(tR, 16)
            TabControl1.SelectedIndex = 5
            タブ設定_リスト6()
            レングス_リスト別(5) = 8191 + 1
            逆アセ開始(8191, ROMアドレス + 8191)
            タブ設定2_リスト6()

        End If
    End Sub

    ''' <summary>
    ''' Shows the bank and ROM address on list 1's tab. It copies the shared start and ROM addresses
    ''' into slot 0, where they survive the next pass overwriting the shared fields.
    ''' </summary>
    Public Sub タブ設定_リスト1()

        Label_リスト1_bank.Text = "B:" & バンクNo
        ' Hex drops leading zeros, so PadLeft restores six digits: 73728 shows as "ROM:012000".
        Label_リスト1_rom.Text = "ROM:" & Hex(ROMアドレス).PadLeft(6, "0"c)
        開始アドレス_リスト別(0) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(0) = ROMアドレス
        大文字小文字(0)
        ' ReDim without Preserve discards list 1's old marker addresses and gives fresh, zeroed
        ' arrays of 100 rows by 2 columns (0–99, 0–1).
        ReDim M_ADD11(99, 1)
        ReDim M_ADD12(99, 1)

        クリア読込時_アセンブル1()
        ' list is set to list 1's view again last, so 逆アセ開始 writes there whatever the calls above
        ' left in list.
        list = ListView_リスト1_アセンブラ表示
    End Sub

    ''' <summary>
    ''' Same setup for list 2, using slot 1 and the M_ADD21 and M_ADD22 arrays.
    ''' </summary>
    Public Sub タブ設定_リスト2()

        Label_リスト2_bank.Text = "B:" & バンクNo
        Label_リスト2_rom.Text = "ROM:" & Hex(ROMアドレス).PadLeft(6, "0"c)
        開始アドレス_リスト別(1) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(1) = ROMアドレス
        大文字小文字(1)
        ReDim M_ADD21(99, 1)
        ReDim M_ADD22(99, 1)

        クリア読込時_アセンブル2()
        list = ListView_リスト2_アセンブラ表示
    End Sub

    ''' <summary>
    ''' Same setup for list 3, using slot 2 and the M_ADD31 and M_ADD32 arrays.
    ''' </summary>
    Public Sub タブ設定_リスト3()

        Label_リスト3_bank.Text = "B:" & バンクNo
        Label_リスト3_rom.Text = "ROM:" & Hex(ROMアドレス).PadLeft(6, "0"c)
        開始アドレス_リスト別(2) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(2) = ROMアドレス
        大文字小文字(2)
        ReDim M_ADD31(99, 1)
        ReDim M_ADD32(99, 1)

        クリア読込時_アセンブル3()
        list = ListView_リスト3_アセンブラ表示
    End Sub

    ''' <summary>
    ''' Same setup for list 4, using slot 3 and the M_ADD41 and M_ADD42 arrays.
    ''' </summary>
    Public Sub タブ設定_リスト4()

        Label_リスト4_bank.Text = "B:" & バンクNo
        Label_リスト4_rom.Text = "ROM:" & Hex(ROMアドレス).PadLeft(6, "0"c)
        開始アドレス_リスト別(3) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(3) = ROMアドレス

        大文字小文字(3)
        ReDim M_ADD41(99, 1)
        ReDim M_ADD42(99, 1)

        クリア読込時_アセンブル4()
        list = ListView_リスト4_アセンブラ表示
    End Sub

    ''' <summary>
    ''' Same setup for list 5, using slot 4 and the M_ADD51 and M_ADD52 arrays.
    ''' </summary>
    Public Sub タブ設定_リスト5()

        Label_リスト5_bank.Text = "B:" & バンクNo
        Label_リスト5_rom.Text = "ROM:" & Hex(ROMアドレス).PadLeft(6, "0"c)
        開始アドレス_リスト別(4) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(4) = ROMアドレス
        大文字小文字(4)
        ReDim M_ADD51(99, 1)
        ReDim M_ADD52(99, 1)

        クリア読込時_アセンブル5()
        list = ListView_リスト5_アセンブラ表示
    End Sub

    ''' <summary>
    ''' Same setup for list 6, using slot 5 and the M_ADD61 and M_ADD62 arrays.
    ''' </summary>
    Public Sub タブ設定_リスト6()

        Label_リスト6_bank.Text = "B:" & バンクNo
        Label_リスト6_rom.Text = "ROM:" & Hex(ROMアドレス).PadLeft(6, "0"c)
        開始アドレス_リスト別(5) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(5) = ROMアドレス
        大文字小文字(5)
        ReDim M_ADD61(99, 1)
        ReDim M_ADD62(99, 1)

        クリア読込時_アセンブル6()
        list = ListView_リスト6_アセンブラ表示
    End Sub

    ''' <summary>
    ''' Enables list 1's marking, bookmark and address-jump controls once its listing is filled.
    ''' Only Enabled changes, so texts and selections stay as the clear step left them.
    ''' </summary>
    Public Sub タブ設定2_リスト1()
        'lst1
        RadioButton_リスト1_マーキング1.Enabled = True
        RadioButton_リスト1_マーキング2.Enabled = True

        TextBox_リスト1_マーキング1.Enabled = True
        TextBox_リスト1_マーキング2.Enabled = True
        Button_リスト1_マーキング戻る1.Enabled = True
        Button_リスト1_マーキング戻る2.Enabled = True
        Buttonリスト1_マーキングクリア1.Enabled = True
        Buttonリスト1_マーキングクリア2.Enabled = True
        'lst1
        TextBox_BM1.Enabled = True
        Button_TCL_BM1.Enabled = True
        Button_BM1.Enabled = True
        ComboBox_BM1.Enabled = True
        Button_CL_BM1.Enabled = True
        Button_JP_BM1.Enabled = True
        'lst1
        Label_リストからリスト1.Enabled = True
        Label_リスト1_アドレスジャンプ.Enabled = True
        TextBox_リスト1_アドレスジャンプ.Enabled = True
        Button_リスト1_アドレスクリア.Enabled = True
        Button_リスト1_アドレスジャンプ.Enabled = True
    End Sub

    ''' <summary>
    ''' Same for list 2; marking 1 stays selected because クリア読込時_アセンブル2 checked it.
    ''' </summary>
    Public Sub タブ設定2_リスト2()

        RadioButton_リスト2_マーキング1.Enabled = True
        RadioButton_リスト2_マーキング2.Enabled = True

        TextBox_リスト2_マーキング1.Enabled = True
        TextBox_リスト2_マーキング2.Enabled = True
        Button_リスト2_マーキング戻る1.Enabled = True
        Button_リスト2_マーキング戻る2.Enabled = True
        Buttonリスト2_マーキングクリア1.Enabled = True
        Buttonリスト2_マーキングクリア2.Enabled = True

        TextBox_BM2.Enabled = True
        Button_TCL_BM2.Enabled = True
        Button_BM2.Enabled = True
        ComboBox_BM2.Enabled = True
        Button_CL_BM2.Enabled = True
        Button_JP_BM2.Enabled = True

        Label_リストからリスト2.Enabled = True
        Label_リスト2_アドレスジャンプ.Enabled = True
        TextBox_リスト2_アドレスジャンプ.Enabled = True
        Button_リスト2_アドレスクリア.Enabled = True
        Button_リスト2_アドレスジャンプ.Enabled = True
    End Sub

    ''' <summary>
    ''' Same for list 3.
    ''' </summary>
    Public Sub タブ設定2_リスト3()

        RadioButton_リスト3_マーキング1.Enabled = True
        RadioButton_リスト3_マーキング2.Enabled = True

        TextBox_リスト3_マーキング1.Enabled = True
        TextBox_リスト3_マーキング2.Enabled = True
        Button_リスト3_マーキング戻る1.Enabled = True
        Button_リスト3_マーキング戻る2.Enabled = True
        Buttonリスト3_マーキングクリア1.Enabled = True
        Buttonリスト3_マーキングクリア2.Enabled = True

        TextBox_BM3.Enabled = True
        Button_TCL_BM3.Enabled = True
        Button_BM3.Enabled = True
        ComboBox_BM3.Enabled = True
        Button_CL_BM3.Enabled = True
        Button_JP_BM3.Enabled = True

        Label_リストからリスト3.Enabled = True
        Label_リスト3_アドレスジャンプ.Enabled = True
        TextBox_リスト3_アドレスジャンプ.Enabled = True
        Button_リスト3_アドレスクリア.Enabled = True
        Button_リスト3_アドレスジャンプ.Enabled = True

    End Sub


    ''' <summary>
    ''' Same for list 4.
    ''' </summary>
    Public Sub タブ設定2_リスト4()

        RadioButton_リスト4_マーキング1.Enabled = True
        RadioButton_リスト4_マーキング2.Enabled = True

        TextBox_リスト4_マーキング1.Enabled = True
        TextBox_リスト4_マーキング2.Enabled = True
        Button_リスト4_マーキング戻る1.Enabled = True
        Button_リスト4_マーキング戻る2.Enabled = True
        Buttonリスト4_マーキングクリア1.Enabled = True
        Buttonリスト4_マーキングクリア2.Enabled = True

        TextBox_BM4.Enabled = True
        Button_TCL_BM4.Enabled = True
        Button_BM4.Enabled = True
        ComboBox_BM4.Enabled = True
        Button_CL_BM4.Enabled = True
        Button_JP_BM4.Enabled = True

        Label_リストからリスト4.Enabled = True
        Label_リスト4_アドレスジャンプ.Enabled = True
        TextBox_リスト4_アドレスジャンプ.Enabled = True
        Button_リスト4_アドレスクリア.Enabled = True
        Button_リスト4_アドレスジャンプ.Enabled = True

    End Sub

    ''' <summary>
    ''' Same for list 5.
    ''' </summary>
    Public Sub タブ設定2_リスト5()


        RadioButton_リスト5_マーキング1.Enabled = True
        RadioButton_リスト5_マーキング2.Enabled = True

        TextBox_リスト5_マーキング1.Enabled = True
        TextBox_リスト5_マーキング2.Enabled = True
        Button_リスト5_マーキング戻る1.Enabled = True
        Button_リスト5_マーキング戻る2.Enabled = True
        Buttonリスト5_マーキングクリア1.Enabled = True
        Buttonリスト5_マーキングクリア2.Enabled = True

        TextBox_BM5.Enabled = True
        Button_TCL_BM5.Enabled = True
        Button_BM5.Enabled = True
        ComboBox_BM5.Enabled = True
        Button_CL_BM5.Enabled = True
        Button_JP_BM5.Enabled = True

        Label_リストからリスト5.Enabled = True
        Label_リスト5_アドレスジャンプ.Enabled = True
        TextBox_リスト5_アドレスジャンプ.Enabled = True
        Button_リスト5_アドレスクリア.Enabled = True
        Button_リスト5_アドレスジャンプ.Enabled = True

    End Sub
End Class
