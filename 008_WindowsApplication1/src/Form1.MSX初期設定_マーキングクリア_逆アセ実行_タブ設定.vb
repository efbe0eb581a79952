' Reads address fields from the loaded image's header, clears marking and search state, and runs
' disassembly into up to four list tabs. The click handler can first reload the data from disk,
' then picks one or four per-list routines based on ROM_Type and, for type 48, the bank-type
' combo. Each routine fills shared form fields (list, 開始アドレス, タブ_開始アドレス, タブ_終了アドレス, バンクNo,
' ROMアドレス). It then calls タブ設定_リストN, which copies those fields into that list's label and per-list
' arrays, then 逆アセ開始, then タブ設定2_リストN, which re-enables that list's controls. The shared fields
' are overwritten by each routine, so the lists are handled strictly one after another.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "PC-Engineクリア"

    ''' <summary>
    ''' Returns the form to its "nothing loaded" state after an error: disables the assembler group,
    ''' GroupBox3 and the memory-map menu item, resets the four header address labels, empties the
    ''' file name, then calls クリア for the remaining reset.
    ''' </summary>
    Sub エラー用クリア()
        GroupBox3.Enabled = False
        GroupBox_アセンブラ.Enabled = False
        MenuItem_メモリパップ推測.Enabled = False
        ' "$----" is the same placeholder MSX初期設定 shows when the header is not recognised.
        LinkLabel_INI.Text = "INI:$----"
        LinkLabel_STA.Text = "STA:$----"
        LinkLabel_DEV.Text = "DEV:$----"
        LinkLabel_TXT.Text = "TXT:$----"
        TextBox_ファイル名.Text = ""
        クリア()
    End Sub

    ''' <summary>
    ''' Fills the four header labels from ArDataPCE. Each address is a 16-bit value stored low byte
    ''' first, shown as four hex digits. Example: bytes 2 and 3 holding &amp;H10 and &amp;H40 give
    ''' "INI:$4010". Any field that cannot be read shows "----".
    ''' </summary>
    Sub MSX初期設定()
        Dim INI_P As String
        Dim STA_R As String
        Dim DEVICE As String
        Dim TEXT_P As String
        ' The header is only accepted when byte 0 is &H41 and byte 1 is &H42. Otherwise all four
        ' fields stay "----".
        If ArDataPCE(0) = &H41 AndAlso ArDataPCE(1) = &H42 Then
            ' STA, DEV and TXT are only shown when bytes 10 to 13 are all zero. INI is read
            ' regardless once the first two bytes match.
            If ArDataPCE(10) = 0 AndAlso ArDataPCE(11) = 0 AndAlso ArDataPCE(12) = 0 AndAlso ArDataPCE(13) = 0 Then
                ' The higher index comes first because it holds the high byte. PadLeft keeps
                ' single-digit bytes two wide, so &H5 and &H0 give "0500" rather than "50".
                STA_R = Hex(ArDataPCE(5)).PadLeft(2, CChar("0")) + Hex(ArDataPCE(4)).PadLeft(2, CChar("0"))
                DEVICE = Hex(ArDataPCE(7)).PadLeft(2, CChar("0")) + Hex(ArDataPCE(6)).PadLeft(2, CChar("0"))
                TEXT_P = Hex(ArDataPCE(9)).PadLeft(2, CChar("0")) + Hex(ArDataPCE(8)).PadLeft(2, CChar("0"))
            Else
                STA_R = "----"
                DEVICE = "----"
                TEXT_P = "----"
            End If
            ' Uses the same byte order as the fields above: byte 3 is the high byte and byte 2 the
            ' low byte.
            INI_P = Hex(ArDataPCE(3)).PadLeft(2, CChar("0")) + Hex(ArDataPCE(2)).PadLeft(2, CChar("0"))
        Else
            INI_P = "----"
            STA_R = "----"
            DEVICE = "----"
            TEXT_P = "----"
        End If
        LinkLabel_INI.Text = "INI:$" + INI_P
        LinkLabel_STA.Text = "STA:$" + STA_R
        LinkLabel_DEV.Text = "DEV:$" + DEVICE
        LinkLabel_TXT.Text = "TXT:$" + TEXT_P
    End Sub

#End Region

#Region "マーキングクリア"

    ''' <summary>
    ''' Resets list 4's marking, bookmark and address-jump controls to disabled and empty. タブ設定_リスト4
    ''' calls it before a new disassembly, and it also blanks list 4 when type 48 uses the 16K bank
    ''' layout. タブ設定2_リスト4 re-enables the same set afterwards.
    ''' </summary>
    Sub クリア読込時_アセンブル4()
        RadioButton_リスト4_マーキング1.Enabled = False
        RadioButton_リスト4_マーキング2.Enabled = False
        ' Radio button 1 is checked while disabled, so marking always restarts on marker 1 after
        ' the next enable.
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
        ' Bookmarks are cleared together with the listing, because they point into the old
        ' disassembly.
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
        ' This placeholder text is shown until a jump between lists fills it in again.
        Label_リストからリスト4.Text = "リスト-(----) → ----"
        TextBox_リスト4_アドレスジャンプ.Text = ""
    End Sub

    ''' <summary>
    ''' Each クリア_メモリNM pair empties marking text box M of list N and zeroes its matching M_C
    ''' counter. The text and the counter are reset together so they stay in step.
    ''' </summary>
    Sub クリア_メモリ11()
        TextBox_リスト1_マーキング1.Text = ""
        M_C11 = 0
    End Sub

    Sub クリア_メモリ12()
        TextBox_リスト1_マーキング2.Text = ""
        M_C12 = 0
    End Sub

    Sub クリア_メモリ21()
        TextBox_リスト2_マーキング1.Text = ""
        M_C21 = 0
    End Sub

    Sub クリア_メモリ22()
        TextBox_リスト2_マーキング2.Text = ""
        M_C22 = 0
    End Sub

    Sub クリア_メモリ31()
        TextBox_リスト3_マーキング1.Text = ""
        M_C31 = 0
    End Sub

    Sub クリア_メモリ32()
        TextBox_リスト3_マーキング2.Text = ""
        M_C32 = 0
    End Sub

    Sub クリア_メモリ41()
        TextBox_リスト4_マーキング1.Text = ""
        M_C41 = 0
    End Sub

    Sub クリア_メモリ42()
        TextBox_リスト4_マーキング2.Text = ""
        M_C42 = 0
    End Sub

    ''' <summary>
    ''' Empties the ROM address search results unconditionally.
    ''' </summary>
    Sub クリア_ROM検索()
        ListView_ROMアドレス検索.Items.Clear()
    End Sub

    ''' <summary>
    ''' Clears the search results only when "clear per search" is checked. Otherwise new results are
    ''' added after the old ones.
    ''' </summary>
    Sub 検索毎クリア()
        If CheckBox_検索毎にクリア.Checked = True Then
            ListView_ROMアドレス検索.Items.Clear()
        End If
    End Sub

#End Region

#Region "逆アセンブル"

#Region "逆アセンブル実行ボタン"

    ''' <summary>
    ''' Runs the disassembly for the current ROM. If file reading is enabled, it first reloads the
    ''' bytes from FullFileName and falls back to the copy in memory if that fails. It then
    ''' dispatches on ROM_Type, selects a tab and enables saving.
    ''' </summary>
    Private Sub Button_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示.Click

        Try

            ' When file reading is enabled, every run re-reads the file, so edits made on disk are
            ' picked up. If the file is missing or has changed size, the setting is switched off
            ' permanently and the radio button on the ファイル form is changed to match.
            If My.Settings.ファイル読込設定 = True Then
                If System.IO.File.Exists(FullFileName) = True Then
                    Dim 読込設定_切り替え_バックアップ As Byte()
                    読込設定_切り替え_バックアップ = ArDataPCE.Clone
                    Dim 読込設定_切り替え_Lng As Integer
                    読込設定_切り替え_Lng = 読込設定_切り替え_バックアップ.Length

                    ' ArDataPCE is shrunk to one element before ファイル読込 refills it. Only the length
                    ' is compared afterwards, so a file of the same size with different contents
                    ' is accepted.
                    ArDataPCE = New Byte(0) {}
                    ファイル読込()

                    'ここで比較

                    If 読込設定_切り替え_Lng <> ArDataPCE.Length Then
                        ' The size differs from the data in memory, for example after the file was
                        ' replaced, so the backup copy is put back and disassembly continues on
                        ' it.
                        MsgBox("ファイルサイズが変更されました。" + vbCrLf + _
                               "ファイルから読み込むことができません。" + vbCrLf + _
                               "メモリから読込みます。" + vbCrLf + _
                               "また「読込み設定」も変更します。", vbExclamation, "サイズ変更")
                        ArDataPCE = New Byte(0) {}
                        ArDataPCE = 読込設定_切り替え_バックアップ.Clone
                        ' Turning the setting off means later runs skip the reload entirely until
                        ' the user chooses file reading again.
                        My.Settings.ファイル読込設定 = False
                        ファイル.RB_mem_R.Checked = True
                    End If
                Else
                    ' The file is gone, so the current memory image is used unchanged and file
                    ' reading is switched off in the same way as for a size change.
                    MsgBox(FullFileName + vbCrLf + vbCrLf + _
                           "ファイルがありません。" + vbCrLf + _
                           "メモリから読込みます。" + vbCrLf + _
                           "また「読込み設定」も変更します。", vbExclamation, "ファイル")
                    My.Settings.ファイル読込設定 = False
                    ファイル.RB_mem_R.Checked = True
                End If
            End If

            ' Types 8, 16, 24 and 32 produce one listing in list 1 (リストタイプ 1). Types 40 and 49
            ' split the area into four 8K lists at 4000, 6000, 8000 and A000 (リストタイプ 2). Any other
            ' value disassembles nothing, but still runs the tab selection and enabling below.
            If ROM_Type = 8 Then

                逆アセ_リスト1_8K()
                リストタイプ = 1

            ElseIf ROM_Type = 16 Then

                逆アセ_リスト1_16K()
                リストタイプ = 1

            ElseIf ROM_Type = 24 Then

                逆アセ_リスト1_24K_4000()
                リストタイプ = 1

            ElseIf ROM_Type = 32 Then

                逆アセ_リスト1_32K_4000()
                リストタイプ = 1

            ElseIf ROM_Type = 40 Then

                逆アセ_リスト1_8K_4000()
                逆アセ_リスト2_8K_6000()
                逆アセ_リスト3_8K_8000()
                逆アセ_リスト4_8K_A000()
                リストタイプ = 2

            ElseIf ROM_Type = 48 Then

                ' Index 0 gives type 48 the same four 8K windows as type 40. Any other index uses
                ' two 16K windows, 4000 in list 1 and 8000 in list 2 (リストタイプ 3).
                If CmbBox_バンクタイプ.SelectedIndex = 0 Then
                    逆アセ_リスト1_8K_4000()
                    逆アセ_リスト2_8K_6000()
                    逆アセ_リスト3_8K_8000()
                    逆アセ_リスト4_8K_A000()
                    リストタイプ = 2
                Else
                    逆アセ_リスト1_16K_4000()
                    逆アセ_リスト2_16K_8000()
                    ' Lists 3 and 4 are unused in the 16K layout, so their labels and tab captions
                    ' get placeholders and their controls are cleared so no old listing stays
                    ' visible.
                    Label_リスト3_B_ROM.Text = "B:-- ROM:-----"
                    Label_リスト4_B_ROM.Text = "B:-- ROM:-----"
                    TabPage_リスト3.Text = " MAP:--------- "
                    TabPage_リスト4.Text = " MAP:--------- "
                    クリア読込時_アセンブル3()
                    クリア読込時_アセンブル4()
                    リストタイプ = 3
                End If

            ElseIf ROM_Type = 49 Then

                逆アセ_リスト1_8K_4000()
                逆アセ_リスト2_8K_6000()
                逆アセ_リスト3_8K_8000()
                逆アセ_リスト4_8K_A000()
                リストタイプ = 2

            End If

            タブ優先表示()

            ' Setting AutoCheck lets the user toggle each list checkbox by clicking it again.
            CkBox_リスト1.AutoCheck = True
            CkBox_リスト2.AutoCheck = True
            CkBox_リスト3.AutoCheck = True
            CkBox_リスト4.AutoCheck = True

            ' Saving is enabled only after a run has reached this point without an exception.
            MenuItem_保存.Enabled = True

        Catch ex As Exception
            ' Any exception from this handler or the routines it calls lands here, such as a
            ' non-hex combo value in Convert.ToInt32 or a ROM combo item shorter than eight
            ' characters. The steps after the failing call are skipped.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", vbCritical, "エラー")
        End Try

    End Sub

#End Region

#Region "逆アセンブルタブ優先表示"

    ''' <summary>
    ''' Brings the lowest-numbered checked list to the front. Each disassembly routine switches tabs
    ''' as it runs, so without this the last list processed would stay selected. If no list is
    ''' checked, the selection is left as it was.
    ''' </summary>
    Sub タブ優先表示()
        If CkBox_リスト1.Checked = True Then
            TabControl1.SelectedIndex = 0
        ElseIf CkBox_リスト2.Checked = True Then
            TabControl1.SelectedIndex = 1
        ElseIf CkBox_リスト3.Checked = True Then
            TabControl1.SelectedIndex = 2
        ElseIf CkBox_リスト4.Checked = True Then
            TabControl1.SelectedIndex = 3
        End If
    End Sub

#End Region

#Region "逆アセンブル8K"

    ''' <summary>
    ''' Disassembles an 8K window into list 1, starting at the address chosen in CmbBox_開始. Nothing
    ''' happens when list 1 is unchecked.
    ''' </summary>
    Sub 逆アセ_リスト1_8K()

        If CkBox_リスト1.Checked = True Then
            ' list is a shared field, so it must point at this list's ListView before 逆アセ開始 runs.
            list = ListView_リスト1_アセンブラ表示
            開始アドレス = Convert.ToInt32(CmbBox_開始.SelectedItem, 16)
            タブ_開始アドレス = CStr(CmbBox_開始.SelectedItem)
            Dim END_地 As Int32
            ' The end address is start plus &H1FFF. Example: a start of 4000 gives the tab caption
            ' end "5FFF".
            END_地 = 開始アドレス + &H1FFF
            タブ_終了アドレス = Hex(END_地)

            ' The ROM combo item holds a two-character bank number and a five-hex-digit ROM
            ' offset, with the character at index 2 skipped. An item such as "01:02000" gives bank
            ' "01" and ROM offset &H2000.
            Dim バンクタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ' ROMアドレス must be set before タブ設定_リスト1, which reads it for the label and the per-list
            ' array. The second argument below becomes ROMアドレス + &H1FFF, for example &H3FFF for
            ' ROM offset &H2000.
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()

            レングス_リスト別(0) = &H2000S

            逆アセ開始(&H1FFF, ROMアドレス + &H2000 - 1)

            タブ設定2_リスト1()
        End If

    End Sub

#End Region

#Region "逆アセンブル8K_4000"

    ''' <summary>
    ''' Uses the same steps as 逆アセ_リスト1_8K, but the window is fixed at 4000–5FFF instead of coming
    ''' from CmbBox_開始. It is used for the four-window layouts.
    ''' </summary>
    Sub 逆アセ_リスト1_8K_4000()

        If CkBox_リスト1.Checked = True Then
            list = ListView_リスト1_アセンブラ表示
            開始アドレス = &H4000
            タブ_開始アドレス = "4000"
            タブ_終了アドレス = "5FFF"

            Dim バンクタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()

            レングス_リスト別(0) = &H2000S

            逆アセ開始(&H1FFF, ROMアドレス + &H2000 - 1)

            タブ設定2_リスト1()
        End If

    End Sub

#End Region

#Region "逆アセンブル16K"

    ''' <summary>
    ''' 16K version of the list 1 routine: the end is start plus &amp;H3FFF (4000 gives "7FFF"), the
    ''' length is &amp;H4000, and &amp;H3FFF is passed to 逆アセ開始.
    ''' </summary>
    Sub 逆アセ_リスト1_16K()

        If CkBox_リスト1.Checked = True Then
            list = ListView_リスト1_アセンブラ表示
            開始アドレス = Convert.ToInt32(CmbBox_開始.SelectedItem, 16)
            タブ_開始アドレス = CStr(CmbBox_開始.SelectedItem)
            Dim END_地 As Int32
            END_地 = 開始アドレス + &H3FFF
            タブ_終了アドレス = Hex(END_地)

            Dim バンクタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()

            レングス_リスト別(0) = &H4000S

            逆アセ開始(&H3FFF, ROMアドレス + &H4000 - 1)

            タブ設定2_リスト1()
        End If

    End Sub

#End Region

#Region "逆アセンブル16K_4000"

    ''' <summary>
    ''' 16K window fixed at 4000–7FFF for list 1. It is used by type 48 when the bank-type combo is
    ''' not at index 0.
    ''' </summary>
    Sub 逆アセ_リスト1_16K_4000()

        If CkBox_リスト1.Checked = True Then
            list = ListView_リスト1_アセンブラ表示
            開始アドレス = &H4000
            タブ_開始アドレス = "4000"
            タブ_終了アドレス = "7FFF"

            Dim バンクタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()

            レングス_リスト別(0) = &H4000S

            逆アセ開始(&H3FFF, ROMアドレス + &H4000 - 1)

            タブ設定2_リスト1()
        End If

    End Sub

#End Region

#Region "逆アセンブル24K_4000"

    ''' <summary>
    ''' 24K version: the end is start plus &amp;H5FFF, so a start of 4000 shows "9FFF", and
    ''' &amp;H6000 bytes of ROM are covered.
    ''' </summary>
    Sub 逆アセ_リスト1_24K_4000()

        If CkBox_リスト1.Checked = True Then
            list = ListView_リスト1_アセンブラ表示
            開始アドレス = Convert.ToInt32(CmbBox_開始.SelectedItem, 16)
            タブ_開始アドレス = CStr(CmbBox_開始.SelectedItem)
            Dim END_地 As Int32
            ' Example: start &H4000 + &H5FFF = &H9FFF.
            END_地 = 開始アドレス + &H5FFF
            タブ_終了アドレス = Hex(END_地)

            Dim バンクタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()

            レングス_リスト別(0) = &H6000S

            逆アセ開始(&H5FFF, ROMアドレス + &H6000 - 1)

            タブ設定2_リスト1()
        End If

    End Sub

#End Region

#Region "逆アセンブル32K_4000"

    ''' <summary>
    ''' 32K version: the end is start plus &amp;H7FFF (4000 gives "BFFF"), and the last ROM offset
    ''' passed is ROMアドレス + &amp;H7FFF.
    ''' </summary>
    Sub 逆アセ_リスト1_32K_4000()

        If CkBox_リスト1.Checked = True Then
            list = ListView_リスト1_アセンブラ表示
            開始アドレス = Convert.ToInt32(CmbBox_開始.SelectedItem, 16)
            タブ_開始アドレス = CStr(CmbBox_開始.SelectedItem)
            Dim END_地 As Int32
            END_地 = 開始アドレス + &H7FFF
            タブ_終了アドレス = Hex(END_地)

            Dim バンクタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()

            レングス_リスト別(0) = &H8000

            逆アセ開始(&H7FFF, ROMアドレス + &H8000 - 1)

            タブ設定2_リスト1()
        End If

    End Sub

#End Region

#Region "逆アセンブル8K_6000"

    ''' <summary>
    ''' Second 8K window of the four-window layout, fixed at 6000–7FFF. It writes to list 2 and to
    ''' index 1 of the per-list arrays.
    ''' </summary>
    Sub 逆アセ_リスト2_8K_6000()

        If CkBox_リスト2.Checked = True Then
            list = ListView_リスト2_アセンブラ表示
            開始アドレス = &H6000
            タブ_開始アドレス = "6000"
            タブ_終了アドレス = "7FFF"

            Dim バンクタイプ As String = CmbBox_リスト2_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト2_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 1
            タブ設定_リスト2()

            レングス_リスト別(1) = &H2000S

            逆アセ開始(&H1FFF, ROMアドレス + &H2000 - 1)

            タブ設定2_リスト2()
        End If

    End Sub

#End Region

#Region "逆アセンブル8K_8000"

    ''' <summary>
    ''' Puts an 8K window fixed at 8000–9FFF into list 2, reading its bank and ROM offset from list
    ''' 2's combo.
    ''' </summary>
    Sub 逆アセ_リスト2_8K_8000()

        If CkBox_リスト2.Checked = True Then
            list = ListView_リスト2_アセンブラ表示
            開始アドレス = &H8000
            タブ_開始アドレス = "8000"
            タブ_終了アドレス = "9FFF"

            Dim バンクタイプ As String = CmbBox_リスト2_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト2_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 1
            タブ設定_リスト2()

            レングス_リスト別(1) = &H2000S

            逆アセ開始(&H1FFF, ROMアドレス + &H2000 - 1)

            タブ設定2_リスト2()
        End If

    End Sub

#End Region

#Region "逆アセンブル16K_8000"

    ''' <summary>
    ''' Second half of the two-window 16K layout: 8000–BFFF in list 2, covering &amp;H4000 bytes
    ''' from the selected ROM offset.
    ''' </summary>
    Sub 逆アセ_リスト2_16K_8000()

        If CkBox_リスト2.Checked = True Then
            list = ListView_リスト2_アセンブラ表示
            開始アドレス = &H8000
            タブ_開始アドレス = "8000"
            タブ_終了アドレス = "BFFF"

            Dim バンクタイプ As String = CmbBox_リスト2_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト2_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 1
            タブ設定_リスト2()

            レングス_リスト別(1) = &H4000S

            逆アセ開始(&H3FFF, ROMアドレス + &H4000 - 1)

            タブ設定2_リスト2()
        End If

    End Sub

#End Region

#Region "逆アセンブル8K_8000"

    ''' <summary>
    ''' Third 8K window, 8000–9FFF, into list 3 and index 2 of the per-list arrays.
    ''' </summary>
    Sub 逆アセ_リスト3_8K_8000()

        If CkBox_リスト3.Checked = True Then
            list = ListView_リスト3_アセンブラ表示
            開始アドレス = &H8000
            タブ_開始アドレス = "8000"
            タブ_終了アドレス = "9FFF"

            Dim バンクタイプ As String = CmbBox_リスト3_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト3_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 2
            タブ設定_リスト3()

            レングス_リスト別(2) = &H2000S

            逆アセ開始(&H1FFF, ROMアドレス + &H2000 - 1)

            タブ設定2_リスト3()
        End If

    End Sub

#End Region

#Region "逆アセンブル8K_A000"

    ''' <summary>
    ''' Fourth 8K window, A000–BFFF, into list 4 and index 3 of the per-list arrays.
    ''' </summary>
    Sub 逆アセ_リスト4_8K_A000()

        If CkBox_リスト4.Checked = True Then
            list = ListView_リスト4_アセンブラ表示
            開始アドレス = &HA000
            タブ_開始アドレス = "A000"
            タブ_終了アドレス = "BFFF"

            Dim バンクタイプ As String = CmbBox_リスト4_ROM.SelectedItem.Substring(0, 2)
            Dim ROMタイプ As String = CmbBox_リスト4_ROM.SelectedItem.Substring(3, 5)

            バンクNo = バンクタイプ
            ROMアドレス = Convert.ToInt32(ROMタイプ, 16)
            TabControl1.SelectedIndex = 3
            タブ設定_リスト4()

            レングス_リスト別(3) = &H2000S

            逆アセ開始(&H1FFF, ROMアドレス + &H2000 - 1)

            タブ設定2_リスト4()
        End If

    End Sub

#End Region

#End Region

#Region "逆アセンブルタブ設定"

#Region "逆アセンブル タブ設定 リスト1"
    ''' <summary>
    ''' Copies the shared window fields into list 1's tab caption, bank/ROM label and the per-list
    ''' start and ROM arrays. It then records the letter-case choice and clears the list before
    ''' 逆アセ開始 fills it. The start address is parsed back from the caption string, so both values
    ''' always agree.
    ''' </summary>
    Sub タブ設定_リスト1()
        TabPage_リスト1.Text = " MAP:" + タブ_開始アドレス + "-" + タブ_終了アドレス + " "
        ' The ROM offset is padded to five hex digits: &H2000 shows as "ROM:02000".
        Label_リスト1_B_ROM.Text = "B:" + バンクNo + " ROM:" + Hex(ROMアドレス).PadLeft(5, CChar("0"))
        開始アドレス_リスト別(0) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(0) = ROMアドレス
        大文字小文字(0)
        クリア読込時_アセンブル1()
    End Sub
#End Region

#Region "逆アセンブル タブ設定 リスト2"
    Sub タブ設定_リスト2()
        TabPage_リスト2.Text = " MAP:" + タブ_開始アドレス + "-" + タブ_終了アドレス + " "
        Label_リスト2_B_ROM.Text = "B:" + バンクNo + " ROM:" + Hex(ROMアドレス).PadLeft(5, CChar("0"))
        開始アドレス_リスト別(1) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(1) = ROMアドレス
        大文字小文字(1)
        クリア読込時_アセンブル2()
    End Sub
#End Region

#Region "逆アセンブル タブ設定 リスト3"
    Sub タブ設定_リスト3()
        TabPage_リスト3.Text = " MAP:" + タブ_開始アドレス + "-" + タブ_終了アドレス + " "
        Label_リスト3_B_ROM.Text = "B:" + バンクNo + " ROM:" + Hex(ROMアドレス).PadLeft(5, CChar("0"))
        開始アドレス_リスト別(2) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(2) = ROMアドレス
        大文字小文字(2)
        クリア読込時_アセンブル3()
    End Sub
#End Region

#Region "逆アセンブル タブ設定 リスト4"
    Sub タブ設定_リスト4()
        TabPage_リスト4.Text = " MAP:" + タブ_開始アドレス + "-" + タブ_終了アドレス + " "
        Label_リスト4_B_ROM.Text = "B:" + バンクNo + " ROM:" + Hex(ROMアドレス).PadLeft(5, CChar("0"))
        開始アドレス_リスト別(3) = Convert.ToInt32(タブ_開始アドレス, 16)
        ROMアドレス_リスト別(3) = ROMアドレス
        大文字小文字(3)
        クリア読込時_アセンブル4()
    End Sub
#End Region

#End Region

#Region "コピペ関連(逆アセンブル)"

#Region "リスト1のコピペ関連"

    ''' <summary>
    ''' Enables list 1's marking, bookmark and address-jump controls once its listing exists. It
    ''' runs only after 逆アセ開始, so these controls stay disabled for lists that were not disassembled.
    ''' </summary>
    Sub タブ設定2_リスト1()
        RadioButton_リスト1_マーキング1.Enabled = True
        RadioButton_リスト1_マーキング2.Enabled = True
        TextBox_リスト1_マーキング1.Enabled = True
        TextBox_リスト1_マーキング2.Enabled = True
        Button_リスト1_マーキング戻る1.Enabled = True
        Button_リスト1_マーキング戻る2.Enabled = True
        Buttonリスト1_マーキングクリア1.Enabled = True
        Buttonリスト1_マーキングクリア2.Enabled = True
        TextBox_BM1.Enabled = True
        Button_TCL_BM1.Enabled = True
        Button_BM1.Enabled = True
        ComboBox_BM1.Enabled = True
        Button_CL_BM1.Enabled = True
        Button_JP_BM1.Enabled = True
        Label_リストからリスト1.Enabled = True
        Label_リスト1_アドレスジャンプ.Enabled = True
        TextBox_リスト1_アドレスジャンプ.Enabled = True
        Button_リスト1_アドレスクリア.Enabled = True
        Button_リスト1_アドレスジャンプ.Enabled = True
    End Sub

#End Region

#Region "リスト2のコピペ関連"

    Sub タブ設定2_リスト2()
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

#End Region

#Region "リスト3のコピペ関連"

    Sub タブ設定2_リスト3()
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

#End Region

#Region "リスト4のコピペ関連"

    Sub タブ設定2_リスト4()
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

#End Region

#End Region

    ''' <summary>
    ''' Stores the current check state of the uppercase menu item in 大小文字 for the given list. The
    ''' choice is fixed per list when that list is disassembled, and changing the menu later does
    ''' not affect existing lists.
    ''' </summary>
    Sub 大文字小文字(ByVal リストNo As Integer)
        If ToolStripMenuItem_大文字.Checked = True Then
            大小文字(リストNo) = True
        Else
            大小文字(リストNo) = False
        End If
    End Sub

End Class
