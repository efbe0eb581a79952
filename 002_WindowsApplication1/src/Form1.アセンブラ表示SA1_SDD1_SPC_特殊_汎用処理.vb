' Click handlers for the SA1, SDD1, SPC and 特殊 tabs read the bank, address and size combo indexes,
' turn them into a start bank, start address, ROM offset and length through CRAT_INFO lookups, and
' stream a disassembly into one of the list views. A shared handler lists bank 0 into list 8. All
' steps talk through form-level fields (先頭バンクNo, バンクNo, 開始アドレス, ROMアドレス, レングス, list, A_Reg,
' XY_Reg), so the order is fixed: 先頭バンクNo変換 comes before the bank calculations, the address fields
' are set before 逆アセ初期設定 copies them per list, and 逆アセ初期設定 comes before 逆アセ開始, which reads ROMアドレス
' and writes through list. Size index 0 lists one table-defined range, and any other index lists
' 16 consecutive chunks in one pass. Small helpers format the progress label, clear per-list
' arrays, enable the filled list's controls and render opcode bytes as hex.
Option Explicit On
Imports Microsoft.VisualBasic.FileIO
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "コントロール"
#End Region

#Region "リストビュー等"
#End Region

#Region "変数定義"
#End Region

#Region "フラグ定義"
#End Region

#Region "リスト定義"
#End Region

#Region "アセンブラ表示ボタン押下処理"
    ''' <summary>
    ''' RB_SA1_SLOW lists chunks of &amp;H8000 bytes that start at address &amp;H8000, and
    ''' RB_SA1_FAST lists chunks of &amp;H10000 bytes that start at address 0. If neither radio
    ''' button is checked, nothing is listed, but the buttons, the save menu and the tab list are
    ''' still enabled at the end.
    ''' </summary>
    Private Sub Button_アセンブラSA1表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示_SA1.Click
        Try
            Dim コンボ3_BANK, コンボ1_ADRESS, コンボ4_SIZE As Integer
            Dim コンボ0_MODE_CNT As Integer = ROM_MODE

            コンボ3_BANK = CmbBox_バンク設定_SA1.SelectedIndex
            コンボ1_ADRESS = CmbBox_アドレス設定_SA1.SelectedIndex
            コンボ4_SIZE = CmbBox_サイズ設定_SA1.SelectedIndex
            ' Disabled first so the DoEvents calls inside the chunk loop cannot start a second run
            ' from this button.
            Button_アセンブラ表示_SA1.Enabled = False

            If RB_SA1_SLOW.Checked = True Then
                ' Index 0 takes the start bank, start address, ROM offset and length from
                ' CRAT_INFO. 先頭バンクNo変換 must run first because both bank calculations add to
                ' 先頭バンクNo.
                If コンボ4_SIZE = 0 Then
                    先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                    開始バンク計算(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                    開始アドレス計算(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                    ' The ROM offset is CRAT_INFO(mode, 2, bank) * &H10000 + CRAT_INFO(mode, 41,
                    ' address). With values 3 and &H8000 it comes to &H38000.
                    ROMアドレス計算(コンボ0_MODE_CNT, 2, コンボ3_BANK, 41, コンボ1_ADRESS)
                    レングス計算(コンボ0_MODE_CNT, 6, コンボ4_SIZE)
                    リスト別_レングス保存(コンボ3_BANK, レングス)
                    逆アセ初期設定(コンボ3_BANK)
                    スキップカウントラベル初期1(バンクNo)
                    ' BeginUpdate stops list redraws while 逆アセ開始 adds rows. EndUpdate must follow
                    ' on every path, which is why the Catch block calls it too.
                    list.BeginUpdate()
                    逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                    list.EndUpdate()
                    逆アセ最終設定(コンボ3_BANK)
                Else
                    先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                    バンクNo = 先頭バンクNo
                    開始アドレス = &H8000I
                    ' The first chunk is bank 先頭バンクNo at &H8000, read from the start of 64K block
                    ' CRAT_INFO(mode, 2, bank). The saved total &H80000 equals 16 chunks of
                    ' &H8000.
                    ROMアドレス = CRAT_INFO(コンボ0_MODE_CNT, 2, コンボ3_BANK) * &H10000
                    レングス = &H8000I
                    リスト別_レングス保存(コンボ3_BANK, &H80000I)
                    逆アセ初期設定(コンボ3_BANK)
                    list.BeginUpdate()
                    ' Each pass lists the chunk the fields currently describe and then sets the
                    ' fields up for the following one, so the label shows offset cnt - 1 for the
                    ' chunk being listed.
                    For cnt = 1 To 16 Step 1
                        スキップカウントラベル初期2(CRAT_INFO(コンボ0_MODE_CNT, 0, コンボ3_BANK), cnt - 1)
                        逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                        バンクNo = 先頭バンクNo + cnt
                        開始アドレス = &H8000I
                        ' SLOW chunks are contiguous. With base 2, pass cnt = 1 gives &H20000 +
                        ' &H8000 = &H28000, directly after the first chunk, while the bank number
                        ' still rises by one per chunk.
                        ROMアドレス = CRAT_INFO(コンボ0_MODE_CNT, 2, コンボ3_BANK) * &H10000 + (cnt * &H8000I)
                        レングス = &H8000I
                        ' Lets the window repaint the label and progress bar between chunks, while
                        ' the list view stays suspended until EndUpdate.
                        Application.DoEvents()
                        ' Both flags are reset to True before every chunk, the same state 逆アセ初期設定
                        ' sets, so each chunk starts from it whatever the previous chunk left.
                        A_Reg = True
                        XY_Reg = True
                    Next
                    list.EndUpdate()
                    逆アセ最終設定(コンボ3_BANK)
                End If
            ElseIf RB_SA1_FAST.Checked = True Then
                ' Only the FAST path disables the bank-0 button, which is why the Catch block
                ' re-enables it only when FAST is checked.
                Button_B00_逆アセ_SA1.Enabled = False
                If コンボ4_SIZE = 0 Then
                    先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                    開始バンク計算(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                    開始アドレス計算(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                    ROMアドレス計算(コンボ0_MODE_CNT, 2, コンボ3_BANK, 41, コンボ1_ADRESS)
                    レングス計算(コンボ0_MODE_CNT, 6, コンボ4_SIZE)
                    リスト別_レングス保存(コンボ3_BANK, レングス)
                    逆アセ初期設定(コンボ3_BANK)
                    スキップカウントラベル初期1(バンクNo)
                    list.BeginUpdate()
                    逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                    list.EndUpdate()
                    逆アセ最終設定(コンボ3_BANK)
                Else
                    先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                    バンクNo = 先頭バンクNo
                    開始アドレス = &H0I
                    ROMアドレス = CRAT_INFO(コンボ0_MODE_CNT, 2, コンボ3_BANK) * &H10000
                    レングス = &H10000
                    リスト別_レングス保存(コンボ3_BANK, &H100000)
                    逆アセ初期設定(コンボ3_BANK)

                    list.BeginUpdate()
                    For cnt = 1 To 16 Step 1
                        スキップカウントラベル初期2(CRAT_INFO(コンボ0_MODE_CNT, 0, コンボ3_BANK), cnt - 1)
                        逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                        バンクNo = 先頭バンクNo + cnt
                        開始アドレス = &H0I
                        ' FAST chunks are whole 64K blocks at (base + cnt) * &H10000. Base 2 lists
                        ' &H20000, &H30000 and so on up to &H110000, and the saved total &H100000
                        ' is 16 × &H10000.
                        ROMアドレス = (CRAT_INFO(コンボ0_MODE_CNT, 2, コンボ3_BANK) + cnt) * &H10000
                        レングス = &H10000
                        Application.DoEvents()
                        A_Reg = True
                        XY_Reg = True
                    Next
                    list.EndUpdate()
                    逆アセ最終設定(コンボ3_BANK)
                End If
                Button_B00_逆アセ_SA1.Enabled = True
            End If
            ' The save menu item and the tab list are enabled only here on success. The Catch
            ' block leaves them as they were.
            Button_アセンブラ表示_SA1.Enabled = True
            MenuItem_保存.Enabled = True
            タブリスト.Enabled = True
        Catch ex As Exception
            ' Guarded because the failure may occur before list was ever assigned.
            If list IsNot Nothing Then list.EndUpdate()
            Button_アセンブラ表示_SA1.Enabled = True
            If RB_SA1_FAST.Checked = True Then
                Button_B00_逆アセ_SA1.Enabled = True
            End If
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as the SA1 FAST path. The difference is that the start bank uses
    ''' 開始バンク計算2 and the ROM offset is taken straight from CRAT_INFO(mode, 41, address) instead of
    ''' being built from a bank base.
    ''' </summary>
    Private Sub Button_アセンブラ表示_SDD1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示_SDD1.Click
        Try
            Dim コンボ3_BANK, コンボ1_ADRESS, コンボ4_SIZE As Integer
            Dim コンボ0_MODE_CNT As Integer = ROM_MODE

            コンボ3_BANK = CmbBox_バンク設定_SDD1.SelectedIndex
            コンボ1_ADRESS = CmbBox_アドレス設定_SDD1.SelectedIndex
            コンボ4_SIZE = CmbBox_サイズ設定_SDD1.SelectedIndex
            Button_アセンブラ表示_SDD1.Enabled = False
            Button_B00_逆アセ_SDD1.Enabled = False
            If コンボ4_SIZE = 0 Then
                先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                開始バンク計算2(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                開始アドレス計算(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                ROMアドレス計算2(コンボ0_MODE_CNT, 41, コンボ1_ADRESS)
                レングス計算(コンボ0_MODE_CNT, 6, コンボ4_SIZE)
                リスト別_レングス保存(コンボ3_BANK, レングス)
                逆アセ初期設定(コンボ3_BANK)
                スキップカウントラベル初期1(バンクNo)
                list.BeginUpdate()
                逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                list.EndUpdate()
                逆アセ最終設定(コンボ3_BANK)
            Else
                先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                バンクNo = 先頭バンクNo
                開始アドレス = &H0I
                ' Integer division rounds the table offset down to a &H100000 boundary: &H234567 \
                ' &H100000 = 2, and 2 * &H100000 = &H200000. The 16 chunks of &H10000 then cover
                ' that whole block.
                ROMアドレス = (CRAT_INFO(コンボ0_MODE_CNT, 41, コンボ1_ADRESS) \ &H100000) * &H100000
                レングス = &H10000
                リスト別_レングス保存(コンボ3_BANK, &H100000)
                逆アセ初期設定(コンボ3_BANK)
                list.BeginUpdate()
                For cnt = 1 To 16 Step 1
                    スキップカウントラベル初期2(CRAT_INFO(コンボ0_MODE_CNT, 0, コンボ3_BANK), cnt - 1)
                    逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                    バンクNo = 先頭バンクNo + cnt
                    開始アドレス = &H0I
                    ' Pass cnt prepares the chunk at the rounded block plus cnt * &H10000. In the
                    ' example above, the first pass prepares &H210000.
                    ROMアドレス = (CRAT_INFO(コンボ0_MODE_CNT, 41, コンボ1_ADRESS) \ &H100000) * &H100000 + cnt * &H10000
                    レングス = &H10000I
                    Application.DoEvents()
                    A_Reg = True
                    XY_Reg = True
                Next
                list.EndUpdate()
                逆アセ最終設定(コンボ3_BANK)
            End If
            Button_アセンブラ表示_SDD1.Enabled = True
            Button_B00_逆アセ_SDD1.Enabled = True
            MenuItem_保存.Enabled = True
            タブリスト.Enabled = True
        Catch ex As Exception
            If list IsNot Nothing Then list.EndUpdate()
            Button_アセンブラ表示_SDD1.Enabled = True
            Button_B00_逆アセ_SDD1.Enabled = True
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' With RadioButton_SPC_NORMAL checked, the handler reads the SPC2 combos and CRAT_INFO rows 1,
    ''' 5, 51 and 7. Otherwise it reads the SPC1 combos and the same rows as SA1, and it adds
    ''' &amp;H8000 to each ROM offset.
    ''' </summary>
    Private Sub Button_アセンブラ表示_SPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示_SPC.Click

        Try
            Button_アセンブラ表示_SPC.Enabled = False
            Button_B00_逆アセ_SPC.Enabled = False

            If RadioButton_SPC_NORMAL.Checked = True Then
                Dim コンボ1_ADRESS, コンボ3_BANK, コンボ4_SIZE As Integer

                Dim コンボ0_MODE_CNT As Integer = ROM_MODE

                コンボ3_BANK = CmbBox_バンク設定_SPC2.SelectedIndex
                コンボ1_ADRESS = CmbBox_アドレス設定_SPC2.SelectedIndex
                コンボ4_SIZE = CmbBox_サイズ設定_SPC2.SelectedIndex
                ' Index 0 uses 開始バンク計算2 and the raw table offset. The list number is the bank
                ' index plus 4 in every call, so the length slot, the list setup and the final
                ' enabling all refer to the same list.
                If コンボ4_SIZE = 0 Then
                    先頭バンクNo変換(コンボ0_MODE_CNT, 1, コンボ3_BANK)
                    開始バンク計算2(コンボ0_MODE_CNT, 5, コンボ1_ADRESS)
                    開始アドレス計算(コンボ0_MODE_CNT, 5, コンボ1_ADRESS)
                    ROMアドレス計算2(コンボ0_MODE_CNT, 51, コンボ1_ADRESS)
                    レングス計算(コンボ0_MODE_CNT, 7, コンボ4_SIZE)
                    リスト別_レングス保存(コンボ3_BANK + 4, レングス)
                    逆アセ初期設定(コンボ3_BANK + 4)
                    スキップカウントラベル初期1(バンクNo)
                    list.BeginUpdate()
                    逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                    list.EndUpdate()
                    逆アセ最終設定(コンボ3_BANK + 4)
                Else
                    先頭バンクNo変換(コンボ0_MODE_CNT, 1, コンボ3_BANK)
                    バンクNo = 先頭バンクNo
                    開始アドレス = &H0I
                    ' Uses the same &H100000 rounding as the SDD1 handler, applied to CRAT_INFO
                    ' row 51.
                    ROMアドレス = (CRAT_INFO(コンボ0_MODE_CNT, 51, コンボ1_ADRESS) \ &H100000) * &H100000
                    レングス = &H10000
                    リスト別_レングス保存(コンボ3_BANK + 4, &H100000)
                    逆アセ初期設定(コンボ3_BANK + 4)
                    list.BeginUpdate()
                    ' The label uses CRAT_INFO row 1, matching the 先頭バンクNo変換 call above, so it
                    ' counts from the same first bank.
                    For cnt = 1 To 16 Step 1
                        スキップカウントラベル初期2(CRAT_INFO(コンボ0_MODE_CNT, 1, コンボ3_BANK), cnt - 1)
                        逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                        バンクNo = 先頭バンクNo + cnt
                        開始アドレス = &H0I
                        ROMアドレス = (CRAT_INFO(コンボ0_MODE_CNT, 51, コンボ1_ADRESS) \ &H100000) * &H100000 + cnt * &H10000
                        レングス = &H10000
                        Application.DoEvents()
                        A_Reg = True
                        XY_Reg = True
                    Next
                    list.EndUpdate()
                    逆アセ最終設定(コンボ3_BANK + 4)
                End If
            Else
                Dim コンボ3_BANK, コンボ1_ADRESS, コンボ4_SIZE As Integer
                Dim コンボ0_MODE_CNT As Integer = ROM_MODE

                コンボ3_BANK = CmbBox_バンク設定_SPC1.SelectedIndex
                コンボ1_ADRESS = CmbBox_アドレス設定_SPC1.SelectedIndex
                コンボ4_SIZE = CmbBox_サイズ設定_SPC1.SelectedIndex
                If コンボ4_SIZE = 0 Then
                    先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                    開始バンク計算(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                    開始アドレス計算(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                    ROMアドレス計算(コンボ0_MODE_CNT, 2, コンボ3_BANK, 41, コンボ1_ADRESS)
                    レングス計算(コンボ0_MODE_CNT, 6, コンボ4_SIZE)
                    リスト別_レングス保存(コンボ3_BANK, レングス)
                    逆アセ初期設定(コンボ3_BANK)
                    スキップカウントラベル初期1(バンクNo)
                    list.BeginUpdate()
                    逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                    list.EndUpdate()
                    逆アセ最終設定(コンボ3_BANK)
                Else
                    先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                    バンクNo = 先頭バンクNo
                    開始アドレス = &H8000I
                    ' Same as SA1 SLOW, except each chunk is the upper &H8000 bytes of a 64K
                    ' block. Base 2 gives &H28000 first.
                    ROMアドレス = CRAT_INFO(コンボ0_MODE_CNT, 2, コンボ3_BANK) * &H10000 + &H8000I
                    レングス = &H8000I
                    リスト別_レングス保存(コンボ3_BANK, &H80000I)
                    逆アセ初期設定(コンボ3_BANK)
                    list.BeginUpdate()
                    For cnt = 1 To 16 Step 1
                        スキップカウントラベル初期2(CRAT_INFO(コンボ0_MODE_CNT, 0, コンボ3_BANK), cnt - 1)
                        逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                        バンクNo = 先頭バンクNo + cnt
                        開始アドレス = &H8000I
                        ' (base + cnt) * &H10000 + &H8000 skips the lower half of each block, e.g.
                        ' &H38000 after the first pass. This differs from the contiguous SA1 SLOW
                        ' stepping.
                        ROMアドレス = (CRAT_INFO(コンボ0_MODE_CNT, 2, コンボ3_BANK) + cnt) * &H10000 + &H8000I
                        レングス = &H8000I
                        Application.DoEvents()
                        A_Reg = True
                        XY_Reg = True
                    Next
                    list.EndUpdate()
                    逆アセ最終設定(コンボ3_BANK)
                End If
            End If
            Button_アセンブラ表示_SPC.Enabled = True
            Button_B00_逆アセ_SPC.Enabled = True
            MenuItem_保存.Enabled = True
            タブリスト.Enabled = True
        Catch ex As Exception
            If list IsNot Nothing Then list.EndUpdate()
            Button_アセンブラ表示_SPC.Enabled = True
            Button_B00_逆アセ_SPC.Enabled = True
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the SA1 FAST path without the radio button choice, filling list bank index with 16
    ''' chunks of &amp;H10000 or the single table range.
    ''' </summary>
    Private Sub Button_アセンブラ表示_特殊_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示_特殊.Click

        Try
            Dim コンボ3_BANK, コンボ1_ADRESS, コンボ4_SIZE As Integer
            Dim コンボ0_MODE_CNT As Integer = ROM_MODE
            コンボ3_BANK = CmbBox_バンク設定_特殊.SelectedIndex
            コンボ1_ADRESS = CmbBox_アドレス設定_特殊.SelectedIndex
            コンボ4_SIZE = CmbBox_サイズ設定_特殊.SelectedIndex
            Button_アセンブラ表示_特殊.Enabled = False
            Button_B00_逆アセ_特殊.Enabled = False

            If コンボ4_SIZE = 0 Then
                先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                開始バンク計算(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                開始アドレス計算(コンボ0_MODE_CNT, 4, コンボ1_ADRESS)
                ' Here the offset added to the bank base comes from CRAT_INFO row 4, the same row
                ' used for the start bank and start address.
                ROMアドレス計算(コンボ0_MODE_CNT, 2, コンボ3_BANK, 4, コンボ1_ADRESS)
                レングス計算(コンボ0_MODE_CNT, 6, コンボ4_SIZE)
                リスト別_レングス保存(コンボ3_BANK, レングス)
                逆アセ初期設定(コンボ3_BANK)
                スキップカウントラベル初期1(バンクNo)
                list.BeginUpdate()
                逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                list.EndUpdate()
                逆アセ最終設定(コンボ3_BANK)
            Else
                先頭バンクNo変換(コンボ0_MODE_CNT, 0, コンボ3_BANK)
                バンクNo = 先頭バンクNo
                開始アドレス = &H0I
                ROMアドレス = CRAT_INFO(コンボ0_MODE_CNT, 2, コンボ3_BANK) * &H10000
                レングス = &H10000
                リスト別_レングス保存(コンボ3_BANK, &H100000)
                逆アセ初期設定(コンボ3_BANK)
                list.BeginUpdate()
                For cnt = 1 To 16 Step 1
                    スキップカウントラベル初期2(CRAT_INFO(コンボ0_MODE_CNT, 0, コンボ3_BANK), cnt - 1)
                    逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                    バンクNo = 先頭バンクNo + cnt
                    開始アドレス = &H0I
                    ROMアドレス = (CRAT_INFO(コンボ0_MODE_CNT, 2, コンボ3_BANK) + cnt) * &H10000
                    レングス = &H10000
                    Application.DoEvents()
                    A_Reg = True
                    XY_Reg = True
                Next
                list.EndUpdate()
                逆アセ最終設定(コンボ3_BANK)
            End If
            Button_アセンブラ表示_特殊.Enabled = True
            Button_B00_逆アセ_特殊.Enabled = True
            MenuItem_保存.Enabled = True
            タブリスト.Enabled = True
        Catch ex As Exception
            If list IsNot Nothing Then list.EndUpdate()
            Button_アセンブラ表示_特殊.Enabled = True
            Button_B00_逆アセ_特殊.Enabled = True
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Shared by six buttons. The pair that is disabled and later re-enabled is chosen from
    ''' タブ設定.SelectedIndex, not from sender. Bank 0 is always listed into list 8 over a fixed
    ''' &amp;H8000-byte range.
    ''' </summary>
    Private Sub Button_B00_逆アセ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_B00_逆アセ_LOROM.Click, Button_B00_逆アセ_HIROM.Click, Button_B00_逆アセ_SDD1.Click, Button_B00_逆アセ_SPC.Click, Button_B00_逆アセ_特殊.Click, Button_B00_逆アセ_SA1.Click
        If タブ設定.SelectedIndex = 0 Then
            Button_アセンブラ表示_LOROM.Enabled = False
            Button_B00_逆アセ_LOROM.Enabled = False
        ElseIf タブ設定.SelectedIndex = 1 Then
            Button_アセンブラ表示_HIROM.Enabled = False
            Button_B00_逆アセ_HIROM.Enabled = False
        ElseIf タブ設定.SelectedIndex = 2 Then
            Button_アセンブラ表示_SA1.Enabled = False
            Button_B00_逆アセ_SA1.Enabled = False
        ElseIf タブ設定.SelectedIndex = 3 Then
            Button_アセンブラ表示_SDD1.Enabled = False
            Button_B00_逆アセ_SDD1.Enabled = False
        ElseIf タブ設定.SelectedIndex = 4 Then
            Button_アセンブラ表示_SPC.Enabled = False
            Button_B00_逆アセ_SPC.Enabled = False
        ElseIf タブ設定.SelectedIndex = 5 Then
            Button_アセンブラ表示_特殊.Enabled = False
            Button_B00_逆アセ_特殊.Enabled = False
        End If
        バンクNo = 0
        開始アドレス = &H8000I
        レングス = &H8000I
        ' ROM_MODE 51, 50 and 48 read bank 00 from ROM offset 0, and every other mode reads it from
        ' &H8000. In every mode, &H8000 bytes are listed as bank 0 starting at &H8000.
        If ROM_MODE = 51 OrElse ROM_MODE = 50 OrElse ROM_MODE = 48 Then
            ROMアドレス = 0
        Else
            ROMアドレス = &H8000I
        End If
        ' Same flag reset as 逆アセ初期設定. The list-8 setup below repeats that method's steps, except
        ' that the list view is assigned directly.
        A_Reg = True
        XY_Reg = True
        タブリスト.SelectedIndex = 8
        list = ListView_リスト9_アセンブラ表示
        ALL_レングス_リスト別(8) = レングス
        開始アドレス_リスト別(8, 0) = バンクNo
        開始アドレス_リスト別(8, 1) = 開始アドレス
        開始アドレス_リスト別(8, 2) = バンクNo * &H10000 + 開始アドレス
        ' Splits the ROM offset into two hex digits and four hex digits. For example, &H8000 pads
        ' to "008000" and gives 0 and &H8000.
        ROMアドレス_リスト別(8, 0) = Convert.ToInt32(Hex(ROMアドレス).PadLeft(6, "0"c).Substring(0, 2), 16)
        ROMアドレス_リスト別(8, 1) = Convert.ToInt32(Hex(ROMアドレス).PadLeft(6, "0"c).Substring(2, 4), 16)
        ROMアドレス_リスト別(8, 2) = ROMアドレス
        大文字小文字(8)
        配列一部クリア(91)
        クリア読込時_アセンブル(9)
        list.BeginUpdate()
        逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
        list.EndUpdate()
        逆アセ最終設定(8)
        タブリスト.Enabled = True
        If タブ設定.SelectedIndex = 0 Then
            Button_アセンブラ表示_LOROM.Enabled = True
            Button_B00_逆アセ_LOROM.Enabled = True
        ElseIf タブ設定.SelectedIndex = 1 Then
            Button_アセンブラ表示_HIROM.Enabled = True
            Button_B00_逆アセ_HIROM.Enabled = True
        ElseIf タブ設定.SelectedIndex = 2 Then
            Button_アセンブラ表示_SA1.Enabled = True
            Button_B00_逆アセ_SA1.Enabled = True
        ElseIf タブ設定.SelectedIndex = 3 Then
            Button_アセンブラ表示_SDD1.Enabled = True
            Button_B00_逆アセ_SDD1.Enabled = True
        ElseIf タブ設定.SelectedIndex = 4 Then
            Button_アセンブラ表示_SPC.Enabled = True
            Button_B00_逆アセ_SPC.Enabled = True
        ElseIf タブ設定.SelectedIndex = 5 Then
            Button_アセンブラ表示_特殊.Enabled = True
            Button_B00_逆アセ_特殊.Enabled = True
        End If
    End Sub
#End Region

#Region "汎用処理"
    ''' <summary>
    ''' 先頭バンクNo is the base that every later bank number is added to. Call this before 開始バンク計算 or
    ''' 開始バンク計算2.
    ''' </summary>
    Public Sub 先頭バンクNo変換(ByVal モード As Integer, ByVal DATA As Integer, ByVal コンボ As Integer)
        先頭バンクNo = CRAT_INFO(モード, DATA, コンボ)
    End Sub

    ''' <summary>
    ''' Adds the count of whole 64K blocks in the table value: &amp;H3A8000 \ &amp;H10000 =
    ''' &amp;H3A, so バンクNo = 先頭バンクNo + &amp;H3A.
    ''' </summary>
    Public Sub 開始バンク計算(ByVal モード As Integer, ByVal DATA As Integer, ByVal コンボ As Integer)
        バンクNo = 先頭バンクNo + (CRAT_INFO(モード, DATA, コンボ) \ &H10000)
    End Sub

    ''' <summary>
    ''' Masks to the low 20 bits first, so only blocks inside a &amp;H100000 window count.
    ''' &amp;H3A8000 And &amp;HFFFFF = &amp;HA8000, which gives 先頭バンクNo + &amp;HA.
    ''' </summary>
    Public Sub 開始バンク計算2(ByVal モード As Integer, ByVal DATA As Integer, ByVal コンボ As Integer)
        バンクNo = 先頭バンクNo + ((CRAT_INFO(モード, DATA, コンボ) And &HFFFFF) \ &H10000)
    End Sub

    ''' <summary>
    ''' Keeps the offset within the 64K block: &amp;H3A8000 Mod &amp;H10000 = &amp;H8000.
    ''' </summary>
    Public Sub 開始アドレス計算(ByVal モード As Integer, ByVal DATA As Integer, ByVal コンボ As Integer)
        開始アドレス = CRAT_INFO(モード, DATA, コンボ) Mod (&H10000)
    End Sub

    ''' <summary>
    ''' Adds a table offset to a 64K-block base taken from another table row. The two rows are
    ''' indexed by different combos.
    ''' </summary>
    Public Sub ROMアドレス計算(ByVal モード As Integer, ByVal DATA1 As Integer, ByVal コンボ1 As Integer, ByVal DATA2 As Integer, ByVal コンボ2 As Integer)
        ROMアドレス = (CRAT_INFO(モード, DATA1, コンボ1) * &H10000) + CRAT_INFO(モード, DATA2, コンボ2)
    End Sub

    Public Sub ROMアドレス計算2(ByVal モード As Integer, ByVal DATA As Integer, ByVal コンボ As Integer)
        ROMアドレス = CRAT_INFO(モード, DATA, コンボ)
    End Sub

    Public Sub レングス計算(ByVal モード As Integer, ByVal DATA As Integer, ByVal コンボ As Integer)
        レングス = CRAT_INFO(モード, DATA, コンボ)
    End Sub

    ''' <summary>
    ''' Selects the list's tab, points list at its view, and records the current bank, start address
    ''' and ROM offset for that list. It then clears the list's arrays. バンクNo, 開始アドレス and ROMアドレス
    ''' must already be set, because they are copied here.
    ''' </summary>
    Public Sub 逆アセ初期設定(ByVal リストNo As Integer)
        A_Reg = True
        XY_Reg = True
        タブリスト.SelectedIndex = リストNo
        list = リストビュー(リストNo)
        開始アドレス_リスト別(リストNo, 0) = バンクNo
        開始アドレス_リスト別(リストNo, 1) = 開始アドレス
        開始アドレス_リスト別(リストNo, 2) = バンクNo * &H10000 + 開始アドレス
        ' With ROMアドレス &H38000, the padded hex is "038000", which gives 3 and &H8000. The split
        ' assumes the offset fits in six hex digits.
        ROMアドレス_リスト別(リストNo, 0) = Convert.ToInt32(Hex(ROMアドレス).PadLeft(6, "0"c).Substring(0, 2), 16)
        ROMアドレス_リスト別(リストNo, 1) = Convert.ToInt32(Hex(ROMアドレス).PadLeft(6, "0"c).Substring(2, 4), 16)
        ROMアドレス_リスト別(リストNo, 2) = ROMアドレス
        大文字小文字(リストNo)

        配列一部クリア(リストNo * 10 + 11)
        クリア読込時_アセンブル(リストNo + 1)
    End Sub


    Public Sub 大文字小文字(ByVal リストNo As Integer)
        If Me.ToolStripMenuItem_大文字.Checked = True Then
            大小文字(リストNo) = True
        Else
            大小文字(リストNo) = False
        End If
    End Sub

    Public Sub リスト別_レングス保存(ByVal リストNo As Integer, ByVal ALL_LEN As Integer)
        ALL_レングス_リスト別(リストNo) = ALL_LEN
    End Sub

    ''' <summary>
    ''' Shows the same bank on both sides; bank 5 gives (05/05). PadLeft only pads, so values above
    ''' &amp;HFF print more digits.
    ''' </summary>
    Public Sub スキップカウントラベル初期1(ByVal DATA1 As Integer)
        Label_Skip_count.Text = "(" & Hex(DATA1).PadLeft(2, "0"c) & "/" & Hex(DATA1).PadLeft(2, "0"c) & ")"
    End Sub

    ''' <summary>
    ''' DATA1 is the first bank and DATA2 the chunk index, and the right side is the 16th bank.
    ''' First bank &amp;H80 with index 2 gives (82/8F).
    ''' </summary>
    Public Sub スキップカウントラベル初期2(ByVal DATA1 As Integer, ByVal DATA2 As Integer)
        Label_Skip_count.Text = "(" & Hex(DATA1 + DATA2).PadLeft(2, "0"c) & "/" & Hex(DATA1 + 15).PadLeft(2, "0"c) & ")"
    End Sub

    ''' <summary>
    ''' Clears both columns of 100 entries in two consecutive M_ADD rows. 逆アセ初期設定 passes リストNo * 10
    ''' + 11, so list 0 clears rows 11 and 12 and list 8 clears rows 91 and 92, matching the bank-0
    ''' handler.
    ''' </summary>
    Public Sub 配列一部クリア(ByVal NO As Integer)
        For cnt1 = 0 To 99 Step 1
            M_ADD(NO, cnt1, 0) = ""
            M_ADD(NO, cnt1, 1) = ""
            M_ADD(NO + 1, cnt1, 0) = ""
            M_ADD(NO + 1, cnt1, 1) = ""
        Next
    End Sub

    ''' <summary>
    ''' The control arrays are indexed by list number + 1, so DATA is shifted before use. The method
    ''' enables the marking, back, clear, bookmark and address-jump controls for the list just
    ''' filled.
    ''' </summary>
    Public Sub 逆アセ最終設定(ByVal DATA As Integer)
        DATA = DATA + 1
        マーキングラジオボタン(DATA, 1).Enabled = True
        マーキングラジオボタン(DATA, 2).Enabled = True
        マーキングテキスト(DATA, 1).Enabled = True
        マーキングテキスト(DATA, 2).Enabled = True
        戻るボタン(DATA, 1).Enabled = True
        戻るボタン(DATA, 2).Enabled = True
        クリアボタン(DATA, 1).Enabled = True
        クリアボタン(DATA, 2).Enabled = True
        BM_TEXT(DATA).Enabled = True
        BM_登録_BTN(DATA).Enabled = True
        BM_TEXT_DEL_BTN(DATA).Enabled = True
        BM_COMB(DATA).Enabled = True
        BM_CONB_DEL_BTN(DATA).Enabled = True
        BM_JMP(DATA).Enabled = True

        リストからリストジャンプ(DATA).Enabled = True
        アドレスジャンプラベル(DATA).Enabled = True
        ADDR_TEXT(DATA).Enabled = True
        ADDR_TEXT_DEL_BTN(DATA).Enabled = True
        ADDR_JMP_BTN(DATA).Enabled = True
    End Sub

    ''' <summary>
    ''' Calls 内部処理 and then アセンブラ表示 until ROMアドレス passes the inclusive end 逆アセ終了. This method never
    ''' changes ROMアドレス, so those calls must advance it. Do ... Loop While runs the body at least
    ''' once. For example, start &amp;H8000 with length &amp;H8000 gives end &amp;HFFFF and a
    ''' progress maximum of &amp;H7FFF.
    ''' </summary>
    Public Sub 逆アセ開始(ByVal プログレス As Integer, ByVal 逆アセ終了 As Integer)
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = プログレス
        Do
            内部処理(ROMアドレス, 逆アセ終了)
            アセンブラ表示()
            ' The bar advances by 次アドレス per step. PerformStep stops at Maximum, and the bar is
            ' reset to 0 once the loop ends.
            ProgressBar1.Step = 次アドレス
            ProgressBar1.PerformStep()
        Loop While ROMアドレス <= 逆アセ終了
        ProgressBar1.Value = 0
    End Sub
#End Region

#Region "OPC用サブ処理"
    ''' <summary>
    ''' Formats one byte as two upper-case hex digits. The function is declared without a return
    ''' type, so callers receive the string as Object, and values above &amp;HFF give more digits.
    ''' </summary>
    Public Function OPCR1(ByVal data As Integer)
        Dim OP1 As String = "" & Hex(data).PadLeft(2, "0"c) & ""
        Return OP1
    End Function

    Public Function OPCR2(ByVal data1 As Integer, ByVal data2 As Integer)
        Dim OP2 As String = "" & Hex(data1).PadLeft(2, "0"c) & " " & Hex(data2).PadLeft(2, "0"c) & ""
        Return OP2
    End Function

    ''' <summary>
    ''' Joins three bytes with single spaces. OPCR3(&amp;HA9, 0, &amp;H80) returns A9 00 80.
    ''' </summary>
    Public Function OPCR3(ByVal data1 As Integer, ByVal data2 As Integer, ByVal data3 As Integer)
        Dim OP3 As String = "" & Hex(data1).PadLeft(2, "0"c) & " " & Hex(data2).PadLeft(2, "0"c) & " " & Hex(data3).PadLeft(2, "0"c) & ""
        Return OP3
    End Function

    Public Function OPCR4(ByVal data1 As Integer, ByVal data2 As Integer, ByVal data3 As Integer, ByVal data4 As Integer)
        Dim OP4 As String = "" & Hex(data1).PadLeft(2, "0"c) & " " & Hex(data2).PadLeft(2, "0"c) & " " & Hex(data3).PadLeft(2, "0"c) & " " & Hex(data4).PadLeft(2, "0"c) & ""
        Return OP4
    End Function
#End Region

End Class
