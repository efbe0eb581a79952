' Loads either a binary sound-memory dump (.spc) or a previously saved text listing (.dsp) into
' this form. A file can come from the command line, the open dialog or a drag-and-drop; each of
' these sets FullFileName and hands off to 拡張子判定. For a dump, ファイル読込 reads the whole file into
' SPC_ROM. ファイル読込後処理 then checks its size and header, splits it into SPC_HEAD_ROM, SPC_MAP_ROM
' and, when present, SPC_DSP_ROM, shows the saved registers and enables the analysis controls. For
' a listing, ファイル読込2 parses it straight into the four ListViews and leaves search and settings
' disabled. Form1_Load fills the control arrays and list columns that the rest of the class
' indexes, and the clear routines reset tabs, lists and labels as part of each load.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "変数宣言"
    ''' <summary>
    ''' Dispatches on the extension of FullFileName. A dump needs the raw read and then the
    ''' post-processing, in that order, because ファイル読込後処理 works on the SPC_ROM that ファイル読込 fills. A
    ''' listing is handled entirely by ファイル読込2.
    ''' </summary>
    Public Sub 拡張子判定()
        ' Only exactly ".SPC"/".spc" (a dump) or ".DSP"/".dsp" (a saved listing) passes, so a
        ' mixed-case extension is ignored without a message.
        If (System.IO.Path.GetExtension(FullFileName) = ".SPC") OrElse (System.IO.Path.GetExtension(FullFileName) = ".spc") Then

            ファイル読込()
            ファイル読込後処理()

        ElseIf (System.IO.Path.GetExtension(FullFileName) = ".DSP") OrElse (System.IO.Path.GetExtension(FullFileName) = ".dsp") Then

            ファイル読込2()

        End If
    End Sub
    Public Sub ファイル読込()
        Dim fs = New System.IO.FileStream(FullFileName, _
        System.IO.FileMode.Open, _
        System.IO.FileAccess.Read)

        ' The upper bound is the length minus one, so a 65920-byte file gives indices 0 to 65919
        ' and the array is exactly the file size.
        ReDim SPC_ROM(CInt(fs.Length - 1))
        Dim br = New System.IO.BinaryReader(fs)

        ' A single Read fills the array from offset 0; size and header are checked afterwards in
        ' ファイル読込後処理.
        br.Read(SPC_ROM, 0, SPC_ROM.Length)
        br.Close()
        fs.Close()
    End Sub

#End Region

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = New Point(80, 0)
        リスト(0) = ListView_リスト1_アセンブラ表示
        リスト(1) = ListView_リスト2_アセンブラ表示
        リスト(2) = ListView_リスト3_アセンブラ表示
        リスト(3) = ListView_リスト4_アセンブラ表示
        ' The BM and ADDR arrays are filled at indices 1 to 4, while リスト uses 0 to 3, so the same
        ' tab has different indices in the two sets; index 0 of these arrays is not set here.
        BM_TEXT(1) = TextBox_BM1
        BM_TEXT(2) = TextBox_BM2
        BM_TEXT(3) = TextBox_BM3
        BM_TEXT(4) = TextBox_BM4
        BM_登録_BTN(1) = Button_BM1
        BM_登録_BTN(2) = Button_BM2
        BM_登録_BTN(3) = Button_BM3
        BM_登録_BTN(4) = Button_BM4
        BM_TEXT_DEL_BTN(1) = Button_TCL_BM1
        BM_TEXT_DEL_BTN(2) = Button_TCL_BM2
        BM_TEXT_DEL_BTN(3) = Button_TCL_BM3
        BM_TEXT_DEL_BTN(4) = Button_TCL_BM4
        BM_COMB(1) = ComboBox_BM1
        BM_COMB(2) = ComboBox_BM2
        BM_COMB(3) = ComboBox_BM3
        BM_COMB(4) = ComboBox_BM4
        BM_CONB_DEL_BTN(1) = Button_CL_BM1
        BM_CONB_DEL_BTN(2) = Button_CL_BM2
        BM_CONB_DEL_BTN(3) = Button_CL_BM3
        BM_CONB_DEL_BTN(4) = Button_CL_BM4
        BM_JMP(1) = Button_JP_BM1
        BM_JMP(2) = Button_JP_BM2
        BM_JMP(3) = Button_JP_BM3
        BM_JMP(4) = Button_JP_BM4
        ADDR_TEXT(1) = TextBox_リスト1_アドレスジャンプ
        ADDR_TEXT(2) = TextBox_リスト2_アドレスジャンプ
        ADDR_TEXT(3) = TextBox_リスト3_アドレスジャンプ
        ADDR_TEXT(4) = TextBox_リスト4_アドレスジャンプ
        ADDR_TEXT_DEL_BTN(1) = Button_リスト1_アドレスクリア
        ADDR_TEXT_DEL_BTN(2) = Button_リスト2_アドレスクリア
        ADDR_TEXT_DEL_BTN(3) = Button_リスト3_アドレスクリア
        ADDR_TEXT_DEL_BTN(4) = Button_リスト4_アドレスクリア

        ADDR_JMP_BTN(1) = Button_リスト1_アドレスジャンプ
        ADDR_JMP_BTN(2) = Button_リスト2_アドレスジャンプ
        ADDR_JMP_BTN(3) = Button_リスト3_アドレスジャンプ
        ADDR_JMP_BTN(4) = Button_リスト4_アドレスジャンプ

        ' Gives each of the four lists the same five columns in Details view, matching the five
        ' fields per row that ファイル読込2 adds.
        Dim l As Integer = 0
        Do
            リスト(l).View = View.Details
            リスト(l).Columns.Add("Add", 42, HorizontalAlignment.Left)
            リスト(l).Columns.Add("OPC+OPR", 65, HorizontalAlignment.Left)
            リスト(l).Columns.Add("Mne1", 55, HorizontalAlignment.Left)
            リスト(l).Columns.Add("Mne2", 98, HorizontalAlignment.Left)
            リスト(l).Columns.Add("Other", 120, HorizontalAlignment.Left)
            l += 1
        Loop While l <= 3

        ListView_ROMアドレス検索.View = View.Details
        ListView_ROMアドレス検索.Columns.Add("Add", 54, HorizontalAlignment.Left)
        ListView_ROMアドレス検索.Columns.Add("備考", 80, HorizontalAlignment.Left)

        TabControl1.SelectedIndex = 0

        ' Items are added in this order, so SelectedIndex 0 selects the CALL entry.
        ComboBox_CALL別1000単位.Items.Add("CALL(3F)")
        ComboBox_CALL別1000単位.Items.Add("JMP (5F)")
        ComboBox_CALL別1000単位.SelectedIndex = 0
        IOコンボ()
        NumericUpDown_コード3行_1行.Minimum = 1
        NumericUpDown_コード3行_1行.Maximum = 9
        NumericUpDown_コード3行_2行.Minimum = 1
        NumericUpDown_コード3行_2行.Maximum = 9

        ' Width is pinned at 450 by equal minimum and maximum widths. Height starts at the primary
        ' screen's working-area height and can be resized between 480 and that height.
        Dim Scr = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        Me.Size = New System.Drawing.Size(450, Scr.Height)
        Me.MinimumSize = New System.Drawing.Size(450, 480)
        Me.MaximumSize = New System.Drawing.Size(450, Scr.Height)

        code_spc()

        TxtBox_NESファイル.Text = "[ファイルをドラッグ&ドロップしてください]"

        ActiveControl = TxtBox_NESファイル

        ' Puts the caret after the prompt text instead of leaving it selected.
        TxtBox_NESファイル.SelectionStart = TxtBox_NESファイル.Text.Length

        ' Element 0 is the program path, so a length above 1 means a file was passed at startup;
        ' only the first argument is used. Errors here are not caught, unlike the dialog and drop
        ' paths.
        Dim the_commands As String() = Environment.GetCommandLineArgs()

        If the_commands.Length > 1 Then
            FullFileName = the_commands(1)
            '読込用関数
            拡張子判定()
        End If


        ' The stored setting decides which of the two letter-case items starts checked; exactly
        ' one of them ends up checked.
        If My.Settings.文字_大小 Then
            ToolStripMenuItem_大文字.Checked = True
            ToolStripMenuItem_小文字.Checked = False
        Else
            ToolStripMenuItem_大文字.Checked = False
            ToolStripMenuItem_小文字.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Any exception, whether from the dialog or from the load it triggers, shows ERR10 and resets
    ''' through エラー用クリア. The filter starts on .spc.
    ''' </summary>
    Private Sub ファイルを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ファイルを開くToolStripMenuItem.Click

        Try
            Dim ofd As OpenFileDialog = New OpenFileDialog()
            ofd.FileName = ""
            ofd.InitialDirectory = ""
            ofd.Filter = _
                    "SPCファイル(*.spc)|*.spc|ファイル(*.dsp)|*.dsp"
            ofd.FilterIndex = 1
            ofd.Title = "SPCファイルを選択してください"
            ofd.RestoreDirectory = True
            ofd.CheckFileExists = True
            'ファイルが存在しない場合は警告を表示する
            ofd.CheckPathExists = True
            'パスが存在しない場合は警告を表示する

            'ダイアログを表示する

            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                FullFileName = ofd.FileName
                '読込用関数

                拡張子判定()

            End If

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR10]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try

    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_保存.Click
        ' Shown modally with this form as owner, so the main form waits until the dialog closes.
        Dim MyForm As New 保存

        MyForm.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' End stops the program at once, without running form closing events.
    ''' </summary>
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_終了.Click
        End
    End Sub

    Private Sub MenuItem_オペコード表_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_オペコード表.Click
        参考資料.Show()
    End Sub
    Private Sub MenuItem_論理演算計算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_論理演算計算.Click
        論理演算.Show()
    End Sub

    Private Sub DSPレジスタToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSPレジスタToolStripMenuItem.Click
        DSPレジスタ.Show()
    End Sub

    Private Sub TMI_ファイル設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_ファイル設定.Click
        Dim MyForm As New ファイル
        MyForm.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Handles drops on the form itself and uses only the first dropped path; any other files are
    ''' ignored. Errors show ERR11 and reset through エラー用クリア.
    ''' </summary>
    Private Sub TextBox_ファイル名_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Try

            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)
            拡張子判定()

        Catch ex As Exception

            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try

    End Sub

    Private Sub TextBox_ファイル名_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        ' Only file drops get the Copy effect. Anything else keeps the default None, so the drop
        ' is refused and DragDrop never fires.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Public Sub ファイル読込2()
        TxtBox_NESファイル.Text = System.IO.Path.GetFileName(FullFileName)

        ' Keeps the current height and only resets the width and the size limits.
        Dim Scr = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        Dim 高さ As Integer = Me.Height
        Me.Size = New System.Drawing.Size(450, 高さ)
        Me.MinimumSize = New System.Drawing.Size(450, 480)
        Me.MaximumSize = New System.Drawing.Size(450, Scr.Height)

        ' A listing has no memory image, so ROM search, settings and the JSR, JMP and branch menu
        ' items stay disabled; only the assembler group is enabled.
        Button_検索表示非表示.Text = "検索 >>"
        GroupBox_アセンブラ.Enabled = True
        GroupBox_ROM検索.Enabled = False
        GpBox_設定.Enabled = False
        ToolStripMenuItem_JSR.Enabled = False
        ToolStripMenuItem_JMP.Enabled = False
        ToolStripMenuItem1_分岐.Enabled = False
        オールクリア()
        読込2用クリア()

        ' The clears just above must stay before this read. オールクリア resets tab titles to
        ' placeholders and disables Save, and both of those are set from the file below. The text
        ' is decoded as Shift-JIS.
        Dim sr As New System.IO.StreamReader(FullFileName, System.Text.Encoding.GetEncoding("Shift-JIS"))
        Dim 行 As String = sr.ReadLine()
        Dim 項目 As String() = 行.Split("|"c)
        ' CInt throws on a non-numeric count, and the open-dialog and drop handlers catch the
        ' exception and show their error message.
        Dim 件数1 As Integer = CInt(項目(0))
        Dim 件数2 As Integer = CInt(項目(1))
        Dim 件数3 As Integer = CInt(項目(2))
        Dim 件数4 As Integer = CInt(項目(3))
        Dim 文字種 As Integer = CInt(項目(4))
        ' A flag of 1 checks the lowercase item; any other value checks uppercase.
        If 文字種 = 1 Then
            ToolStripMenuItem_小文字.Checked = True
        Else
            ToolStripMenuItem_大文字.Checked = True
        End If

        行 = sr.ReadLine()
        項目 = 行.Split("|"c)
        Dim タブ名1 As String = 項目(0)
        Dim タブ名2 As String = 項目(1)
        Dim タブ名3 As String = 項目(2)
        Dim タブ名4 As String = 項目(3)
        TabPage_リスト1.Text = タブ名1
        TabPage_リスト2.Text = タブ名2
        TabPage_リスト3.Text = タブ名3
        TabPage_リスト4.Text = タブ名4

        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ' The maximum is the total row count, and each row below advances the bar by one. For
        ' example, counts 3, 0, 2 and 0 give a maximum of 5.
        ProgressBar1.Maximum = 件数1 + 件数2 + 件数3 + 件数4
        ' DoEvents lets the reset bar and new titles paint before the read loops occupy the UI
        ' thread.
        Application.DoEvents()

        行 = sr.ReadLine()

        ' 行 now holds the first data row. Each loop consumes the current line and reads the next
        ' at the end of each pass, so this read-ahead carries across lists and rows must follow
        ' one another in list order.
        Dim アドレス As String
        Dim コード As String
        Dim ニモ1 As String
        Dim ニモ2 As String
        Dim 備考 As String

        If 件数1 > 0 Then
            タブ設定2_リスト1()
            ' BeginUpdate and the matching EndUpdate stop the list from repainting for each added
            ' row.
            ListView_リスト1_アセンブラ表示.BeginUpdate()
            For i As Integer = 1 To 件数1
                項目 = 行.Split("|"c)
                アドレス = 項目(0)
                コード = 項目(1)
                ニモ1 = 項目(2)
                ニモ2 = 項目(3)
                備考 = 項目(4)
                ' Field order matches the Add, OPC+OPR, Mne1, Mne2 and Other columns set in
                ' Form1_Load.
                Dim 行データ As String() = {アドレス, コード, ニモ1, ニモ2, 備考}
                ListView_リスト1_アセンブラ表示.Items.Add(New ListViewItem(行データ))
                ' Rows whose code field is exactly 6F or 7F are drawn in blue. The comparison is
                ' case-sensitive, so 6f stays black.
                If コード = "6F" OrElse コード = "7F" Then
                    ListView_リスト1_アセンブラ表示.Items(ListView_リスト1_アセンブラ表示.Items.Count - 1).ForeColor = Color.Blue
                End If
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()
                行 = sr.ReadLine()
            Next
            ListView_リスト1_アセンブラ表示.EndUpdate()
        End If

        ' Lists 2 to 4 repeat the same row handling; only the count and the target ListView
        ' differ.
        If 件数2 > 0 Then
            ListView_リスト2_アセンブラ表示.BeginUpdate()
            For i As Integer = 1 To 件数2
                項目 = 行.Split("|"c)
                アドレス = 項目(0)
                コード = 項目(1)
                ニモ1 = 項目(2)
                ニモ2 = 項目(3)
                備考 = 項目(4)
                Dim 行データ As String() = {アドレス, コード, ニモ1, ニモ2, 備考}
                ListView_リスト2_アセンブラ表示.Items.Add(New ListViewItem(行データ))
                If コード = "6F" OrElse コード = "7F" Then
                    ListView_リスト2_アセンブラ表示.Items(ListView_リスト2_アセンブラ表示.Items.Count - 1).ForeColor = Color.Blue
                End If
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()
                行 = sr.ReadLine()
            Next
            ListView_リスト2_アセンブラ表示.EndUpdate()
        End If

        If 件数3 > 0 Then
            ListView_リスト3_アセンブラ表示.BeginUpdate()
            For i As Integer = 1 To 件数3
                項目 = 行.Split("|"c)
                アドレス = 項目(0)
                コード = 項目(1)
                ニモ1 = 項目(2)
                ニモ2 = 項目(3)
                備考 = 項目(4)
                Dim 行データ As String() = {アドレス, コード, ニモ1, ニモ2, 備考}
                ListView_リスト3_アセンブラ表示.Items.Add(New ListViewItem(行データ))
                If コード = "6F" OrElse コード = "7F" Then
                    ListView_リスト3_アセンブラ表示.Items(ListView_リスト3_アセンブラ表示.Items.Count - 1).ForeColor = Color.Blue
                End If
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()
                行 = sr.ReadLine()
            Next
            ListView_リスト3_アセンブラ表示.EndUpdate()
        End If

        If 件数4 > 0 Then
            ListView_リスト4_アセンブラ表示.BeginUpdate()
            For i As Integer = 1 To 件数4
                項目 = 行.Split("|"c)
                アドレス = 項目(0)
                コード = 項目(1)
                ニモ1 = 項目(2)
                ニモ2 = 項目(3)
                備考 = 項目(4)
                Dim 行データ As String() = {アドレス, コード, ニモ1, ニモ2, 備考}
                ListView_リスト4_アセンブラ表示.Items.Add(New ListViewItem(行データ))
                If コード = "6F" OrElse コード = "7F" Then
                    ListView_リスト4_アセンブラ表示.Items(ListView_リスト4_アセンブラ表示.Items.Count - 1).ForeColor = Color.Blue
                End If
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()
                行 = sr.ReadLine()
            Next
            ListView_リスト4_アセンブラ表示.EndUpdate()
        End If

        ' The bar is emptied and Save is enabled so the listing can be written again. The DSP
        ' register item stays off because a listing carries no DSP data.
        sr.Close()
        ProgressBar1.Value = 0
        MenuItem_保存.Enabled = True
        DSPレジスタToolStripMenuItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Shows dashes in every register label, since a listing holds no saved register values;
    ''' ファイル読込2 calls this where a dump uses 保存直前レジスタ.
    ''' </summary>
    Public Sub 読込2用クリア()
        Lbl_REG_PC.Text = "PC:$----"
        Lbl_REG_A.Text = "A:$--"
        Lbl_REG_X.Text = "X:$--"
        Lbl_REG_Y.Text = "Y:$--"
        Lbl_REG_PSW.Text = "PSW:$--[--------]"
        Lbl_REG_SP.Text = "SP:$--"
    End Sub

    ''' <summary>
    ''' Validates and splits the raw dump in SPC_ROM. The file must hold at least 65792 bytes (256
    ''' header bytes plus 65536 memory bytes) and begin with a fixed 11-byte signature. On failure
    ''' it reports the problem, calls エラー用クリア and exits before the split arrays are touched.
    ''' </summary>
    Public Sub ファイル読込後処理()
        If SPC_ROM.Length < 65792 Then
            MsgBox("ファイルサイズが$10100以下(65792KBytes)は対応していません。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Exit Sub
        End If

        ' Compares bytes 0 through 10 one by one against the expected signature values.
        If SPC_ROM(0) <> 83 OrElse SPC_ROM(1) <> 78 OrElse SPC_ROM(2) <> 69 OrElse SPC_ROM(3) <> 83 OrElse _
           SPC_ROM(4) <> 45 OrElse SPC_ROM(5) <> 83 OrElse SPC_ROM(6) <> 80 OrElse SPC_ROM(7) <> 67 OrElse _
           SPC_ROM(8) <> 55 OrElse SPC_ROM(9) <> 48 OrElse SPC_ROM(10) <> 48 Then
            MsgBox("SPC用ヘッダがないため対応していません。", MsgBoxStyle.Critical, "未対応")
            エラー用クリア()
            Exit Sub
        End If

        TxtBox_NESファイル.Text = System.IO.Path.GetFileName(FullFileName)

        ' Fixed sizes are 65536 memory bytes, 256 header bytes and 128 DSP bytes; ReDim also
        ' zeroes any previous contents.
        ReDim SPC_MAP_ROM(65535)
        ReDim SPC_HEAD_ROM(255)
        ReDim SPC_DSP_ROM(127)

        ' The memory image follows the header, so SPC_MAP_ROM(0) is file byte 256 and
        ' SPC_MAP_ROM(65535) is file byte 65791, the last byte the size check guarantees.
        Dim i As Integer = 0
        Do
            SPC_MAP_ROM(i) = SPC_ROM(i + 256)
            i += 1
        Loop While i <= 65535

        i = 0
        Do
            SPC_HEAD_ROM(i) = SPC_ROM(i)
            i += 1
        Loop While i <= 255

        ' The DSP item is enabled only when the file reaches 65920 bytes (65792 plus 128). A file
        ' of exactly 65792 bytes loads with SPC_DSP_ROM left as zeros.
        DSPレジスタToolStripMenuItem.Enabled = False
        If SPC_ROM.Length >= 65920 Then
            i = 0
            Do
                SPC_DSP_ROM(i) = SPC_ROM(i + 65792)
                i += 1
            Loop While i <= 127
            DSPレジスタToolStripMenuItem.Enabled = True
        End If

        ' After the split, SPC_ROM shrinks to one element to release the full-file buffer, so
        ' later code must read the split arrays.
        ReDim SPC_ROM(0)

        保存直前レジスタ()

        NumericUpDown_CALL別1000単位.Maximum = 15
        NumericUpDown_コードランド_1000h.Maximum = 15

        ' Unlike the listing path, a dump enables search, settings and the JSR, JMP and branch
        ' items. オールクリア runs after this, so the lists start empty and Save stays disabled.
        GroupBox_アセンブラ.Enabled = True
        GroupBox_ROM検索.Enabled = True
        GpBox_設定.Enabled = True
        ToolStripMenuItem_JSR.Enabled = True
        ToolStripMenuItem_JMP.Enabled = True
        ToolStripMenuItem1_分岐.Enabled = True
        オールクリア()
    End Sub

    ''' <summary>
    ''' PC is built from the high byte (38) and then the low byte (37), so bytes 37 = &amp;H34 and
    ''' 38 = &amp;H12 show PC:$1234. Each Hex result is padded to two digits, so 5 shows as 05.
    ''' </summary>
    Public Sub 保存直前レジスタ()
        Lbl_REG_PC.Text = "PC:$" & Hex(SPC_HEAD_ROM(38)).PadLeft(2, "0"c) & Hex(SPC_HEAD_ROM(37)).PadLeft(2, "0"c)
        Lbl_REG_A.Text = "A:$" & Hex(SPC_HEAD_ROM(39)).PadLeft(2, "0"c)
        Lbl_REG_X.Text = "X:$" & Hex(SPC_HEAD_ROM(40)).PadLeft(2, "0"c)
        Lbl_REG_Y.Text = "Y:$" & Hex(SPC_HEAD_ROM(41)).PadLeft(2, "0"c)
        ' PSW is also shown as eight binary digits, highest bit first; &H82 gives 10000010.
        Dim PSWビット As String = Convert.ToString(SPC_HEAD_ROM(42), 2).PadLeft(8, "0"c)
        Lbl_REG_PSW.Text = "PSW:$" & Hex(SPC_HEAD_ROM(42)).PadLeft(2, "0"c) & "[" & PSWビット & "]"
        Lbl_REG_SP.Text = "SP:$" & Hex(SPC_HEAD_ROM(43)).PadLeft(2, "0"c)
    End Sub

    ''' <summary>
    ''' Both load paths call this to disable Save and empty the assembler lists and the ROM search
    ''' results.
    ''' </summary>
    Public Sub オールクリア()
        MenuItem_保存.Enabled = False
        クリア初期_アセンブル()
        クリア_ROM検索()
    End Sub

    ''' <summary>
    ''' Returns to the first tab and sets placeholder titles, then runs the per-list clear routines.
    ''' </summary>
    Public Sub クリア初期_アセンブル()
        TabControl1.SelectedIndex = 0
        TabPage_リスト1.Text = " MAP:--------- "
        TabPage_リスト2.Text = " MAP:--------- "
        TabPage_リスト3.Text = " MAP:--------- "
        TabPage_リスト4.Text = " MAP:--------- "
        クリア読込時_アセンブル1()
        クリア読込時_アセンブル2()
        クリア読込時_アセンブル3()
        クリア読込時_アセンブル4()
        クリア_メモリ11()
        クリア_メモリ12()
        クリア_メモリ21()
        クリア_メモリ22()
        クリア_メモリ31()
        クリア_メモリ32()
        クリア_メモリ41()
        クリア_メモリ42()
    End Sub

End Class
