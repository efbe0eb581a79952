''' <summary>
''' A settings dialog that copies four values from My.Settings into paired radio buttons and text
''' boxes on Load, and writes them back in FormClosing, so edits are stored however the form is
''' closed. The CheckedChanged handlers enable or disable the folder text box, the browse button and
''' the suffix text box to match the checked radio in each pair. The browse button fills the folder
''' text box from a FolderBrowserDialog. On close, an empty folder or suffix text overrides the
''' chosen radio before saving.
''' </summary>
Public Class 保存設定

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked raises CheckedChanged when the value actually changes, and the handlers
        ' below then set which dependent controls are enabled.
        If My.Settings.保存フォルダ選択 = True Then
            RadioButton_ファルダ作成時.Checked = True
        Else
            RadioButton_フォルダ指定.Checked = True
        End If
        TextBox_フォルダ名.Text = My.Settings.保存フォルダ名
        ' Caret at the end plus ScrollToCaret keeps the tail of a long path visible instead of its
        ' start.
        TextBox_フォルダ名.SelectionStart = TextBox_フォルダ名.Text.Length
        TextBox_フォルダ名.Focus()
        TextBox_フォルダ名.ScrollToCaret()
        If My.Settings.ファイル名設定 = True Then
            RadioButton_file.Checked = True
        Else
            RadioButton_song.Checked = True
        End If
        If My.Settings.PCEフォーマット名語尾選択 = True Then
            RadioButton_語尾追加.Checked = True
        Else
            RadioButton_語尾追加しない.Checked = True
        End If
        TextBox_語尾文字.Text = My.Settings.PCEフォーマット語尾名
    End Sub

    Private Sub Form6_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If RadioButton_ファルダ作成時.Checked = True Then
            My.Settings.保存フォルダ選択 = True
        Else
            My.Settings.保存フォルダ選択 = False
        End If
        My.Settings.保存フォルダ名 = TextBox_フォルダ名.Text
        ' The text is stored first, then the mode is overridden. With フォルダ指定 checked and an empty
        ' box, 保存フォルダ選択 is saved as True, so the next Load checks ファルダ作成時 and disables the box.
        If RadioButton_フォルダ指定.Checked = True AndAlso TextBox_フォルダ名.Text = "" Then
            My.Settings.保存フォルダ選択 = True
        End If
        If RadioButton_file.Checked = True Then
            My.Settings.ファイル名設定 = True
        Else
            My.Settings.ファイル名設定 = False
        End If
        If RadioButton_語尾追加.Checked = True Then
            My.Settings.PCEフォーマット名語尾選択 = True
        Else
            My.Settings.PCEフォーマット名語尾選択 = False
        End If
        My.Settings.PCEフォーマット語尾名 = TextBox_語尾文字.Text
        ' Same fallback as the folder: suffix adding is saved as off when the suffix text is
        ' empty, though the empty text is still stored.
        If RadioButton_語尾追加.Checked = True AndAlso TextBox_語尾文字.Text = "" Then
            My.Settings.PCEフォーマット名語尾選択 = False
        End If
    End Sub

    Private Sub Button_フォルダ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_フォルダ.Click
        Dim fold As New System.Windows.Forms.FolderBrowserDialog
        fold.Description = "作成したHESを保存するフォルダを指定してください。"
        'デフォルトファルダ設定を行う
        fold.RootFolder = System.Environment.SpecialFolder.Desktop
        ' An empty box starts browsing at C:\; otherwise the dialog opens at the path already
        ' typed.
        If TextBox_フォルダ名.Text = "" Then
            fold.SelectedPath = "C:\"
        Else
            fold.SelectedPath = TextBox_フォルダ名.Text
        End If
        fold.ShowNewFolderButton = True
        If fold.ShowDialog(Me) = DialogResult.OK Then
            TextBox_フォルダ名.Text = fold.SelectedPath
            TextBox_フォルダ名.SelectionStart = TextBox_フォルダ名.Text.Length
            TextBox_フォルダ名.Focus()
            TextBox_フォルダ名.ScrollToCaret()
        End If
        fold.Dispose()
    End Sub

    ''' <summary>
    ''' Each handler acts only when its own button becomes checked. The opposite transition is
    ''' handled by the partner button's handler, which fires when the selection moves.
    ''' </summary>
    Private Sub RadioButton_ファルダ作成時_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_ファルダ作成時.CheckedChanged
        If RadioButton_ファルダ作成時.Checked = True Then
            Button_フォルダ.Enabled = False
            TextBox_フォルダ名.Enabled = False
        End If
    End Sub

    Private Sub RadioButton_フォルダ指定_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_フォルダ指定.CheckedChanged
        If RadioButton_フォルダ指定.Checked = True Then
            Button_フォルダ.Enabled = True
            TextBox_フォルダ名.Enabled = True
        End If
    End Sub

    Private Sub RadioButton_語尾追加_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_語尾追加.CheckedChanged
        If RadioButton_語尾追加.Checked = True Then
            TextBox_語尾文字.Enabled = True
        End If
    End Sub

    Private Sub RadioButton_語尾追加しない_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_語尾追加しない.CheckedChanged
        If RadioButton_語尾追加しない.Checked = True Then
            TextBox_語尾文字.Enabled = False
        End If
    End Sub
End Class
