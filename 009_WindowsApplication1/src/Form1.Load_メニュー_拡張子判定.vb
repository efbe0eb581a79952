' Sets up the main window and routes every way of choosing a file into one extension check. On
' load it fills index-based arrays of the list views, bookmark and address-jump controls, builds
' the list view columns, and sizes the form to the screen height. A file can come from a
' command-line argument, the open dialog, or a drop onto the form. Each path stores the path in
' FullFileName and then calls 拡張子判定, which reads the file and runs post-load processing. The
' remaining menu items open other forms, either modally or non-modally.
Imports System.Runtime.InteropServices   'api
Imports System.IO                        'ファイルストリーム


Partial Public Class Form1


    '------------------------------------------------------------------------------------------ 
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '基本
        Me.Location = New Point(80, 0)     'フォームの位置

        '配列
        リスト(0) = ListView_リスト1_アセンブラ表示
        リスト(1) = ListView_リスト2_アセンブラ表示
        リスト(2) = ListView_リスト3_アセンブラ表示
        リスト(3) = ListView_リスト4_アセンブラ表示

        ' The bookmark and address arrays are indexed 1 to 4, but リスト starts at 0, so list number
        ' n is リスト(n-1) while its jump box is ADDR_TEXT(n).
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

        'リストビュー作成
        For i As Integer = 0 To 3   'アセンブラ表示
            ' All four list views get the same five columns, with widths given in pixels.
            With リスト(i)
                .View = View.Details     'インラインリストを作成
                .Columns.Add("Addr", 42, HorizontalAlignment.Left)
                .Columns.Add("OPC+OPR", 75, HorizontalAlignment.Left)
                .Columns.Add("Mne1", 45, HorizontalAlignment.Left)
                .Columns.Add("Mne2", 65, HorizontalAlignment.Left)
                .Columns.Add("Other", 120, HorizontalAlignment.Left)
            End With
        Next i

        With ListView_ROMアドレス検索
            .View = View.Details     'インラインリストを作成
            .Columns.Add("ROM-Adr", 54, HorizontalAlignment.Left)
            .Columns.Add("備考", 80, HorizontalAlignment.Left)
        End With

        'SAMPLE
        TabControl1.SelectedIndex = 0   '0表示
        ' Items are added in this order, so SelectedIndex 0 makes "JSR(20)" the default.
        With ComboBox_CALL別1000単位
            .Items.Add("JSR(20)")
            .Items.Add("JMP(4C)")
            .SelectedIndex = 0
        End With

        IOコンボ()

        ' Both spinners accept only whole values from 1 to 9.
        With NumericUpDown_コード3行_1行
            .Minimum = 1
            .Maximum = 9
        End With
        With NumericUpDown_コード3行_2行
            .Minimum = 1
            .Maximum = 9
        End With

        ' Formのサイズを初回表示時に決定する
        Dim rect As System.Drawing.Rectangle
        ' WorkingArea excludes the taskbar. Minimum and maximum width are both 450, so the user
        ' can change only the height. For example, a working area 1040 high gives a 450x1040 form
        ' that can shrink to 480 high.
        rect = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        Me.Size = New Size(450, rect.Height)        ' フォームのサイズを設定
        Me.MinimumSize = New Size(450, 480)         'フォームの最小サイズ
        Me.MaximumSize = New Size(450, rect.Height) ' フォームのサイズを設定


        code6502()      'コード更新

        TxtBox_NESファイル.Text = "[ファイルをドラッグ&ドロップしてください]"
        Me.ActiveControl = TxtBox_NESファイル                                   '選択する
        ' Putting the caret at the end of the text makes a long path scroll so its right end, the
        ' file name, is visible.
        TxtBox_NESファイル.SelectionStart = TxtBox_NESファイル.Text.Length      '右端を表示する

        'コマンドラインの引数を取得する
        Dim cmds As String() = System.Environment.GetCommandLineArgs()
        ' Element 0 is the program's own path, so cmds(1) is the first real argument. Any further
        ' arguments are ignored.
        If cmds.Length > 1 Then

            FullFileName = cmds(1)

            拡張子判定()

        End If

        '文字設定を読み込み
        If My.Settings.文字_大小 Then   '大
            ' Exactly one of the two menu items is checked, mirroring the saved setting.
            ToolStripMenuItem_大文字.Checked = True
            ToolStripMenuItem_小文字.Checked = False
        Else        '小
            ToolStripMenuItem_大文字.Checked = False
            ToolStripMenuItem_小文字.Checked = True
        End If


    End Sub


    Private Sub ファイルを開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ファイルを開くToolStripMenuItem.Click
        'ファイルを選択
        Try
            Dim ofd As OpenFileDialog
            ofd = New OpenFileDialog()

            With ofd
                .FileName = ""          'ファイル名が入る「””」にする
                .InitialDirectory = ""  '現在のフォルダーが表示される
                .Filter = "NESファイル(*.nes)|*.nes"
                .FilterIndex = 1        '拡張子で検索
                .Title = "NESファイルを選択してください"
                .RestoreDirectory = True
                .CheckFileExists = True         ' ファイルの存在チェックオン
                .CheckPathExists = True         ' パスの存在チェックオン
            End With

            'ユーザーが選択した場合
            If ofd.ShowDialog() = DialogResult.OK Then
                'ユーザーが選択したファイル名を取得する
                FullFileName = ofd.FileName

                拡張子判定()

            End If

        Catch ex As Exception
            ' Any exception from the dialog or from loading ends here, and エラー用クリア resets the
            ' state.
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR10]", MsgBoxStyle.DefaultButton1 + MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_保存.Click
        ' The modal form is disposed explicitly because ShowDialog does not dispose it on close.
        Dim f As New 保存
        f.ShowDialog(Me)     'フォームを子ウィンドウとして表示する()
        f.Dispose()
    End Sub


    ''' <summary>
    ''' End stops the program at once, without the usual form closing sequence.
    ''' </summary>
    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_終了.Click
        End
    End Sub
    ''' <summary>
    ''' Show on the default instance opens the form non-modally, and repeated clicks reuse that same
    ''' instance.
    ''' </summary>
    Private Sub MenuItem_オペコード表_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_オペコード表.Click

        参考資料.Show()
    End Sub

    Private Sub MenuItem_論理演算計算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_論理演算計算.Click

        論理演算.Show()
    End Sub

    Private Sub メモリマップ推測MToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_メモリマップ推測.Click
        メモリマップ推測.Show()
    End Sub

    Private Sub TMI_ファイル設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMI_ファイル設定.Click
        Dim f As New ファイル
        f.ShowDialog(Me)     'フォームを子ウィンドウとして表示する()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' The property is set before Show so the value is already in place when the form appears.
    ''' </summary>
    Private Sub ToolStripMenuItem_デバッグ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_デバッグ.Click
        デバッグ.ベクタ = &HFFFA     'カートリッジのベクタ
        デバッグ.Show()
    End Sub

    ''' <summary>
    ''' Despite the name, this handles drops on the whole form. Only the first of several dropped
    ''' files is used.
    ''' </summary>
    Private Sub TextBox_ファイル名_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        Try
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)
            拡張子判定()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.DefaultButton1 + MsgBoxStyle.Critical, "エラー")
            エラー用クリア()
        End Try
    End Sub

    Private Sub TextBox_ファイル名_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        ' Only file drops get the Copy effect. Other data keeps the effect at None, so the
        ' DragDrop handler is never raised for it.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    '↓↓拡張子判定----------------------------------------------------------------------
    Public Sub 拡張子判定()
        ' The comparison is case-sensitive, so only ".NES" or ".nes" pass. A file such as "a.Nes"
        ' or any other extension is ignored silently. Reading must come before the post-load step.
        If System.IO.Path.GetExtension(FullFileName) = ".NES" OrElse System.IO.Path.GetExtension(FullFileName) = ".nes" Then
            ファイル読込()
            ファイル読込後処理()
        End If
    End Sub


#Region " Windows フォーム デザイナによって生成されたコード "

#End Region

End Class
