' Turns a dropped CSV file into an .ncf file by shifting each of its bytes. A file dropped on the
' form is checked for a .csv or .CSV extension, then read whole into CSV_FILE. Its path is then
' shown in TextBox1 and the convert button is enabled. Clicking that button asks for a save name,
' fills NCF_FILE byte by byte from CSV_FILE with an offset chosen by position, and writes it out.
' FullFileName and the two arrays carry the state from the drop to the click.
Imports System.IO

Public Class NCF作成

    ''' <summary>
    ''' Path of the last dropped file, set by the drop handler and then read by 拡張子判定 and ファイル読込.
    ''' </summary>
    Dim FullFileName As String
    ''' <summary>
    ''' Whole content of the accepted CSV; the convert click reads it and sizes NCF_FILE to match
    ''' its length.
    ''' </summary>
    Dim CSV_FILE() As Byte
    Dim NCF_FILE() As Byte

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要とされます。
        InitializeComponent()

        ' InitializeComponen() 呼び出しの後で初期化を追加します。

    End Sub

    '-----------------------------------------------------------------------------
    'TextBoxにファイルをドロップしたとき
    '-----------------------------------------------------------------------------
    Private Sub TextBox_ファイル名_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        ' Any failure while taking the drop, checking the extension or reading the file ends here
        ' in a single error box.
        Try

            'ドロップされたファイル名を取得
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)

            '拡張子チェック
            拡張子判定()

        Catch ex As Exception

            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")

        End Try
    End Sub

    '-----------------------------------------------------------------------------
    'ファイルのドラッグ中にマウスカーソルがTextBoxに入ったとき
    '-----------------------------------------------------------------------------
    Private Sub TextBox_ファイル名_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        'ドラッグされているものがファイルかどうか調べる
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'ファイルの時はカーソルを変える
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    '20200503 拡張子チェック
    Public Sub 拡張子判定()
        ' Only an all-lower or all-upper .csv extension goes on to reading; any other file is
        ' ignored without a message.
        If Path.GetExtension(FullFileName) = ".CSV" OrElse Path.GetExtension(FullFileName) = ".csv" Then
            ファイル読込()
        End If
    End Sub

    '20200503 ファイル読み込み
    Public Sub ファイル読込()

        Dim FS_CSV As New FileStream(FullFileName, FileMode.Open, FileAccess.Read)
        ' The array is sized from the stream length so that a single read can take in the entire
        ' file.
        ReDim CSV_FILE((FS_CSV.Length - 1))

        'ファイル内容を全て取得する
        Dim BR As New BinaryReader(FS_CSV)
        BR.Read(CSV_FILE, 0, CSV_FILE.Length)

        '閉じる
        BR.Close()
        FS_CSV.Close()

        ' TextBox1 is what the convert click checks, so it is filled only after the bytes have
        ' been loaded.
        TextBox1.Text = FullFileName
        Button_変換.Enabled = True

    End Sub

    '対象CSVファイルをNCF変換
    Private Sub Button_変換_Click(sender As Object, e As EventArgs) Handles Button_変換.Click
        Dim i As Integer
        'Inputファイル名有
        If TextBox1.Text = "" Then
            ' An empty TextBox1 means no CSV has been loaded yet, so there is nothing to convert.
            MsgBox("作成元CVSファイルをセットしてください。", MsgBoxStyle.Exclamation, "ファイルエラー")
            Exit Sub
        End If

        ' The output always has exactly the input's length, because each input byte maps to one
        ' output byte.
        ReDim NCF_FILE((CSV_FILE.Length - 1))
        Dim FileSize As Integer = CSV_FILE.Length

        'ダイアログボックスの初期設定
        SaveFileDialog1.FileName = "pasofami"
        SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
        SaveFileDialog1.AddExtension = True                     '名前に拡張子を自動的に追加する
        SaveFileDialog1.Filter = "NCFファイル(*.ncf)|*.ncf"      '[ファイルの種類]にリスとされる種類を設定する
        ' On OK the chosen path is created or overwritten with the converted bytes; cancelling
        ' writes nothing and shows no message.
        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            '#################################################################

            For i = 0 To FileSize - 1
                ' The offset depends only on the byte's position Mod 16, so the pattern repeats
                ' every 16 bytes, and And &HFF wraps the sum into 0–255. For example, index 17
                ' gives 17 Mod 16 = 1, so a byte of 200 becomes (200 + 155) And &HFF = 355 - 256 =
                ' 99.
                If (i Mod 16) = 0 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 135) And &HFF
                ElseIf (i Mod 16) = 1 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 155) And &HFF
                ElseIf (i Mod 16) = 2 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 116) And &HFF
                ElseIf (i Mod 16) = 3 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 105) And &HFF
                ElseIf (i Mod 16) = 4 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 164) And &HFF
                ElseIf (i Mod 16) = 5 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 111) And &HFF
                ElseIf (i Mod 16) = 6 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 124) And &HFF
                ElseIf (i Mod 16) = 7 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 158) And &HFF
                ElseIf (i Mod 16) = 8 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 133) And &HFF
                ElseIf (i Mod 16) = 9 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 120) And &HFF
                ElseIf (i Mod 16) = 10 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 189) And &HFF
                ElseIf (i Mod 16) = 11 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 102) And &HFF
                ElseIf (i Mod 16) = 12 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 113) And &HFF
                ElseIf (i Mod 16) = 13 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 154) And &HFF
                ElseIf (i Mod 16) = 14 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 178) And &HFF
                ElseIf (i Mod 16) = 15 Then
                    NCF_FILE(i) = (CSV_FILE(i) + 131) And &HFF
                End If
            Next

            '#################################################################
            '保存するファイル名を取得する
            Dim WFilename As String = SaveFileDialog1.FileName

            'バイナリデータの書き込み
            Dim FS_WFILE As New FileStream(WFilename, FileMode.Create, FileAccess.Write)

            'ファイルに書き出し
            FS_WFILE.Write(NCF_FILE, 0, NCF_FILE.Length)
            FS_WFILE.Close()

            '実行完了メッセージ
            MsgBox("出力先：" & SaveFileDialog1.FileName & vbCrLf & vbCrLf & "NCFファイルを作成しました。", MsgBoxStyle.Information, "完了")
        End If
    End Sub
End Class
