''' <summary>
''' A search dialog that finds exact matches in one column of the ListView on Form1's current tab
''' and lists their ROM addresses. On load it fills its three text boxes from the selected row, and
''' typing in a box checks that box's radio button. The checked button picks which box and column
''' are compared. Each match is added to Form1.ListView_ROMアドレス検索 and Form1.検索ボタン is then called; if
''' nothing matches, a message names the column and the text.
''' </summary>
Public Class リスト内検索
    ''' <summary>
    ''' The three arrays share an index: 0 is opcode+operand, 1 and 2 are the two mnemonic columns,
    ''' and the ListView subitem compared is that index plus one.
    ''' </summary>
    Dim ラジオ(2) As RadioButton
    Dim テキスト(2) As TextBox
    Dim 表示(2) As String

    Private Sub リスト内検索_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim リスト As ListView = Form1.リスト(Form1.TabControl1.SelectedIndex)

        ' If there are no items or no row is selected, the boxes keep their current text.
        If リスト.Items.Count = 0 OrElse リスト.SelectedItems.Count = 0 Then Return


        Dim _addr As String
        Dim _opc As String
        Dim _mne1 As String
        Dim _mne2 As String
        Dim _asc As String

        Dim _lsvi As New ListViewItem
        _lsvi = リスト.SelectedItems(0)
        _addr = _lsvi.Text
        _opc = _lsvi.SubItems(1).Text
        _mne1 = _lsvi.SubItems(2).Text
        _mne2 = _lsvi.SubItems(3).Text
        _asc = _lsvi.SubItems(4).Text

        'テキストボックスに表示
        TextBox_OPOR.Text = _opc
        ' Each assignment raises TextChanged only if the text differs, so the last box that
        ' changes decides which radio button is checked.
        TextBox_MNEM1.Text = _mne1
        TextBox_MNEM2.Text = _mne2
    End Sub

    Private Sub Button_検索_Click(sender As System.Object, e As System.EventArgs) Handles Button_検索.Click
        'コードがなかったら戻る
        Dim リスト As ListView = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If リスト.Items.Count = 0 Then Return

        Dim _find_ As Boolean

        ' Earlier results are cleared, so the results list shows only this search.
        Form1.検索毎クリア()

        ラジオ(0) = RB_OPOR
        ラジオ(1) = RB_MNEM1
        ラジオ(2) = RB_MNEM2

        テキスト(0) = TextBox_OPOR
        テキスト(1) = TextBox_MNEM1
        テキスト(2) = TextBox_MNEM2

        表示(0) = "OPC+OPR"
        表示(1) = "Mne1"
        表示(2) = "Mne2"

        'ラジオボタンのチェックした位置０から２
        Dim _i As Integer
        For _i = 0 To 2
            If ラジオ(_i).Checked = True Then
                Exit For
            End If
        Next 'i

        If テキスト(_i).Text = "" Then
            MsgBox("テキストボックスに入力してください。", MsgBoxStyle.Exclamation, "入力")
            Return
        End If

        '大文字小文字区別があれば変換
        If Form1.大小文字(Form1.TabControl1.SelectedIndex) = True Then
            ' Only the Mne1 box is recased. The resulting TextChanged checks RB_MNEM1, but _i is
            ' already fixed for this search.
            TextBox_MNEM1.Text = TextBox_MNEM1.Text.ToUpper
        Else
            TextBox_MNEM1.Text = TextBox_MNEM1.Text.ToLower
        End If

        '検索のループ
        Dim _start As Integer = Form1.開始アドレス_リスト別(Form1.TabControl1.SelectedIndex)
        Dim _base As Integer = Form1.ROMアドレス_リスト別(Form1.TabControl1.SelectedIndex)

        For Each lvi As ListViewItem In リスト.Items
            Dim _sa As Integer
            Dim _data(1) As String

            If テキスト(_i).Text = lvi.SubItems(_i + 1).Text Then
                _find_ = True
                ' For example, row address 8010 with start &H8000 and ROM base &H10 gives an
                ' offset of &H10 and a ROM address of &H20, shown as 000020.
                _sa = Convert.ToInt32(lvi.SubItems(0).Text, 16) - _start '差
                Dim _rom_addr = _base + _sa
                _data(0) = Hex(_rom_addr).PadLeft(6, "0"c)
                _data(1) = テキスト(_i).Text
                Form1.ListView_ROMアドレス検索.Items.Add(New ListViewItem(_data))
            End If
        Next

        If _find_ Then
            Form1.検索ボタン()
        Else
            MsgBox("リスト内 [" & 表示(_i) & "] に [" & テキスト(_i).Text & "] はありません。", MsgBoxStyle.Exclamation, "リスト内検索")
        End If
        ' This brings the dialog back to the front after Form1 has been updated.
        Activate()

    End Sub

    Private Sub Button_CL1_Click(sender As System.Object, e As System.EventArgs) Handles Button_CL1.Click
        TextBox_OPOR.Text = ""
    End Sub
    Private Sub Button_CL2_Click(sender As System.Object, e As System.EventArgs) Handles Button_CL2.Click
        TextBox_MNEM1.Text = ""
    End Sub
    Private Sub Button_CL3_Click(sender As System.Object, e As System.EventArgs) Handles Button_CL3.Click
        TextBox_MNEM2.Text = ""
    End Sub

    Private Sub TextBox_OPOR_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_OPOR.TextChanged
        RB_OPOR.Checked = True
    End Sub

    Private Sub TextBox_MNEM1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_MNEM1.TextChanged
        RB_MNEM1.Checked = True
    End Sub

    Private Sub TextBox_MNEM2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox_MNEM2.TextChanged
        RB_MNEM2.Checked = True
    End Sub

End Class
