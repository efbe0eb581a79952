' Sets up the form for several cartridge modes and runs the LOROM and HIROM disassembly buttons.
' Each 初期設定 routine selects one settings tab and disables the other five. It also refills the two
' bank lists that the ROM search group shares (ComboBox_JSRバンク単位_2 and ComboBox_OPCR_4) with that
' mode's banks. The SDD1 and SPC7110 setups copy 一時保存 into ArDataPCE, which the hex-formatting
' helpers then read. Clearing runs in a chain: エラー用クリア calls オールクリア, which resets the assembler
' lists and the search panel. The disassembly handlers set the shared values バンクNo, 開始アドレス,
' ROMアドレス and レングス before each 逆アセ開始 call, either once for a single block or sixteen times for a
' full range.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows tab index 2 and leaves only TabPage3_設定 enabled. The bank argument goes straight to
    ''' コンボバンクSA1, where zero picks the SKIP layout and any other value picks LINEAR.
    ''' </summary>
    Public Sub 初期設定SA1(bank As Integer)
        タブ設定.SelectedIndex = 2
        TabPage1_設定.Enabled = False
        TabPage2_設定.Enabled = False
        TabPage3_設定.Enabled = True
        TabPage4_設定.Enabled = False
        TabPage5_設定.Enabled = False
        TabPage6_設定.Enabled = False
        コンボバンクSA1(bank)
        GroupBox_ROM検索.Text = "アドレス検索 (メモリマップ)"
        RadioButton_IOポート.Checked = True
    End Sub

    ''' <summary>
    ''' Rebuilds the SA1 combos and the two shared search bank lists. Every list is cleared first,
    ''' so repeated calls do not stack duplicates. Both branches give each list at least one item,
    ''' so the SelectedIndex = 0 assignments at the end stay in range.
    ''' </summary>
    Public Sub コンボバンクSA1(bank As Integer)
        CmbBox_バンク設定_SA1.Items.Clear()
        CmbBox_サイズ設定_SA1.Items.Clear()
        CmbBox_アドレス設定_SA1.Items.Clear()
        ComboBox_JSRバンク単位_2.Items.Clear()
        ComboBox_OPCR_4.Items.Clear()
        ' Only bank = 0 gives the SKIP layout. The FAST handler passes &HC0 and so gets LINEAR.
        If bank = 0 Then
            Label_SA1.Text = "SKIP"
            Button_B00_逆アセ_SA1.Enabled = False
            ' Each entry covers 16 banks: i = &H10 gives "10-1F". This loop and the next give
            ' 00-0F to 30-3F and 80-8F to B0-BF, eight entries in all.
            For i = &H0 To &H30 Step &H10
                CmbBox_バンク設定_SA1.Items.Add(Hex(i).PadLeft(2, "0") & "-" & Hex(i + 15).PadLeft(2, "0"))
            Next
            For i = &H80 To &HB0 Step &H10
                CmbBox_バンク設定_SA1.Items.Add(Hex(i).PadLeft(2, "0") & "-" & Hex(i + 15).PadLeft(2, "0"))
            Next
            ' Sixteen start addresses, from 00:8000 to 0F:8000.
            For i = 0 To 15 Step 1
                CmbBox_アドレス設定_SA1.Items.Add(Hex(i).PadLeft(2, "0") & ":8000")
            Next
            CmbBox_サイズ設定_SA1.Items.Add("00:8000[32K]")
            CmbBox_サイズ設定_SA1.Items.Add("10:0000[1024K]")
            ' Search lists get 00-3F and then 80-BF, 128 entries of two hex digits, so index 0 is
            ' "00".
            For i = 0 To 63 Step 1
                ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0"))
                ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0"))
            Next
            For i = 128 To 191 Step 1
                ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0"))
                ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0"))
            Next
        Else
            Label_SA1.Text = "LINEAR"
            Button_B00_逆アセ_SA1.Enabled = True
            ' LINEAR lists the four ranges C0-CF to F0-FF, and its start addresses sit at offset
            ' 0000 rather than 8000.
            For i = &HC0 To &HF0 Step &H10
                CmbBox_バンク設定_SA1.Items.Add(Hex(i).PadLeft(2, "0") & "-" & Hex(i + 15).PadLeft(2, "0"))
            Next
            For i = 0 To 15 Step 1
                CmbBox_アドレス設定_SA1.Items.Add(Hex(i).PadLeft(2, "0") & ":0000")
            Next
            CmbBox_サイズ設定_SA1.Items.Add("01:0000[64K]")
            CmbBox_サイズ設定_SA1.Items.Add("10:0000[1024K]")
            ' Banks C0 to FF, 64 entries, so index 0 is "C0".
            For i = 192 To 255 Step 1
                ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0"))
                ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0"))
            Next
        End If
        CmbBox_バンク設定_SA1.SelectedIndex = 0
        CmbBox_アドレス設定_SA1.SelectedIndex = 0
        CmbBox_サイズ設定_SA1.SelectedIndex = 0
        ComboBox_JSRバンク単位_2.SelectedIndex = 0
        ComboBox_OPCR_4.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button is checked and when it is unchecked. The Checked
    ''' test makes only the newly checked button rebuild and clear, so the pair does not run twice
    ''' per toggle.
    ''' </summary>
    Private Sub RB_SA1_SLOW_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_SA1_SLOW.CheckedChanged
        If RB_SA1_SLOW.Checked = True Then
            ROM_MODE = &H23
            コンボバンクSA1(0)
            タブSA1表示(0)
            オールクリア()
        End If
    End Sub

    Private Sub RB_SA1_FAST_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles RB_SA1_FAST.CheckedChanged
        If RB_SA1_FAST.Checked = True Then
            ' &HC0 is nonzero, so both calls below take the LINEAR path.
            ROM_MODE = &H33
            コンボバンクSA1(&HC0)
            タブSA1表示(&HC0)
            オールクリア()
        End If
    End Sub

    ''' <summary>
    ''' Copies 一時保存 into a newly sized ArDataPCE, then lists one address per 64 KiB of that copy.
    ''' ワード, トリプル and the _備考 helpers read this copy, not 一時保存.
    ''' </summary>
    Public Sub 初期設定SDD1()
        Dim i As Integer

        ' ReDim to Length - 1 makes the array exactly as long as 一時保存.
        ReDim ArDataPCE(一時保存.Length - 1)
        For i = 0 To 一時保存.Length - 1
            ArDataPCE(i) = 一時保存(i)
        Next

        CmbBox_アドレス設定_SDD1.Items.Clear()
        ComboBox_JSRバンク単位_2.Items.Clear()
        ComboBox_OPCR_4.Items.Clear()
        ' Length / 65536 is floating-point, and the bound is rounded to an Integer. A 2097152-byte
        ' image gives 31, so 00:0000 to 1F:0000 are listed. 100000 bytes gives 0.53, which rounds
        ' to 1, so a partial bank over half full still gets an entry.
        For i = &H0 To ArDataPCE.Length / 65536 - 1 Step 1
            CmbBox_アドレス設定_SDD1.Items.Add(Hex(i).PadLeft(2, "0") & ":0000")
        Next

        タブ設定.SelectedIndex = 3
        TabPage1_設定.Enabled = False
        TabPage2_設定.Enabled = False
        TabPage3_設定.Enabled = False
        TabPage4_設定.Enabled = True
        TabPage5_設定.Enabled = False
        TabPage6_設定.Enabled = False


        ' Uses the same bound as the address list, so the search lists get one "NN (ROM)" entry
        ' per listed bank.
        For i = &H0 To ArDataPCE.Length / 65536 - 1 Step 1
            ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0") & " (ROM)")
            ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0") & " (ROM)")
        Next

        ' The bank and size combos for SDD1 are not filled in this routine, so setting index 0
        ' depends on the items they already hold.
        CmbBox_バンク設定_SDD1.SelectedIndex = 0
        CmbBox_アドレス設定_SDD1.SelectedIndex = 0
        CmbBox_サイズ設定_SDD1.SelectedIndex = 0
        ComboBox_JSRバンク単位_2.SelectedIndex = 0
        ComboBox_OPCR_4.SelectedIndex = 0
        GroupBox_ROM検索.Text = "ROMアドレス検索"
        RadioButton_IOポート.Checked = True
    End Sub

    ''' <summary>
    ''' Copies the data the same way as the SDD1 setup. The shared search lists, however, start with
    ''' the fixed banks 80 to BF and then add one "NN (ROM)" entry per 64 KiB of data, so index 0
    ''' selects "80".
    ''' </summary>
    Public Sub 初期設定SPC7110()
        Dim i As Integer

        ReDim ArDataPCE(一時保存.Length - 1)
        For i = 0 To 一時保存.Length - 1
            ArDataPCE(i) = 一時保存(i)
        Next

        CmbBox_アドレス設定_SPC2.Items.Clear()
        ComboBox_JSRバンク単位_2.Items.Clear()
        ComboBox_OPCR_4.Items.Clear()
        For i = &H0 To ArDataPCE.Length / 65536 - 1 Step 1
            CmbBox_アドレス設定_SPC2.Items.Add(Hex(i).PadLeft(2, "0") & ":0000")
        Next

        タブ設定.SelectedIndex = 4
        TabPage1_設定.Enabled = False
        TabPage2_設定.Enabled = False
        TabPage3_設定.Enabled = False
        TabPage4_設定.Enabled = False
        TabPage5_設定.Enabled = True
        TabPage6_設定.Enabled = False

        ' 64 fixed entries placed ahead of the per-bank ROM entries.
        For i = &H80 To &HBF Step 1
            ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0"))
            ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0"))
        Next

        For i = &H0 To ArDataPCE.Length / 65536 - 1 Step 1
            ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0") & " (ROM)")
            ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0") & " (ROM)")
        Next

        CmbBox_バンク設定_SPC1.SelectedIndex = 0
        CmbBox_バンク設定_SPC2.SelectedIndex = 0
        CmbBox_アドレス設定_SPC1.SelectedIndex = 0
        CmbBox_アドレス設定_SPC2.SelectedIndex = 0
        CmbBox_サイズ設定_SPC1.SelectedIndex = 0
        CmbBox_サイズ設定_SPC2.SelectedIndex = 0
        ComboBox_JSRバンク単位_2.SelectedIndex = 0
        ComboBox_OPCR_4.SelectedIndex = 0
        GroupBox_ROM検索.Text = "アドレス検索 (メモリマップ)"
        RadioButton_IOポート.Checked = True
    End Sub

    ''' <summary>
    ''' Runs on Click of any of the three SPC1 combos and checks the MIRROR radio button. The SPC2
    ''' handler below checks NORMAL, so the radio state follows whichever combo group was clicked
    ''' last.
    ''' </summary>
    Private Sub CmbBox_バンク設定_SPC1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbBox_サイズ設定_SPC1.Click, CmbBox_アドレス設定_SPC1.Click, CmbBox_バンク設定_SPC1.Click
        RadioButton_SPC_MIRROR.Checked = True
    End Sub

    Private Sub CmbBox_バンク設定_SPC2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbBox_サイズ設定_SPC2.Click, CmbBox_アドレス設定_SPC2.Click, CmbBox_バンク設定_SPC2.Click
        RadioButton_SPC_NORMAL.Checked = True
    End Sub

    ''' <summary>
    ''' Shows the sixth tab and fills the shared search lists with 40-7F and then C0-FF, 128
    ''' entries. No ROM data is copied here.
    ''' </summary>
    Public Sub 初期設定特殊()

        タブ設定.SelectedIndex = 5
        TabPage1_設定.Enabled = False
        TabPage2_設定.Enabled = False
        TabPage3_設定.Enabled = False
        TabPage4_設定.Enabled = False
        TabPage5_設定.Enabled = False
        TabPage6_設定.Enabled = True
        ComboBox_JSRバンク単位_2.Items.Clear()
        ComboBox_OPCR_4.Items.Clear()
        For i = &H40 To &H7F Step 1
            ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0"))
            ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0"))
        Next
        For i = &HC0 To &HFF Step 1
            ComboBox_JSRバンク単位_2.Items.Add(Hex(i).PadLeft(2, "0"))
            ComboBox_OPCR_4.Items.Add(Hex(i).PadLeft(2, "0"))
        Next
        ComboBox_JSRバンク単位_2.SelectedIndex = 0
        ComboBox_OPCR_4.SelectedIndex = 0
        GroupBox_ROM検索.Text = "アドレス検索 (メモリマップ)"
        RadioButton_IOポート.Checked = True
    End Sub

#Region "逆アセ用_PCE"

    ''' <summary>
    ''' Formats two bytes of 一時保存 as four hex digits, with ADD1's byte first: &amp;H12 at ADD1 and
    ''' &amp;H34 at ADD2 give "1234". It has no As clause, so the string comes back as Object.
    ''' </summary>
    Public Function ワード一時(ADD1 As Integer, ADD2 As Integer)
        ワード一時 = Hex(一時保存(ADD1)).PadLeft(2, "0") & Hex(一時保存(ADD2)).PadLeft(2, "0")
    End Function

    ''' <summary>
    ''' Same format as ワード一時, but reads ArDataPCE. For a little-endian word at p, passing (p + 1, p)
    ''' shows the high byte first.
    ''' </summary>
    Public Function ワード(ADD1 As Integer, ADD2 As Integer)
        ワード = Hex(ArDataPCE(ADD1)).PadLeft(2, "0") & Hex(ArDataPCE(ADD2)).PadLeft(2, "0")
    End Function

    ''' <summary>
    ''' Three bytes shown as "XX:XXXX": &amp;H01, &amp;H12, &amp;H34 give "01:1234".
    ''' </summary>
    Public Function トリプル(ADD1 As Integer, ADD2 As Integer, ADD3 As Integer)
        トリプル = Hex(ArDataPCE(ADD1)).PadLeft(2, "0") & ":" & Hex(ArDataPCE(ADD2)).PadLeft(2, "0") & Hex(ArDataPCE(ADD3)).PadLeft(2, "0")
    End Function

    ''' <summary>
    ''' Adds a space and one byte as two hex digits to the note text: note "X" with &amp;H05 gives
    ''' "X 05".
    ''' </summary>
    Public Function バイト_備考(備考 As String, ADD1 As Integer)
        バイト_備考 = 備考 & " " & Hex(ArDataPCE(ADD1)).PadLeft(2, "0")
    End Function

    ''' <summary>
    ''' Note text plus a space, then the same four-digit form as ワード.
    ''' </summary>
    Public Function ワード_備考(備考 As String, ADD1 As Integer, ADD2 As Integer)
        ワード_備考 = 備考 & " " & Hex(ArDataPCE(ADD1)).PadLeft(2, "0") & Hex(ArDataPCE(ADD2)).PadLeft(2, "0")
    End Function

    ''' <summary>
    ''' Note text plus a space, then the "XX:XXXX" form of トリプル.
    ''' </summary>
    Public Function トリプル_備考(備考 As String, ADD1 As Integer, ADD2 As Integer, ADD3 As Integer)
        トリプル_備考 = 備考 & " " & Hex(ArDataPCE(ADD1)).PadLeft(2, "0") & ":" & Hex(ArDataPCE(ADD2)).PadLeft(2, "0") & Hex(ArDataPCE(ADD3)).PadLeft(2, "0")
    End Function

#End Region

    ''' <summary>
    ''' Disables saving before the assembler lists and search panel are reset. The disassembly
    ''' handlers below enable it again when a run completes.
    ''' </summary>
    Public Sub オールクリア()
        MenuItem_保存.Enabled = False
        クリア初期_アセンブル()
        クリア_ROM検索()
    End Sub

    Public Sub クリア初期_アセンブル()
        タブリスト.SelectedIndex = 0
        For i = 1 To 9 Step 1
            クリア読込時_アセンブル(i)
        Next
        ' Each list uses a pair of M_C slots: list 1 uses 11 and 12, list 2 uses 21 and 22, and so
        ' on up to 91 and 92. meno goes with marking text 1 and mcyc with marking text 2.
        Dim meno As Integer = 11
        Dim mcyc As Integer = 12
        For i = 1 To 9 Step 1
            クリア_メモリ(i, 1, meno)
            クリア_メモリ(i, 2, mcyc)
            meno = meno + 10
            mcyc = mcyc + 10
        Next
    End Sub

    ''' <summary>
    ''' Returns list DATA (1 to 9) to its unloaded state by disabling its marking, bookmark, jump
    ''' and address controls, blanking their text, checking marking button 1 and emptying the
    ''' bookmark combo. リストビュー is zero-based, so it is indexed with DATA - 1.
    ''' </summary>
    Public Sub クリア読込時_アセンブル(DATA As Integer)
        マーキングラジオボタン(DATA, 1).Enabled = False
        マーキングラジオボタン(DATA, 2).Enabled = False
        マーキングラジオボタン(DATA, 1).Checked = True
        マーキングテキスト(DATA, 1).Enabled = False
        マーキングテキスト(DATA, 2).Enabled = False
        戻るボタン(DATA, 1).Enabled = False
        戻るボタン(DATA, 2).Enabled = False
        クリアボタン(DATA, 1).Enabled = False
        クリアボタン(DATA, 2).Enabled = False
        BM_TEXT(DATA).Enabled = False
        BM_TEXT(DATA).Text = ""
        BM_登録_BTN(DATA).Enabled = False
        BM_TEXT_DEL_BTN(DATA).Enabled = False
        BM_COMB(DATA).Enabled = False
        BM_CONB_DEL_BTN(DATA).Enabled = False
        BM_JMP(DATA).Enabled = False
        BM_COMB(DATA).Items.Clear()
        リストからリストジャンプ(DATA).Enabled = False
        リストからリストジャンプ(DATA).Text = "リスト-(----) → ----"
        アドレスジャンプラベル(DATA).Enabled = False
        ADDR_TEXT(DATA).Enabled = False
        ADDR_TEXT(DATA).Text = ""
        ADDR_TEXT_DEL_BTN(DATA).Enabled = False
        ADDR_JMP_BTN(DATA).Enabled = False
        リストビュー(DATA - 1).Items.Clear()
    End Sub

    ''' <summary>
    ''' Which M_C slot belongs to which marking text is decided by the caller's ADD3.
    ''' </summary>
    Public Sub クリア_メモリ(ADD1 As Integer, ADD2 As Integer, ADD3 As Integer)
        マーキングテキスト(ADD1, ADD2).Text = ""
        M_C(ADD3) = 0
    End Sub

    ''' <summary>
    ''' Resets the search panel to its defaults. The two shared bank lists can be empty here, so
    ''' their index falls back to -1, because 0 on an empty list would throw. The other combos are
    ''' set to 0 directly and rely on already having items.
    ''' </summary>
    Public Sub クリア_ROM検索()
        RadioButton_IOポート.Checked = True
        ComboBox_io.SelectedIndex = 0
        NumericUpDown_コード3行_1行.Value = 1
        NumericUpDown_コード3行_2行.Value = 1
        TextBox_コード3行_1行.Text = ""
        TextBox_コード3行_2行.Text = ""
        TextBox_コード3行_3行.Text = ""
        CheckBox_JSRバンク単位_5.Checked = True
        ComboBox_JSRバンク単位_2.SelectedIndex = If(ComboBox_JSRバンク単位_2.Items.Count > 0, 0, -1)
        ComboBox_JSRバンク単位_4.SelectedIndex = 0
        CheckBox_ALL_OPCR_1.Checked = True
        CheckBox_バンク_OPCR_2.Checked = False
        ComboBox_OPCR_4.SelectedIndex = If(ComboBox_OPCR_4.Items.Count > 0, 0, -1)
        ComboBox_OPOR_ROM検索.SelectedIndex = 0
        TextBox_RAND_OPCR_9.Text = ""
        CheckBox_検索毎にクリア.Checked = False
        ListView_ROMアドレス検索.Items.Clear()
    End Sub

    ''' <summary>
    ''' Without the box checked, results from each search are added to the earlier ones.
    ''' </summary>
    Public Sub 検索毎クリア()
        If CheckBox_検索毎にクリア.Checked = True Then
            ListView_ROMアドレス検索.Items.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Puts placeholder text in the mode, ROM and vector labels and disables the assembler and
    ''' search groups. It then empties the LOROM bank list and runs オールクリア.
    ''' </summary>
    Public Sub エラー用クリア()
        CmbBox_バンク設定_LOROM.Items.Clear()
        GroupBox_アセンブラ.Enabled = False
        GroupBox_ROM検索.Enabled = False
        Lbl_MODE.Text = "MODE:--[---- -----]"
        Lbl_ROM.Text = "ROM:--M SRAM:---KB"
        LinkLabel_COP_N.Text = "C 00:----"
        LinkLabel_BRK_N.Text = "B 00:----"
        LinkLabel_ABT_N.Text = "A 00:----"
        LinkLabel_NMI_N.Text = "N 00:----"
        LinkLabel_IRQ_N.Text = "I 00:----"
        LinkLabel_COP_V.Text = "C 00:----"
        LinkLabel_ABT_V.Text = "A 00:----"
        LinkLabel_NMI_V.Text = "N 00:----"
        LinkLabel_RST_V.Text = "R 00:----"
        LinkLabel_IRQ_V.Text = "I 00:----"
        TxtBox_NESファイル.Text = ""
        オールクリア()
    End Sub

    ''' <summary>
    ''' Disassembles the LOROM selection into list. SIZE1 = 0 does one block whose position comes
    ''' from the calculation helpers. Any other size walks 16 blocks of 32 KiB, each shown at offset
    ''' 8000.
    ''' </summary>
    Private Sub Button_アセンブラ表示_Click(sender As System.Object, e As System.EventArgs) Handles Button_アセンブラ表示_LOROM.Click
        Try
            Dim MODE, BANK1, ADDR1, SIZE1 As Integer
            MODE = ROM_MODE
            BANK1 = CmbBox_バンク設定_LOROM.SelectedIndex
            ADDR1 = CmbBox_アドレス設定_LOROM.SelectedIndex
            SIZE1 = CmbBox_サイズ設定_LOROM.SelectedIndex
            ' With mode &H20 and SLOW, bank index 7 with address index 14 or 15 is refused with a
            ' RAM-area warning. This check runs before the buttons are disabled, so they stay
            ' usable.
            If MODE = &H20 And RB_LOROM_SLOW.Checked = True Then
                If BANK1 = 7 Then
                    If ADDR1 = 14 Or ADDR1 = 15 Then
                        MsgBox("RAM領域のため逆アセンブルはできません。", MsgBoxStyle.Exclamation, "RAM領域")
                        Exit Sub
                    End If
                End If
            End If
            ' Disabled for the run because the DoEvents call in the loop lets clicks through. Both
            ' the normal path and the Catch enable it again.
            Button_アセンブラ表示_LOROM.Enabled = False
            If RB_LOROM_FAST.Checked = True Then
                Button_B00_逆アセ_LOROM.Enabled = False
            End If
            ' レングス and ROMアドレス are passed on without being assigned in this branch, so they hold
            ' whatever values are current after the helper calls above. Keep the helper calls in
            ' this order.
            If SIZE1 = 0 Then
                先頭バンクNo変換(MODE, 0, BANK1)
                開始バンク計算(MODE, 4, ADDR1)
                開始アドレス計算(MODE, 4, ADDR1)
                ROMアドレス計算(MODE, 2, BANK1, 41, ADDR1)
                レングス計算(MODE, 6, SIZE1)
                リスト別_レングス保存(BANK1, レングス)
                逆アセ初期設定(BANK1)
                スキップカウントラベル初期1(バンクNo)
                ' BeginUpdate stops list from redrawing while rows are added. Every path must
                ' reach EndUpdate, so the Catch calls it too.
                list.BeginUpdate()
                逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                list.EndUpdate()
                逆アセ最終設定(BANK1)
            Else
                ' Full-range path: 16 blocks of 32768 bytes, 524288 in all, which matches the
                ' length saved for the list.
                Dim ICH As Integer
                先頭バンクNo変換(MODE, 0, BANK1)
                バンクNo = 先頭バンクNo
                開始アドレス = 32768
                ROMアドレス = CRAT_INFO(MODE, 2, BANK1) * 65536
                レングス = 32768
                リスト別_レングス保存(BANK1, 524288)
                逆アセ初期設定(BANK1)
                list.BeginUpdate()
                ' Each pass labels and disassembles the current block, then moves バンクNo up by one
                ' and ROMアドレス up by 32768. With a base of 2, the blocks start at 131072, then
                ' 163840, and so on. The values set on the final pass are never disassembled.
                For ICH = 1 To 16 Step 1
                    スキップカウントラベル初期2(CRAT_INFO(MODE, 0, BANK1), ICH - 1)
                    逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                    バンクNo = 先頭バンクNo + ICH
                    開始アドレス = 32768
                    ROMアドレス = CRAT_INFO(MODE, 2, BANK1) * 65536 + ICH * 32768
                    レングス = 32768
                    ' Keeps the window responsive between blocks. A_Reg and XY_Reg are set True
                    ' before each following block.
                    Application.DoEvents()
                    A_Reg = True
                    XY_Reg = True
                Next
                list.EndUpdate()
                逆アセ最終設定(BANK1)
            End If
            Button_アセンブラ表示_LOROM.Enabled = True
            If RB_LOROM_FAST.Checked = True Then
                Button_B00_逆アセ_LOROM.Enabled = True
            End If
            MenuItem_保存.Enabled = True
            タブリスト.Enabled = True
        Catch ex As Exception
            ' Closes a BeginUpdate that the failure may have left open.
            If list IsNot Nothing Then list.EndUpdate()
            Button_アセンブラ表示_LOROM.Enabled = True
            If RB_LOROM_FAST.Checked = True Then
                Button_B00_逆アセ_LOROM.Enabled = True
            End If
            ' Any exception ends the run with this message, after the buttons are re-enabled.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' With RadioButton_HiROM_NORMAL checked, the HIROM2 combos drive 64 KiB blocks at offset 0000,
    ''' saved under list BANK1 + 4. Otherwise the HIROM1 combos drive 32 KiB blocks at offset 8000,
    ''' saved under list BANK1.
    ''' </summary>
    Private Sub Button_アセンブラ表示_HIROM_Click(sender As System.Object, e As System.EventArgs) Handles Button_アセンブラ表示_HIROM.Click
        Try
            If RadioButton_HiROM_NORMAL.Checked = True Then
                If RB_HIROM_SLOW.Checked = True Then
                    ' In NORMAL with SLOW, bank index 3 with address index 14 or 15 is refused as
                    ' a RAM area before any button is disabled.
                    If CmbBox_バンク設定_HIROM2.SelectedIndex = 3 Then
                        If CmbBox_アドレス設定_HIROM2.SelectedIndex = 14 Or CmbBox_アドレス設定_HIROM2.SelectedIndex = 15 Then
                            MsgBox("RAM領域のため逆アセンブルはできません。", MsgBoxStyle.Exclamation, "RAM領域")
                            Exit Sub
                        End If
                    End If
                End If
            End If
            Button_アセンブラ表示_HIROM.Enabled = False
            If RB_HIROM_FAST.Checked = True Then
                Button_B00_逆アセ_HIROM.Enabled = False
            End If
            If RadioButton_HiROM_NORMAL.Checked = True Then
                Dim MODE, BANK1, ADDR1, SIZE1 As Integer
                MODE = ROM_MODE
                BANK1 = CmbBox_バンク設定_HIROM2.SelectedIndex
                ADDR1 = CmbBox_アドレス設定_HIROM2.SelectedIndex
                SIZE1 = CmbBox_サイズ設定_HIROM2.SelectedIndex
                If SIZE1 = 0 Then
                    先頭バンクNo変換(MODE, 1, BANK1)
                    開始バンク計算(MODE, 5, ADDR1)
                    開始アドレス計算(MODE, 5, ADDR1)
                    ROMアドレス計算(MODE, 3, BANK1, 51, ADDR1)
                    レングス計算(MODE, 7, SIZE1)
                    リスト別_レングス保存(BANK1 + 4, レングス)
                    逆アセ初期設定(BANK1 + 4)
                    スキップカウントラベル初期1(バンクNo)
                    list.BeginUpdate()
                    逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                    list.EndUpdate()
                    逆アセ最終設定(BANK1 + 4)
                Else
                    ' 16 blocks of 65536 bytes, 1048576 saved. Each pass advances by a whole bank,
                    ' so a base of 4 gives ROM offsets 262144, 327680, and so on.
                    Dim ICH As Integer
                    先頭バンクNo変換(MODE, 1, BANK1)
                    バンクNo = 先頭バンクNo
                    開始アドレス = 0
                    ROMアドレス = CRAT_INFO(MODE, 3, BANK1) * 65536
                    レングス = 65536
                    リスト別_レングス保存(BANK1 + 4, 1048576)
                    逆アセ初期設定(BANK1 + 4)
                    list.BeginUpdate()
                    For ICH = 1 To 16 Step 1
                        スキップカウントラベル初期2(CRAT_INFO(MODE, 1, BANK1), ICH - 1)
                        逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                        バンクNo = 先頭バンクNo + ICH
                        開始アドレス = 0
                        ROMアドレス = (CRAT_INFO(MODE, 3, BANK1) + ICH) * 65536
                        レングス = 65536
                        Application.DoEvents()
                        A_Reg = True
                        XY_Reg = True
                    Next
                    list.EndUpdate()
                    逆アセ最終設定(BANK1 + 4)
                End If
            Else
                Dim MODE, BANK1, ADDR1, SIZE1 As Integer
                MODE = ROM_MODE
                BANK1 = CmbBox_バンク設定_HIROM1.SelectedIndex
                ADDR1 = CmbBox_アドレス設定_HIROM1.SelectedIndex
                SIZE1 = CmbBox_サイズ設定_HIROM1.SelectedIndex
                If SIZE1 = 0 Then
                    先頭バンクNo変換(MODE, 0, BANK1)
                    開始バンク計算(MODE, 4, ADDR1)
                    開始アドレス計算(MODE, 4, ADDR1)
                    ROMアドレス計算(MODE, 2, BANK1, 41, ADDR1)
                    レングス計算(MODE, 6, SIZE1)
                    リスト別_レングス保存(BANK1, レングス)
                    逆アセ初期設定(BANK1)
                    スキップカウントラベル初期1(バンクNo)
                    list.BeginUpdate()
                    逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                    list.EndUpdate()
                    逆アセ最終設定(BANK1)
                Else
                    ' Each block here is the upper 32 KiB of its bank. With a base of 2 the first
                    ' starts at 163840 and the next at 229376, which skips each bank's lower half,
                    ' unlike the LOROM loop.
                    Dim ICH As Integer
                    先頭バンクNo変換(MODE, 0, BANK1)
                    バンクNo = 先頭バンクNo
                    開始アドレス = 32768
                    ROMアドレス = CRAT_INFO(MODE, 2, BANK1) * 65536 + 32768
                    レングス = 32768
                    リスト別_レングス保存(BANK1, 524288)
                    逆アセ初期設定(BANK1)
                    list.BeginUpdate()
                    For ICH = 1 To 16 Step 1
                        スキップカウントラベル初期2(CRAT_INFO(MODE, 0, BANK1), ICH - 1)
                        逆アセ開始(レングス - 1, ROMアドレス + レングス - 1)
                        バンクNo = 先頭バンクNo + ICH
                        開始アドレス = 32768
                        ROMアドレス = (CRAT_INFO(MODE, 2, BANK1) + ICH) * 65536 + 32768
                        レングス = 32768
                        Application.DoEvents()
                        A_Reg = True
                        XY_Reg = True
                    Next
                    list.EndUpdate()
                    逆アセ最終設定(BANK1)
                End If
            End If
            Button_アセンブラ表示_HIROM.Enabled = True
            If RB_HIROM_FAST.Checked = True Then
                Button_B00_逆アセ_HIROM.Enabled = True
            End If
            MenuItem_保存.Enabled = True
            タブリスト.Enabled = True
        Catch ex As Exception
            If list IsNot Nothing Then list.EndUpdate()
            Button_アセンブラ表示_HIROM.Enabled = True
            If RB_HIROM_FAST.Checked = True Then
                Button_B00_逆アセ_HIROM.Enabled = True
            End If
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

End Class
