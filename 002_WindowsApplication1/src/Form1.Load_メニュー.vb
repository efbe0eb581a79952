' Sets up the main form when it loads and handles the File and tool menu items. The load handler
' copies the designer's per-list controls into indexed arrays so later code can reach them by list
' number. It then fills the bank, address, size and opcode combo boxes with hex text, runs IOコンボ,
' code65816, マップオフセット and カート情報 in that order, and reads OPC_SMC to fill the opcode lists. A ROM
' path from the command line or from the open dialog is stored in FullFileName, and 拡張子判定 then
' takes over. The other menu items open their own forms, either modally or modelessly.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form1_Load_表示"
    '[Form 1 Load]
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' &H5A is 90, so the window opens 90 pixels from the left edge of the screen, at the very
        ' top.
        Me.Location = New Point(&H5A, 0) '90

        '起動
        タブリスト.SelectedIndex = 0

        リストビュー(0) = ListView_リスト1_アセンブラ表示
        リストビュー(1) = ListView_リスト2_アセンブラ表示
        リストビュー(2) = ListView_リスト3_アセンブラ表示
        リストビュー(3) = ListView_リスト4_アセンブラ表示
        リストビュー(4) = ListView_リスト5_アセンブラ表示
        リストビュー(5) = ListView_リスト6_アセンブラ表示
        リストビュー(6) = ListView_リスト7_アセンブラ表示
        リストビュー(7) = ListView_リスト8_アセンブラ表示
        リストビュー(8) = ListView_リスト9_アセンブラ表示

        'マーキング追加
        マーキングラジオボタン(1, 1) = RadioButton_リスト1_マーキング1
        マーキングラジオボタン(1, 2) = RadioButton_リスト1_マーキング2
        マーキングラジオボタン(2, 1) = RadioButton_リスト2_マーキング1
        マーキングラジオボタン(2, 2) = RadioButton_リスト2_マーキング2
        マーキングラジオボタン(3, 1) = RadioButton_リスト3_マーキング1
        マーキングラジオボタン(3, 2) = RadioButton_リスト3_マーキング2
        マーキングラジオボタン(4, 1) = RadioButton_リスト4_マーキング1
        マーキングラジオボタン(4, 2) = RadioButton_リスト4_マーキング2
        マーキングラジオボタン(5, 1) = RadioButton_リスト5_マーキング1
        マーキングラジオボタン(5, 2) = RadioButton_リスト5_マーキング2
        マーキングラジオボタン(6, 1) = RadioButton_リスト6_マーキング1
        マーキングラジオボタン(6, 2) = RadioButton_リスト6_マーキング2
        マーキングラジオボタン(7, 1) = RadioButton_リスト7_マーキング1
        マーキングラジオボタン(7, 2) = RadioButton_リスト7_マーキング2
        マーキングラジオボタン(8, 1) = RadioButton_リスト8_マーキング1
        マーキングラジオボタン(8, 2) = RadioButton_リスト8_マーキング2
        マーキングラジオボタン(9, 1) = RadioButton_リスト9_マーキング1
        マーキングラジオボタン(9, 2) = RadioButton_リスト9_マーキング2
        '<TextBox>
        マーキングテキスト(1, 1) = TextBox_リスト1_マーキング1
        マーキングテキスト(1, 2) = TextBox_リスト1_マーキング2
        マーキングテキスト(2, 1) = TextBox_リスト2_マーキング1
        マーキングテキスト(2, 2) = TextBox_リスト2_マーキング2
        マーキングテキスト(3, 1) = TextBox_リスト3_マーキング1
        マーキングテキスト(3, 2) = TextBox_リスト3_マーキング2
        マーキングテキスト(4, 1) = TextBox_リスト4_マーキング1
        マーキングテキスト(4, 2) = TextBox_リスト4_マーキング2
        マーキングテキスト(5, 1) = TextBox_リスト5_マーキング1
        マーキングテキスト(5, 2) = TextBox_リスト5_マーキング2
        マーキングテキスト(6, 1) = TextBox_リスト6_マーキング1
        マーキングテキスト(6, 2) = TextBox_リスト6_マーキング2
        マーキングテキスト(7, 1) = TextBox_リスト7_マーキング1
        マーキングテキスト(7, 2) = TextBox_リスト7_マーキング2
        マーキングテキスト(8, 1) = TextBox_リスト8_マーキング1
        マーキングテキスト(8, 2) = TextBox_リスト8_マーキング2
        マーキングテキスト(9, 1) = TextBox_リスト9_マーキング1
        マーキングテキスト(9, 2) = TextBox_リスト9_マーキング2
        '<Button>
        クリアボタン(1, 1) = Buttonリスト1_マーキングクリア1
        クリアボタン(1, 2) = Buttonリスト1_マーキングクリア2
        クリアボタン(2, 1) = Buttonリスト2_マーキングクリア1
        クリアボタン(2, 2) = Buttonリスト2_マーキングクリア2
        クリアボタン(3, 1) = Buttonリスト3_マーキングクリア1
        クリアボタン(3, 2) = Buttonリスト3_マーキングクリア2
        クリアボタン(4, 1) = Buttonリスト4_マーキングクリア1
        クリアボタン(4, 2) = Buttonリスト4_マーキングクリア2
        クリアボタン(5, 1) = Buttonリスト5_マーキングクリア1
        クリアボタン(5, 2) = Buttonリスト5_マーキングクリア2
        クリアボタン(6, 1) = Buttonリスト6_マーキングクリア1
        クリアボタン(6, 2) = Buttonリスト6_マーキングクリア2
        クリアボタン(7, 1) = Buttonリスト7_マーキングクリア1
        クリアボタン(7, 2) = Buttonリスト7_マーキングクリア2
        クリアボタン(8, 1) = Buttonリスト8_マーキングクリア1
        クリアボタン(8, 2) = Buttonリスト8_マーキングクリア2
        クリアボタン(9, 1) = Buttonリスト9_マーキングクリア1
        クリアボタン(9, 2) = Buttonリスト9_マーキングクリア2
        '戻るボタン
        戻るボタン(1, 1) = Button_リスト1_マーキング戻る1
        戻るボタン(1, 2) = Button_リスト1_マーキング戻る2
        戻るボタン(2, 1) = Button_リスト2_マーキング戻る1
        戻るボタン(2, 2) = Button_リスト2_マーキング戻る2
        戻るボタン(3, 1) = Button_リスト3_マーキング戻る1
        戻るボタン(3, 2) = Button_リスト3_マーキング戻る2
        戻るボタン(4, 1) = Button_リスト4_マーキング戻る1
        戻るボタン(4, 2) = Button_リスト4_マーキング戻る2
        戻るボタン(5, 1) = Button_リスト5_マーキング戻る1
        戻るボタン(5, 2) = Button_リスト5_マーキング戻る2
        戻るボタン(6, 1) = Button_リスト6_マーキング戻る1
        戻るボタン(6, 2) = Button_リスト6_マーキング戻る2
        戻るボタン(7, 1) = Button_リスト7_マーキング戻る1
        戻るボタン(7, 2) = Button_リスト7_マーキング戻る2
        戻るボタン(8, 1) = Button_リスト8_マーキング戻る1
        戻るボタン(8, 2) = Button_リスト8_マーキング戻る2
        戻るボタン(9, 1) = Button_リスト9_マーキング戻る1
        戻るボタン(9, 2) = Button_リスト9_マーキング戻る2

        'ADDR追加
        アドレスジャンプラベル(1) = Label_リスト1_アドレスジャンプ
        アドレスジャンプラベル(2) = Label_リスト2_アドレスジャンプ
        アドレスジャンプラベル(3) = Label_リスト3_アドレスジャンプ
        アドレスジャンプラベル(4) = Label_リスト4_アドレスジャンプ
        アドレスジャンプラベル(5) = Label_リスト5_アドレスジャンプ
        アドレスジャンプラベル(6) = Label_リスト6_アドレスジャンプ
        アドレスジャンプラベル(7) = Label_リスト7_アドレスジャンプ
        アドレスジャンプラベル(8) = Label_リスト8_アドレスジャンプ
        アドレスジャンプラベル(9) = Label_リスト9_アドレスジャンプ
        'ブックマーク設定
        BM_TEXT(1) = TextBox_BM1
        BM_TEXT(2) = TextBox_BM2
        BM_TEXT(3) = TextBox_BM3
        BM_TEXT(4) = TextBox_BM4
        BM_TEXT(5) = TextBox_BM5
        BM_TEXT(6) = TextBox_BM6
        BM_TEXT(7) = TextBox_BM7
        BM_TEXT(8) = TextBox_BM8
        BM_TEXT(9) = TextBox_BM9
        ' Each register button shares an index with the BM_TEXT box above it, so button n and text
        ' box n belong to the same bookmark.
        BM_登録_BTN(1) = Button_BM1
        BM_登録_BTN(2) = Button_BM2
        BM_登録_BTN(3) = Button_BM3
        BM_登録_BTN(4) = Button_BM4
        BM_登録_BTN(5) = Button_BM5
        BM_登録_BTN(6) = Button_BM6
        BM_登録_BTN(7) = Button_BM7
        BM_登録_BTN(8) = Button_BM8
        BM_登録_BTN(9) = Button_BM9
        'テキスト消去ボタン！
        BM_TEXT_DEL_BTN(1) = Button_TCL_BM1
        BM_TEXT_DEL_BTN(2) = Button_TCL_BM2
        BM_TEXT_DEL_BTN(3) = Button_TCL_BM3
        BM_TEXT_DEL_BTN(4) = Button_TCL_BM4
        BM_TEXT_DEL_BTN(5) = Button_TCL_BM5
        BM_TEXT_DEL_BTN(6) = Button_TCL_BM6
        BM_TEXT_DEL_BTN(7) = Button_TCL_BM7
        BM_TEXT_DEL_BTN(8) = Button_TCL_BM8
        BM_TEXT_DEL_BTN(9) = Button_TCL_BM9

        ' Bookmark combo boxes, their clear buttons and their jump buttons use the same 1 to 9
        ' index as the bookmark text boxes.
        BM_COMB(1) = ComboBox_BM1
        BM_COMB(2) = ComboBox_BM2
        BM_COMB(3) = ComboBox_BM3
        BM_COMB(4) = ComboBox_BM4
        BM_COMB(5) = ComboBox_BM5
        BM_COMB(6) = ComboBox_BM6
        BM_COMB(7) = ComboBox_BM7
        BM_COMB(8) = ComboBox_BM8
        BM_COMB(9) = ComboBox_BM9
        BM_CONB_DEL_BTN(1) = Button_CL_BM1
        BM_CONB_DEL_BTN(2) = Button_CL_BM2
        BM_CONB_DEL_BTN(3) = Button_CL_BM3
        BM_CONB_DEL_BTN(4) = Button_CL_BM4
        BM_CONB_DEL_BTN(5) = Button_CL_BM5
        BM_CONB_DEL_BTN(6) = Button_CL_BM6
        BM_CONB_DEL_BTN(7) = Button_CL_BM7
        BM_CONB_DEL_BTN(8) = Button_CL_BM8
        BM_CONB_DEL_BTN(9) = Button_CL_BM9

        BM_JMP(1) = Button_JP_BM1
        BM_JMP(2) = Button_JP_BM2
        BM_JMP(3) = Button_JP_BM3
        BM_JMP(4) = Button_JP_BM4
        BM_JMP(5) = Button_JP_BM5
        BM_JMP(6) = Button_JP_BM6
        BM_JMP(7) = Button_JP_BM7
        BM_JMP(8) = Button_JP_BM8
        BM_JMP(9) = Button_JP_BM9

        'ジャンプ設定
        リストからリストジャンプ(1) = Label_リストからリスト1
        リストからリストジャンプ(2) = Label_リストからリスト2
        リストからリストジャンプ(3) = Label_リストからリスト3
        リストからリストジャンプ(4) = Label_リストからリスト4
        リストからリストジャンプ(5) = Label_リストからリスト5
        リストからリストジャンプ(6) = Label_リストからリスト6
        リストからリストジャンプ(7) = Label_リストからリスト7
        リストからリストジャンプ(8) = Label_リストからリスト8
        リストからリストジャンプ(9) = Label_リストからリスト9

        ' Like every per-list array except リストビュー, ADDR_TEXT is indexed by list number 1 to 9.
        ' リストビュー starts at 0, so list n's ListView is リストビュー(n - 1).
        ADDR_TEXT(1) = TextBox_リスト1_アドレスジャンプ
        ADDR_TEXT(2) = TextBox_リスト2_アドレスジャンプ
        ADDR_TEXT(3) = TextBox_リスト3_アドレスジャンプ
        ADDR_TEXT(4) = TextBox_リスト4_アドレスジャンプ
        ADDR_TEXT(5) = TextBox_リスト5_アドレスジャンプ
        ADDR_TEXT(6) = TextBox_リスト6_アドレスジャンプ
        ADDR_TEXT(7) = TextBox_リスト7_アドレスジャンプ
        ADDR_TEXT(8) = TextBox_リスト8_アドレスジャンプ
        ADDR_TEXT(9) = TextBox_リスト9_アドレスジャンプ

        ADDR_TEXT_DEL_BTN(1) = Button_リスト1_アドレス消去
        ADDR_TEXT_DEL_BTN(2) = Button_リスト2_アドレス消去
        ADDR_TEXT_DEL_BTN(3) = Button_リスト3_アドレス消去
        ADDR_TEXT_DEL_BTN(4) = Button_リスト4_アドレス消去
        ADDR_TEXT_DEL_BTN(5) = Button_リスト5_アドレス消去
        ADDR_TEXT_DEL_BTN(6) = Button_リスト6_アドレス消去
        ADDR_TEXT_DEL_BTN(7) = Button_リスト7_アドレス消去
        ADDR_TEXT_DEL_BTN(8) = Button_リスト8_アドレス消去
        ADDR_TEXT_DEL_BTN(9) = Button_リスト9_アドレス消去

        ADDR_JMP_BTN(1) = Button_リスト1_アドレスジャンプ
        ADDR_JMP_BTN(2) = Button_リスト2_アドレスジャンプ
        ADDR_JMP_BTN(3) = Button_リスト3_アドレスジャンプ
        ADDR_JMP_BTN(4) = Button_リスト4_アドレスジャンプ
        ADDR_JMP_BTN(5) = Button_リスト5_アドレスジャンプ
        ADDR_JMP_BTN(6) = Button_リスト6_アドレスジャンプ
        ADDR_JMP_BTN(7) = Button_リスト7_アドレスジャンプ
        ADDR_JMP_BTN(8) = Button_リスト8_アドレスジャンプ
        ADDR_JMP_BTN(9) = Button_リスト9_アドレスジャンプ

        ' Four ranges of 16 banks each: C0-CF, D0-DF, E0-EF, F0-FF. For the last, Hex(&HF0 + &HF)
        ' gives "FF".
        For i2 As Integer = &HC0 To &HF0 Step &H10
            CmbBox_バンク設定_SDD1.Items.Add(Hex(i2).PadLeft(2, "0"c) & "-" & Hex(i2 + &HF).PadLeft(2, "0"c))
        Next
        ' Index 0 selects "C0-CF".
        CmbBox_バンク設定_SDD1.SelectedIndex = 0
        ' Adds 80-8F, 90-9F, A0-AF and B0-BF, so SPC1 covers the 80 to BF banks and SPC2 the C0 to
        ' FF banks.
        For i2 As Integer = &H80 To &HB0 Step &H10
            CmbBox_バンク設定_SPC1.Items.Add(Hex(i2).PadLeft(2, "0"c) & "-" & Hex(i2 + &HF).PadLeft(2, "0"c))
        Next
        For i2 As Integer = &HC0 To &HF0 Step &H10
            CmbBox_バンク設定_SPC2.Items.Add(Hex(i2).PadLeft(2, "0"c) & "-" & Hex(i2 + &HF).PadLeft(2, "0"c))
        Next
        CmbBox_バンク設定_SPC1.SelectedIndex = 0
        CmbBox_バンク設定_SPC2.SelectedIndex = 0
        ' 特殊 gets eight ranges: 40-4F through 70-7F first, then C0-CF through F0-FF from the next
        ' loop.
        For i2 As Integer = &H40 To &H70 Step &H10
            CmbBox_バンク設定_特殊.Items.Add(Hex(i2).PadLeft(2, "0"c) & "-" & Hex(i2 + &HF).PadLeft(2, "0"c))
        Next
        For i2 As Integer = &HC0 To &HF0 Step &H10
            CmbBox_バンク設定_特殊.Items.Add(Hex(i2).PadLeft(2, "0"c) & "-" & Hex(i2 + &HF).PadLeft(2, "0"c))
        Next
        ' Index 4 is the first item added by the second loop, so the default is "C0-CF", not
        ' "40-4F".
        CmbBox_バンク設定_特殊.SelectedIndex = 4

        ' Sixteen entries "00:8000" to "0F:8000". PadLeft keeps two digits, so Hex(10) = "A"
        ' becomes "0A:8000".
        For i2 As Integer = 0 To &HF
            CmbBox_アドレス設定_LOROM.Items.Add(Hex(i2).PadLeft(2, "0"c) & ":8000")
            CmbBox_アドレス設定_HIROM1.Items.Add(Hex(i2).PadLeft(2, "0"c) & ":8000")
            CmbBox_アドレス設定_SPC1.Items.Add(Hex(i2).PadLeft(2, "0"c) & ":8000")
        Next
        CmbBox_アドレス設定_LOROM.SelectedIndex = 0
        CmbBox_アドレス設定_HIROM1.SelectedIndex = 0
        CmbBox_アドレス設定_SPC1.SelectedIndex = 0
        ' Same sixteen bank numbers, but with the offset ":0000" used for the HIROM2 and 特殊 lists.
        For i2 As Integer = 0 To &HF
            CmbBox_アドレス設定_HIROM2.Items.Add(Hex(i2).PadLeft(2, "0"c) & ":0000")
            CmbBox_アドレス設定_特殊.Items.Add(Hex(i2).PadLeft(2, "0"c) & ":0000")
        Next
        CmbBox_アドレス設定_HIROM2.SelectedIndex = 0
        CmbBox_アドレス設定_特殊.SelectedIndex = 0

        ' The size lists are fixed texts. HIROM1 and SPC1 get one choice (32K), and the others get
        ' two, with the smaller size selected.
        CmbBox_サイズ設定_LOROM.Items.Add("00:8000[32K]")
        CmbBox_サイズ設定_LOROM.Items.Add("10:0000[1024K]")
        CmbBox_サイズ設定_LOROM.SelectedIndex = 0
        CmbBox_サイズ設定_HIROM1.Items.Add("00:8000[32K]")
        CmbBox_サイズ設定_HIROM1.SelectedIndex = 0
        CmbBox_サイズ設定_HIROM2.Items.Add("01:0000[64K]")
        CmbBox_サイズ設定_HIROM2.Items.Add("10:0000[1024K]")
        CmbBox_サイズ設定_HIROM2.SelectedIndex = 0
        CmbBox_サイズ設定_SDD1.Items.Add("01:0000[64K]")
        CmbBox_サイズ設定_SDD1.Items.Add("10:0000[1024K]")
        CmbBox_サイズ設定_SDD1.SelectedIndex = 0
        CmbBox_サイズ設定_SPC1.Items.Add("00:8000[32K]")
        CmbBox_サイズ設定_SPC1.SelectedIndex = 0
        CmbBox_サイズ設定_SPC2.Items.Add("01:0000[64K]")
        CmbBox_サイズ設定_SPC2.Items.Add("10:0000[1024K]")
        CmbBox_サイズ設定_SPC2.SelectedIndex = 0
        CmbBox_サイズ設定_特殊.Items.Add("01:0000[64K]")
        CmbBox_サイズ設定_特殊.Items.Add("10:0000[1024K]")
        CmbBox_サイズ設定_特殊.SelectedIndex = 0

        'マッパーの設定
        IOコンボ()

        ' Both row selectors are limited to 1 to 9, the same range as the list numbers used by the
        ' arrays above.
        Me.NumericUpDown_コード3行_1行.Minimum = 1
        Me.NumericUpDown_コード3行_1行.Maximum = 9
        Me.NumericUpDown_コード3行_2行.Minimum = 1
        Me.NumericUpDown_コード3行_2行.Maximum = 9

        ' WorkingArea is the primary screen minus the taskbar. The form is made as tall as that
        ' area.
        Dim WORK_Rect As New System.Drawing.Rectangle()
        WORK_Rect = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        ' The width is fixed at 473 by making minimum and maximum widths equal. The height can be
        ' resized between 480 and the working-area height.
        Me.Size = New System.Drawing.Size(473, WORK_Rect.Height)
        Me.MinimumSize = New System.Drawing.Size(473, 480)
        Me.MaximumSize = New System.Drawing.Size(473, WORK_Rect.Height)

        'コードの読み込み 
        '読み込みは更新時しかしない
        '.text -> 表格納 32bit
        '.bin  -> 表格納 16bit 
        code65816()

        マップオフセット()

        カート情報()

        'S-CPU命令の登録
        ComboBox_OPOR_ROM検索.Items.Add("なし")
        ' 256 entries, 00 to FF, each showing the opcode byte and the text in OPC_SMC(i2, 0). That
        ' table must already be filled at this point.
        For i2 As Integer = 0 To &HFF

            ' In this list the index equals the opcode, so opcode &H20 is at index 32.
            ComboBox_JSRバンク単位_4.Items.Add(Hex(i2).PadLeft(2, "0"c) & " " & OPC_SMC(i2, 0))
            ' The "なし" entry added first shifts this list by one, so opcode &H20 is at index 33.
            ' Code reading SelectedIndex here must subtract 1.
            ComboBox_OPOR_ROM検索.Items.Add(Hex(i2).PadLeft(2, "0"c) & " " & OPC_SMC(i2, 0))

        Next
        ' Selects opcode 00 in the JSR list and "なし" in the search list.
        ComboBox_JSRバンク単位_4.SelectedIndex = 0
        ComboBox_OPOR_ROM検索.SelectedIndex = 0

        ' Placeholder prompt shown until a file is dropped or opened.
        TxtBox_NESファイル.Text = "[ファイルをドラッグ&ドロップしてください]"
        '文字列の末尾までカーソルを移動
        Me.ActiveControl = TxtBox_NESファイル
        TxtBox_NESファイル.SelectionStart = TxtBox_NESファイル.Text.Length

        Dim args As String()
        ' Element 0 of GetCommandLineArgs is the program path, so args(1) is the first real
        ' argument. Any further arguments are ignored.
        args = System.Environment.GetCommandLineArgs()
        If args.Length > 1 Then
            ' A file passed on the command line, for example by dropping it on the executable,
            ' goes through the same 拡張子判定 path as the open dialog.
            FullFileName = args(1)
            拡張子判定()
        End If

        '文字設定 大文字
        If My.Settings.文字_大小 = True Then
            ' The two menu items mirror the saved 文字_大小 setting. Exactly one of them is checked.
            ToolStripMenuItem_大文字.Checked = True
            ToolStripMenuItem_小文字.Checked = False
        Else
            ToolStripMenuItem_大文字.Checked = False
            ToolStripMenuItem_小文字.Checked = True
        End If

    End Sub

#End Region

#Region "メニュー"

    'ファイルを開く
    Private Sub ファイルを開くToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ファイルを開くToolStripMenuItem.Click
        ' Any exception, from the dialog or from 拡張子判定, shows the ERR10 message and then calls
        ' エラー用クリア.
        Try
            Dim open_file As New OpenFileDialog()
            open_file.FileName = ""
            open_file.InitialDirectory = ""
            ' Only .smc and .sfc files are listed. CheckFileExists and CheckPathExists make the
            ' dialog reject paths that do not exist.
            open_file.Filter = "SNESファイル(*.smc/*.sfc)|*.smc;*.sfc"
            open_file.FilterIndex = 1
            open_file.Title = "SNESファイルを選択してください"
            ' RestoreDirectory puts the process's current directory back after the dialog closes.
            open_file.RestoreDirectory = True
            open_file.CheckFileExists = True
            open_file.CheckPathExists = True

            ' On Cancel, FullFileName and the loaded data are left unchanged.
            If open_file.ShowDialog() = Windows.Forms.DialogResult.OK Then
                FullFileName = open_file.FileName
                拡張子判定()
            End If
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR10]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try
    End Sub

    'アセンブル保存
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_保存.Click
        '保存をクラスで使えるようにするフム
        Dim f As New 保存
        ' Shown modally with this form as owner. A form closed after ShowDialog is only hidden, so
        ' it is disposed explicitly.
        f.ShowDialog(Me)
        f.Dispose()
    End Sub

    '終了
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_終了.Click
        End
    End Sub

    ''' <summary>
    ''' Uses the default instance of 参考資料, shown modelessly. Later clicks reuse that same instance
    ''' while it stays open.
    ''' </summary>
    Private Sub MenuItem_オペコード表_Click(sender As Object, e As EventArgs) Handles MenuItem_オペコード表.Click
        参考資料.Show()
    End Sub

    ''' <summary>
    ''' Same pattern: the default 論理演算 instance opens modelessly beside the main form.
    ''' </summary>
    Private Sub MenuItem_論理演算計算_Click(sender As Object, e As EventArgs) Handles MenuItem_論理演算計算.Click
        論理演算.Show()
    End Sub

    'ファイル_初期設定用
    Private Sub TMI_ファイル設定_Click(sender As Object, e As EventArgs) Handles TMI_ファイル設定.Click
        ' The settings dialog is created new on each click, shown modally, and disposed once it
        ' closes.
        Dim ff As New ファイル
        ff.ShowDialog(Me)
        ff.Dispose()
    End Sub

#End Region

End Class
