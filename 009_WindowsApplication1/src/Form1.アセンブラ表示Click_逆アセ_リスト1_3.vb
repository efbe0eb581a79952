Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "リストボタン"
#Region "リストボタンアセンブラ表示"
    ''' <summary>
    ''' Picks a window layout by testing MAPPER_INT against each mapper group in turn. Only mapper
    ''' 1, mapper 5 and the MAP_OTHER case also read CmbBox_タイプ.SelectedIndex. リストタイプ records the
    ''' layout: 1 is one window, 2 is four 8K windows, 3 is two 16K windows, 4 is 16K+8K+8K, 6 is
    ''' 8K+8K+16K and 7 is 8K+16K+8K. A mapper that matches no group while MAP_OTHER is False lists
    ''' nothing, yet still reaches タブ優先表示 and the AutoCheck lines.
    ''' </summary>
    Private Sub Button_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示.Click
        ' Every branch sets リストタイプ after its window calls. If a window method throws, that
        ' assignment is skipped, and リストタイプ keeps the value from the previous click.
        Try
            ' Each window method lists only when its checkbox is ticked. Windows skipped keep
            ' their previous listing and M_MAP bytes.
            If MAPPER_INT = 0 Or MAPPER_INT = 87 Or MAPPER_INT = 185 Then '0
                逆アセ_リスト1_32K_8000_MAP0()
                リストタイプ = 1
            ElseIf MAPPER_INT = 1 Then
                ' Type 0 lists two switchable 16K windows; any other type lists one 32K window and
                ' clears the second.
                If CmbBox_タイプ.SelectedIndex = 0 Then '0 
                    逆アセ_リスト1_16K_8000(False)
                    逆アセ_リスト2_16K_C000(False)
                    リストタイプ = 3
                Else '1
                    逆アセ_リスト1_32K_8000()
                    ' This layout has no second window, so its label, tab text and listing are
                    ' reset rather than left showing a bank from an earlier layout.
                    Label_リスト2_B_ROM.Text = "B:-- ROM:------"
                    ' Only window 2 is reset in this branch. Windows 3 and 4 keep whatever they
                    ' last showed.
                    TabPage_リスト2.Text = " MAP:--------- "
                    クリア読込時_アセンブル2()
                    リストタイプ = 1
                End If
            ElseIf MAPPER_INT = 2 Or MAPPER_INT = 10 Or MAPPER_INT = 16 Or MAPPER_INT = 67 Or MAPPER_INT = 68 Or MAPPER_INT = 70 Or MAPPER_INT = 72 Or MAPPER_INT = 73 Or MAPPER_INT = 78 Or MAPPER_INT = 89 Or MAPPER_INT = 93 Or MAPPER_INT = 94 Or MAPPER_INT = 188 Then
                逆アセ_リスト1_16K_8000(False)
                逆アセ_リスト2_16K_C000(True)
                リストタイプ = 3
            ElseIf MAPPER_INT = 92 Or MAPPER_INT = 97 Or MAPPER_INT = 180 Then
                逆アセ_リスト1_16K_8000(True)
                逆アセ_リスト2_16K_C000(False)
                リストタイプ = 3
            ElseIf MAPPER_INT = 3 Or MAPPER_INT = 7 Or MAPPER_INT = 66 Then
                ' A 64K PRG for mapper 3 is listed as a single 64K span starting at address 0.
                If MAPPER_INT = 3 And PRG_SIZE_INT = 64 Then
                    逆アセ_リスト1_32Kx2_MAP3()
                Else
                    逆アセ_リスト1_32K_8000()
                End If
                リストタイプ = 1
            ElseIf MAPPER_INT = 4 Or MAPPER_INT = 18 Or MAPPER_INT = 19 Or MAPPER_INT = 32 Or MAPPER_INT = 65 Or MAPPER_INT = 69 Or MAPPER_INT = 75 Or MAPPER_INT = 80 Or MAPPER_INT = 82 Or MAPPER_INT = 85 Or MAPPER_INT = 118 Or MAPPER_INT = 21 Or MAPPER_INT = 22 Or MAPPER_INT = 23 Or MAPPER_INT = 25 Then
                逆アセ_リスト1_8K_8000()
                逆アセ_リスト2_8K_A000(False)
                逆アセ_リスト3_8K_C000(False)
                逆アセ_リスト4_8K_E000(True)
                リストタイプ = 2
            ElseIf MAPPER_INT = 5 Then
                ' Types 0-3 pick four 8K, 16K+8K+8K, two 16K or one 32K window. Any other index
                ' lists nothing but still runs the code after End If.
                If CmbBox_タイプ.SelectedIndex = 0 Then '0 
                    逆アセ_リスト1_8K_8000()
                    逆アセ_リスト2_8K_A000(False)
                    逆アセ_リスト3_8K_C000(False)
                    逆アセ_リスト4_8K_E000(False)
                    リストタイプ = 2
                ElseIf CmbBox_タイプ.SelectedIndex = 1 Then '1
                    逆アセ_リスト1_16K_8000(False)
                    逆アセ_リスト2_8K_C000(False)
                    逆アセ_リスト3_8K_E000(False)
                    ' Here the 16K+8K+8K windows already span $8000-$FFFF, so only window 4 is
                    ' blanked.
                    Label_リスト4_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト4.Text = " MAP:--------- "
                    クリア読込時_アセンブル4()
                    リストタイプ = 4
                ElseIf CmbBox_タイプ.SelectedIndex = 2 Then '2
                    逆アセ_リスト1_16K_8000(False)
                    逆アセ_リスト2_16K_C000(False)
                    ' Two 16K windows cover $8000-$FFFF, so windows 3 and 4 are both blanked with
                    ' the same placeholder text.
                    Label_リスト3_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト3.Text = " MAP:--------- "
                    クリア読込時_アセンブル3()
                    Label_リスト4_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト4.Text = " MAP:--------- "
                    クリア読込時_アセンブル4()
                    リストタイプ = 3
                ElseIf CmbBox_タイプ.SelectedIndex = 3 Then '3
                    逆アセ_リスト1_32K_8000()
                    ' The one 32K window covers the whole range, so windows 2, 3 and 4 are all
                    ' blanked.
                    Label_リスト2_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト2.Text = " MAP:--------- "
                    クリア読込時_アセンブル2()
                    Label_リスト3_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト3.Text = " MAP:--------- "
                    クリア読込時_アセンブル3()
                    Label_リスト4_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト4.Text = " MAP:--------- "
                    クリア読込時_アセンブル4()
                    リストタイプ = 1
                End If
            ElseIf MAPPER_INT = 9 Then
                逆アセ_リスト1_8K_8000()
                逆アセ_リスト2_8K_A000(True)
                逆アセ_リスト3_8K_C000(True)
                逆アセ_リスト4_8K_E000(True)
                リストタイプ = 2
            ElseIf MAPPER_INT = 33 Or MAPPER_INT = 76 Or MAPPER_INT = 88 Or MAPPER_INT = 95 Then
                逆アセ_リスト1_8K_8000()
                逆アセ_リスト2_8K_A000(False)
                逆アセ_リスト3_8K_C000(True)
                逆アセ_リスト4_8K_E000(True)
                リストタイプ = 2
            ElseIf MAPPER_INT = 24 Or MAPPER_INT = 26 Then
                逆アセ_リスト1_16K_8000(False)
                逆アセ_リスト2_8K_C000(False)
                逆アセ_リスト3_8K_E000(True)
                リストタイプ = 4
            ElseIf MAPPER_INT = 34 Or MAPPER_INT = 77 Or MAPPER_INT = 86 Or MAPPER_INT = 96 Or MAPPER_INT = 101 Or MAPPER_INT = 184 Then
                逆アセ_リスト1_32K_8000()
                リストタイプ = 1
            ElseIf MAP_OTHER = True Then
                ' A 16K PRG always takes the single-window layout; types 0 and 1 then only choose
                ' $C000 or $8000 inside it.
                If PRG_SIZE_INT = 16 Then
                    逆アセ_リスト1_32K_8000_MAP0()
                    リストタイプ = 1
                ElseIf CmbBox_タイプ.SelectedIndex = 0 Then
                    逆アセ_リスト1_8K_8000()
                    逆アセ_リスト2_8K_A000(False)
                    逆アセ_リスト3_8K_C000(False)
                    逆アセ_リスト4_8K_E000(False)
                    リストタイプ = 2
                ElseIf CmbBox_タイプ.SelectedIndex = 1 Then
                    逆アセ_リスト1_8K_8000()
                    逆アセ_リスト2_8K_A000(False)
                    逆アセ_リスト3_16K_C000(False)
                    ' 8K+8K+16K ends at $FFFF in window 3, which leaves window 4 unused and
                    ' blanked.
                    Label_リスト4_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト4.Text = " MAP:--------- "
                    クリア読込時_アセンブル4()
                    リストタイプ = 6
                ElseIf CmbBox_タイプ.SelectedIndex = 2 Then
                    逆アセ_リスト1_8K_8000()
                    逆アセ_リスト2_16K_A000(False)
                    逆アセ_リスト3_8K_E000(False)
                    ' 8K at $8000, 16K at $A000 and 8K at $E000 also fill $8000-$FFFF with three
                    ' windows.
                    Label_リスト4_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト4.Text = " MAP:--------- "
                    クリア読込時_アセンブル4()
                    リストタイプ = 7
                ElseIf CmbBox_タイプ.SelectedIndex = 3 Then
                    逆アセ_リスト1_16K_8000(False)
                    逆アセ_リスト2_8K_C000(False)
                    逆アセ_リスト3_8K_E000(False)
                    Label_リスト4_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト4.Text = " MAP:--------- "
                    クリア読込時_アセンブル4()
                    リストタイプ = 4
                ElseIf CmbBox_タイプ.SelectedIndex = 4 Then
                    逆アセ_リスト1_16K_8000(False)
                    逆アセ_リスト2_16K_C000(False)
                    ' Same reset as mapper 5 type 2: two 16K windows, with windows 3 and 4
                    ' blanked.
                    Label_リスト3_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト3.Text = " MAP:--------- "
                    クリア読込時_アセンブル3()
                    Label_リスト4_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト4.Text = " MAP:--------- "
                    クリア読込時_アセンブル4()
                    リストタイプ = 3
                ElseIf CmbBox_タイプ.SelectedIndex = 5 Then
                    逆アセ_リスト1_32K_8000()
                    Label_リスト2_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト2.Text = " MAP:--------- "
                    クリア読込時_アセンブル2()
                    Label_リスト3_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト3.Text = " MAP:--------- "
                    クリア読込時_アセンブル3()
                    Label_リスト4_B_ROM.Text = "B:-- ROM:------"
                    TabPage_リスト4.Text = " MAP:--------- "
                    クリア読込時_アセンブル4()
                    リストタイプ = 1
                End If
            End If

            タブ優先表示()

            ' Reached only when every listing succeeded. After an exception the checkboxes'
            ' AutoCheck and the save menu stay as they were.
            CkBox_リスト1.AutoCheck = True
            CkBox_リスト2.AutoCheck = True
            CkBox_リスト3.AutoCheck = True
            CkBox_リスト4.AutoCheck = True
            ' Saving is enabled by any run that reaches this point, even one where every checkbox
            ' was unticked and nothing was listed.
            MenuItem_保存.Enabled = True
        Catch ex As Exception
            ' Windows listed before the failure keep their new contents; later ones are left
            ' untouched.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
#End Region
#End Region


    ''' <summary>
    ''' Lists $8000-$9FFF from the bank chosen in list 1's combo and copies it to M_MAP at $8000.
    ''' There is no fixed option, so list 1 stays checked.
    ''' </summary>
    Sub 逆アセ_リスト1_8K_8000()
        ' When list 1 is unticked, nothing below runs: no tab change, no listing and no M_MAP
        ' copy.
        If CkBox_リスト1.Checked = True Then
            ' list is a shared field. Every window method repoints it, so after a multi-window run
            ' it refers to the last window listed.
            list = ListView_リスト1_アセンブラ表示
            開始アドレス = 32768 '8000
            タブ_開始アドレス = "8000"
            タブ_終了アドレス = "9FFF"
            ' RomNo is only passed on to the shared field バンクNo and is never parsed as a number.
            Dim RomNo As String
            Dim RomAdd As String
            ' SelectedItem is an Object, so Substring is late-bound. Characters 0-1 give the bank
            ' text and characters 3-7 the five-digit hex ROM offset. A missing selection or
            ' non-hex text throws, and the handler's Catch stops the run.
            RomNo = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(0, 2)
            ' Substring(3, 5) needs at least 8 characters. For an item reading "03 0C010", RomNo
            ' is "03" and RomAdd is "0C010".
            RomAdd = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ' Continuing the example, "0C010" in base 16 is 49168. Five hex digits reach at most
            ' &HFFFFF, which is 1048575.
            ROMアドレス = Convert.ToInt32(RomAdd, 16)

            ' ROM_START_ADDR is the source index for the Array.Copy below. ROMアドレス gives the end
            ' offset passed to 逆アセ開始, here ROMアドレス + 8191.
            ROM_START_ADDR = ROMアドレス

            ' Each window method selects its own tab, so with several windows the last one called
            ' is the one selected here.
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()
            レングス_リスト別(0) = 8192 '2000
            逆アセ開始(8191, ROMアドレス + 8192 - 1)
            タブ設定2_リスト1()
            ' Throws when ROM_START_ADDR + 8192 runs past the end of ROM_DATA. The Catch in the
            ' button handler then skips every window not yet listed.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &H8000, 8192)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the 8K method, over 16384 bytes at $8000-$BFFF. The button handler passes 固定 =
    ''' True only for mappers 92, 97 and 180.
    ''' </summary>
    Sub 逆アセ_リスト1_16K_8000(ByVal 固定 As Boolean)
        If CkBox_リスト1.Checked = True Then
            list = ListView_リスト1_アセンブラ表示
            開始アドレス = 32768 '8000
            タブ_開始アドレス = "8000"
            タブ_終了アドレス = "BFFF"
            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)


            ROM_START_ADDR = ROMアドレス

            ' The tab is selected before listing. With two windows, window 2's method later moves
            ' the selection to tab 1.
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()
            レングス_リスト別(0) = 16384 '4000

            逆アセ開始(16383, ROMアドレス + 16384 - 1)

            タブ設定2_リスト1()
            ' Only $8000-$BFFF is written here. M_MAP from $C000 up is filled by the window-2
            ' method that the handler calls next.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &H8000, 16384)

            ' A fixed bank is listed once and then unchecked, so later clicks skip this window and
            ' keep its listing and its M_MAP bytes.
            If 固定 = True Then
                ' The box is unticked only after the copy succeeds. If anything above throws, list
                ' 1 stays ticked and the next click lists it again.
                CkBox_リスト1.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no 固定 flag, so this method never unticks list 1. The end offset passed to 逆アセ開始 is
    ''' ROMアドレス + 32767.
    ''' </summary>
    Sub 逆アセ_リスト1_32K_8000()
        If CkBox_リスト1.Checked = True Then
            list = ListView_リスト1_アセンブラ表示
            開始アドレス = 32768 '8000
            タブ_開始アドレス = "8000"
            タブ_終了アドレス = "FFFF"
            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)

            ROM_START_ADDR = ROMアドレス

            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()
            レングス_リスト別(0) = 32768 '8000
            逆アセ開始(32767, ROMアドレス + 32768 - 1)

            タブ設定2_リスト1()
            ' One copy fills all of $8000-$FFFF in M_MAP, replacing whatever earlier 8K or 16K
            ' windows had placed there.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &H8000, 32768)
        End If
    End Sub

    ''' <summary>
    ''' Starts at CPU address 0 and lists 65536 bytes from the chosen ROM offset, while M_MAP
    ''' receives the first 32768 of them.
    ''' </summary>
    Sub 逆アセ_リスト1_32Kx2_MAP3()
        ' Called only for mapper 3 with PRG_SIZE_INT = 64. From offset 0 the end passed to 逆アセ開始
        ' is 65535.
        If CkBox_リスト1.Checked = True Then

            list = ListView_リスト1_アセンブラ表示
            開始アドレス = 0
            タブ_開始アドレス = "0000"
            タブ_終了アドレス = "FFFF"
            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)

            ROM_START_ADDR = ROMアドレス

            ' Uses the same tab and the same レングス_リスト別(0) slot as the other list 1 methods, with
            ' the largest length, 65536.
            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()
            レングス_リスト別(0) = 65536 '10000
            逆アセ開始(65535, ROMアドレス + 65536 - 1)

            タブ設定2_リスト1()
            ' The copy length is 32768, half the listed length.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, 0, 32768)
        End If
    End Sub

    ''' <summary>
    ''' Serves mappers 0, 87 and 185, and MAP_OTHER with a 16K PRG. PRG_SIZE_INT chooses between a
    ''' 16K listing at a selectable base and a 32K listing at $8000.
    ''' </summary>
    Sub 逆アセ_リスト1_32K_8000_MAP0()
        If CkBox_リスト1.Checked = True Then
            list = ListView_リスト1_アセンブラ表示
            ' Only type 0 ($C000) and type 1 ($8000) set the start here. Any other index leaves
            ' 開始アドレス and the tab strings from the previous window.
            If PRG_SIZE_INT = 16 Then
                If CmbBox_タイプ.SelectedIndex = 0 Then
                    開始アドレス = 49152 'C000
                    タブ_開始アドレス = "C000"
                    タブ_終了アドレス = "FFFF"
                ElseIf CmbBox_タイプ.SelectedIndex = 1 Then
                    開始アドレス = 32768 '8000
                    タブ_開始アドレス = "8000"
                    タブ_終了アドレス = "BFFF"
                End If
            Else
                開始アドレス = 32768 '8000
                タブ_開始アドレス = "8000"
                タブ_終了アドレス = "FFFF"
            End If

            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト1_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)


            ROM_START_ADDR = ROMアドレス

            TabControl1.SelectedIndex = 0
            タブ設定_リスト1()
            ' Repeats the PRG_SIZE_INT test above, so the 16K length pairs with the base chosen
            ' there. With type 0, 16384 bytes are listed from $C000 up to $FFFF.
            If PRG_SIZE_INT = 16 Then
                レングス_リスト別(0) = 16384 '4000
                逆アセ開始(16383, ROMアドレス + 16384 - 1)

                ' A 16K image goes into both halves, so $8000-$BFFF and $C000-$FFFF hold the same
                ' bytes whichever start address was chosen.
                Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &H8000, 16384)
                Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HC000, 16384)

            Else
                レングス_リスト別(0) = 32768 '8000
                逆アセ開始(32767, ROMアドレス + 32768 - 1)

                ' Unlike the other window methods, this one runs タブ設定2_リスト1 after the M_MAP copy
                ' rather than before it.
                Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &H8000, 32768)

            End If

            タブ設定2_リスト1()
        End If
    End Sub

    ''' <summary>
    ''' M_MAP is indexed by CPU address, so this window goes to $A000.
    ''' </summary>
    Sub 逆アセ_リスト2_8K_A000(ByVal 固定 As Boolean)
        ' Window 2 at $A000 for the four-8K layouts. The handler passes 固定 = True only for mapper
        ' 9.
        If CkBox_リスト2.Checked = True Then
            list = ListView_リスト2_アセンブラ表示
            開始アドレス = 40960 'A000
            タブ_開始アドレス = "A000"
            タブ_終了アドレス = "BFFF"
            Dim RomNo As String
            Dim RomAdd As String
            ' List 2 reads its own combo box, CmbBox_リスト2_ROM範囲, with the bank and offset at the
            ' same character positions as list 1's.
            RomNo = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)

            ROM_START_ADDR = ROMアドレス

            ' Tab index 1 belongs to list 2. Its length goes into レングス_リスト別(1), so each list keeps
            ' its own slot.
            TabControl1.SelectedIndex = 1
            タブ設定_リスト2()
            レングス_リスト別(1) = 8192 '2000

            逆アセ開始(8191, ROMアドレス + 8192 - 1)

            タブ設定2_リスト2()
            ' This 8K copy fills only $A000-$BFFF. $C000 and up come from the window-3 and
            ' window-4 methods.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HA000, 8192)



            If 固定 = True Then
                CkBox_リスト2.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Window 2 at $C000 follows a 16K window 1 at $8000. It is used by mapper 5 type 1, mappers 24
    ''' and 26, and MAP_OTHER type 3.
    ''' </summary>
    Sub 逆アセ_リスト2_8K_C000(ByVal 固定 As Boolean)
        If CkBox_リスト2.Checked = True Then
            list = ListView_リスト2_アセンブラ表示
            開始アドレス = 49152 'C000
            タブ_開始アドレス = "C000"
            タブ_終了アドレス = "DFFF"
            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)

            ROM_START_ADDR = ROMアドレス

            TabControl1.SelectedIndex = 1
            タブ設定_リスト2()
            レングス_リスト別(1) = 8192 '2000
            逆アセ開始(8191, ROMアドレス + 8192 - 1)

            タブ設定2_リスト2()
            ' $C000-$DFFF is filled here, and $E000-$FFFF is left to the window-3 method at $E000.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HC000, 8192)

            If 固定 = True Then
                CkBox_リスト2.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Window 2 as a 16K span at $A000-$DFFF. In the handler it is used only by MAP_OTHER type 2,
    ''' between 8K windows at $8000 and $E000.
    ''' </summary>
    Sub 逆アセ_リスト2_16K_A000(ByVal 固定 As Boolean)
        If CkBox_リスト2.Checked = True Then
            list = ListView_リスト2_アセンブラ表示
            開始アドレス = 40960 'A000
            タブ_開始アドレス = "A000"
            タブ_終了アドレス = "DFFF"
            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)

            ROM_START_ADDR = ROMアドレス

            TabControl1.SelectedIndex = 1
            タブ設定_リスト2()
            レングス_リスト別(1) = 16384 '4000

            逆アセ開始(16383, ROMアドレス + 16384 - 1)

            タブ設定2_リスト2()
            ' 16384 bytes from $A000 end at $DFFF, leaving $E000-$FFFF to window 3.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HA000, 16384)


            If 固定 = True Then
                CkBox_リスト2.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Window 2 as the upper 16K at $C000-$FFFF. The mapper 2 group passes 固定 = True, so only that
    ''' group lists this bank once and keeps it.
    ''' </summary>
    Sub 逆アセ_リスト2_16K_C000(ByVal 固定 As Boolean)
        If CkBox_リスト2.Checked = True Then
            list = ListView_リスト2_アセンブラ表示
            開始アドレス = 49152 'C000
            タブ_開始アドレス = "C000"
            タブ_終了アドレス = "FFFF"

            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)



            ROM_START_ADDR = ROMアドレス

            TabControl1.SelectedIndex = 1
            タブ設定_リスト2()
            レングス_リスト別(1) = 16384 '4000

            逆アセ開始(16383, ROMアドレス + 16384 - 1)

            タブ設定2_リスト2()
            ' Together with a 16K window 1, this copy completes $8000-$FFFF of M_MAP.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HC000, 16384)

            If 固定 = True Then
                CkBox_リスト2.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Window 2 over 24576 bytes (&amp;H6000), from $A000 to $FFFF. The end offset passed is
    ''' ROMアドレス + 24575.
    ''' </summary>
    Sub 逆アセ_リスト2_24K_A000(ByVal 固定 As Boolean)
        If CkBox_リスト2.Checked = True Then
            list = ListView_リスト2_アセンブラ表示
            開始アドレス = 40960 'A000
            タブ_開始アドレス = "A000"
            タブ_終了アドレス = "FFFF"

            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト2_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)


            ROM_START_ADDR = ROMアドレス

            TabControl1.SelectedIndex = 1
            タブ設定_リスト2()
            レングス_リスト別(1) = 24576 '6000

            逆アセ開始(24575, ROMアドレス + 24576 - 1)


            タブ設定2_リスト2()
            ' &HA000 + 24576 is 65536, so the copy's last index is &HFFFF.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HA000, 24576)


            If 固定 = True Then
                CkBox_リスト2.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Window 3 at $C000-$DFFF in the four-8K layouts. Mapper 9 and the mapper 33 group pass 固定 =
    ''' True.
    ''' </summary>
    Sub 逆アセ_リスト3_8K_C000(ByVal 固定 As Boolean)
        If CkBox_リスト3.Checked = True Then
            list = ListView_リスト3_アセンブラ表示
            開始アドレス = 49152 'C000
            タブ_開始アドレス = "C000"
            タブ_終了アドレス = "DFFF"
            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト3_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト3_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)

            ROM_START_ADDR = ROMアドレス

            ' Tab index 2 and slot レングス_リスト別(2) belong to list 3.
            TabControl1.SelectedIndex = 2
            タブ設定_リスト3()
            レングス_リスト別(2) = 8192 '2000
            逆アセ開始(8191, ROMアドレス + 8192 - 1)

            タブ設定2_リスト3()
            ' Writes $C000-$DFFF. In the four-8K layouts, window 4 then fills $E000-$FFFF.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HC000, 8192)


            If 固定 = True Then
                CkBox_リスト3.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Window 3 as the last 8K, $E000-$FFFF. It is used when window 1 or 2 is 16K. Mappers 24 and
    ''' 26 pass 固定 = True.
    ''' </summary>
    Sub 逆アセ_リスト3_8K_E000(ByVal 固定 As Boolean)
        If CkBox_リスト3.Checked = True Then
            list = ListView_リスト3_アセンブラ表示
            開始アドレス = 57344 'E000
            タブ_開始アドレス = "E000"
            タブ_終了アドレス = "FFFF"
            Dim RomNo As String
            Dim RomAdd As String
            RomNo = CmbBox_リスト3_ROM範囲.SelectedItem.Substring(0, 2)
            RomAdd = CmbBox_リスト3_ROM範囲.SelectedItem.Substring(3, 5)
            バンクNo = RomNo
            ROMアドレス = Convert.ToInt32(RomAdd, 16)

            ROM_START_ADDR = ROMアドレス

            TabControl1.SelectedIndex = 2
            タブ設定_リスト3()
            レングス_リスト別(2) = 8192 '2000
            逆アセ開始(8191, ROMアドレス + 8192 - 1)

            タブ設定2_リスト3()
            ' Fills $E000-$FFFF, the top of M_MAP, for the three-window layouts.
            Array.Copy(ROM_DATA, ROM_START_ADDR, M_MAP, &HE000, 8192)


            ' As in the other methods, a fixed window is unticked only after its listing and copy
            ' complete without an exception.
            If 固定 = True Then
                CkBox_リスト3.Checked = False
            End If
        End If
    End Sub


End Class
