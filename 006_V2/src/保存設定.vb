Public Class 保存設定

    Private Sub Form6_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If My.Settings.保存フォルダ選択 = True Then
            ' Checking either folder radio raises its CheckedChanged handler, so the path box and
            ' button get their enabled state here too.
            RadioButton_ファルダ作成時.Checked = True
        Else
            RadioButton_フォルダ指定.Checked = True
        End If

        TextBox_フォルダ名.Text = My.Settings.保存フォルダ名
        TextBox_フォルダ名.SelectionStart = TextBox_フォルダ名.Text.Length
        TextBox_フォルダ名.Focus()
        TextBox_フォルダ名.ScrollToCaret()

        If My.Settings.ファイル名設定 = True Then
            RadioButton_file.Checked = True
        Else
            RadioButton_song.Checked = True
        End If

        ' Only the first match is used. A stored value outside 0 to 3 checks none of these four
        ' buttons.
        If My.Settings.コピーライト = 0 Then
            RadioButton_CR0.Checked = True
            Exit Sub
        End If
        If My.Settings.コピーライト = 1 Then
            RadioButton_CR1.Checked = True
            Exit Sub
        End If
        If My.Settings.コピーライト = 2 Then
            RadioButton_CR2.Checked = True
            Exit Sub
        End If
        If My.Settings.コピーライト = 3 Then
            RadioButton_CR3.Checked = True
            Exit Sub
        End If

    End Sub


    Private Sub Form6_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        If RadioButton_ファルダ作成時.Checked = True Then
            My.Settings.保存フォルダ選択 = True
        Else
            My.Settings.保存フォルダ選択 = False
        End If

        My.Settings.保存フォルダ名 = TextBox_フォルダ名.Text

        ' An empty path in specify-folder mode falls back to create-folder mode, overriding the
        ' value set above. The empty path is still stored.
        If RadioButton_フォルダ指定.Checked = True Then
            If TextBox_フォルダ名.Text = "" Then
                My.Settings.保存フォルダ選択 = True
            End If
        End If

        If RadioButton_file.Checked = True Then
            My.Settings.ファイル名設定 = True
        Else
            My.Settings.ファイル名設定 = False
        End If

        ' These checks end with Exit Sub, so new saving code must go above them. If none is
        ' checked, the stored value is kept.
        If RadioButton_CR0.Checked = True Then
            My.Settings.コピーライト = 0
            Exit Sub
        End If
        If RadioButton_CR1.Checked = True Then
            My.Settings.コピーライト = 1
            Exit Sub
        End If
        If RadioButton_CR2.Checked = True Then
            My.Settings.コピーライト = 2
            Exit Sub
        End If
        If RadioButton_CR3.Checked = True Then
            My.Settings.コピーライト = 3
            Exit Sub
        End If

    End Sub

    Private Sub Button_フォルダ_Click(sender As Object, e As EventArgs) Handles Button_フォルダ.Click

        'FolderBrowserDialogクラスのインスタンスを作成
        Dim fbd As New FolderBrowserDialog
        '上部に表示する説明テキストを指定する
        fbd.Description = "作成したNSFを保存するフォルダを指定してください。"
        'ルートフォルダを指定する
        'デフォルトでDesktop
        fbd.RootFolder = Environment.SpecialFolder.Desktop

        'フォルダを指定する
        'デフォルトでDesktop
        If TextBox_フォルダ名.Text = "" Then
            ' An empty box starts the browser at C:\ instead of an empty path.
            fbd.SelectedPath = "C:\"
        Else
            fbd.SelectedPath = TextBox_フォルダ名.Text
        End If

        'ユーザーが新しいフォルダを作成できるようにする
        'デフォルトでTrue
        fbd.ShowNewFolderButton = True
        'ダイアログを表示する
        If fbd.ShowDialog(Me) = DialogResult.OK Then
            '選択されたフォルダを表示する
            TextBox_フォルダ名.Text = fbd.SelectedPath
            TextBox_フォルダ名.SelectionStart = TextBox_フォルダ名.Text.Length
            TextBox_フォルダ名.Focus()
            TextBox_フォルダ名.ScrollToCaret()
        End If
        ' Dispose runs whether the dialog returned OK or was cancelled.
        fbd.Dispose()

    End Sub

    Private Sub RadioButton_ファルダ作成時_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_ファルダ作成時.CheckedChanged
        ' Only acts on becoming checked, so the other radio's handler sets the opposite state.
        If RadioButton_ファルダ作成時.Checked = True Then
            Button_フォルダ.Enabled = False
            TextBox_フォルダ名.Enabled = False
        End If
    End Sub

    Private Sub RadioButton_フォルダ指定_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton_フォルダ指定.CheckedChanged
        If RadioButton_フォルダ指定.Checked = True Then
            Button_フォルダ.Enabled = True
            TextBox_フォルダ名.Enabled = True
        End If
    End Sub

End Class
