''' <summary>
''' A search dialog over the listing on Form1's current tab. On load it copies columns 1 to 3 of the
''' selected row into three text boxes. The search button takes the box whose radio button is
''' checked and compares its text exactly with column i+1 of every row. Each match adds a row to
''' Form1's ROM address search list, holding the row's address converted to a ROM offset as
''' six-digit hex. Clicking a box checks its radio button, and each clear button empties one box.
''' </summary>
Public Class リスト内検索

#Region "　リスト内検索"

    Private ラジオ(2) As RadioButton
    Private テキスト(2) As TextBox
    Private 表示(2) As String

    Private Sub リスト内検索_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim lstLST As ListView = Form1.リスト(Form1.TabControl1.SelectedIndex)

        ' With no selected row the boxes keep their previous text.
        If lstLST.Items.Count = 0 OrElse lstLST.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim 取得アドレス, 取得ニーモニック, 取得オペランド As String
        Dim 取得可変1, 取得可変2 As String
        Dim i As New ListViewItem


        i = lstLST.SelectedItems(0)
        取得アドレス = i.Text
        取得ニーモニック = i.SubItems(1).Text
        取得オペランド = i.SubItems(2).Text
        取得可変1 = i.SubItems(3).Text
        取得可変2 = i.SubItems(4).Text

        ' Box k receives column k+1, the same column the search compares against.
        TextBox_OPOR.Text = 取得ニーモニック
        TextBox_MNEM1.Text = 取得オペランド
        TextBox_MNEM2.Text = 取得可変1

    End Sub

    Private Sub Button_検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_検索.Click
        Dim lstLST As ListView = Form1.リスト(Form1.TabControl1.SelectedIndex)
        Dim f存在 As Boolean
        Dim ROM中 As Integer
        Dim 開始 As Integer

        If lstLST.Items.Count = 0 Then
            Exit Sub
        End If

        ' Clears earlier results before new matches are added.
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

        Dim i As Integer      'ループ　ラジオ（テキスト）
        Dim j As Integer      'ループ　Items
        i = 0
        ' Takes the index of the first checked radio button; it selects both the text box and the
        ' list column.
        Do
            If ラジオ(i).Checked Then
                Exit Do
            End If
            i += 1
        Loop Until 2 < i

        If テキスト(i).Text = "" Then
            MsgBox("テキストボックスに入力してください。", _
                   MsgBoxStyle.Exclamation, "入力")
            Exit Sub
        End If

        ' Only the Mne1 box is case-folded, following the tab's setting, because the comparison
        ' below is case-sensitive.
        If Form1.大小文字(Form1.TabControl1.SelectedIndex) Then
            TextBox_MNEM1.Text = TextBox_MNEM1.Text.ToUpper
        Else
            TextBox_MNEM1.Text = TextBox_MNEM1.Text.ToLower
        End If

        開始 = Form1.開始アドレス_リスト別(Form1.TabControl1.SelectedIndex)
        ROM中 = Form1.ROMアドレス_リスト別(Form1.TabControl1.SelectedIndex)

        For Each li As ListViewItem In lstLST.Items

            If テキスト(i).Text = li.SubItems(i + 1).Text Then

                f存在 = True

                Dim Pos As Integer
                ' Column 0 is hex. For example, "1010" with start 0x1000 gives Pos 16, and with
                ' ROM中 0x200 it is shown as "000210".
                Pos = Convert.ToInt32(li.SubItems(0).Text, 16) - 開始

                Dim i2(1) As String
                Dim ROM位置 As Integer = ROM中 + Pos
                i2(0) = Hex(ROM位置).PadLeft(6, "0"c)
                i2(1) = テキスト(i).Text
                Dim str2() As String
                str2 = i2

                Form1.ListView_ROMアドレス検索.Items.Add(New ListViewItem(str2))

            End If

        Next

        If f存在 = True Then
            ' Reached only if at least one row matched.
            Form1.検索ボタン()
        Else
            MsgBox("リスト内 [" & 表示(i) & "] に [" & テキスト(i).Text & "] はありません。", _
                   MsgBoxStyle.Exclamation, "リスト内検索")
        End If

        ' Brings this dialog back to the front after Form1 has been updated.
        Activate()
    End Sub

    Private Sub Button_CL1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CL1.Click
        TextBox_OPOR.Text = ""
    End Sub

    Private Sub Button_CL2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CL2.Click
        TextBox_MNEM1.Text = ""
    End Sub

    Private Sub Button_CL3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CL3.Click
        TextBox_MNEM2.Text = ""
    End Sub

    Private Sub TextBox_OPOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_OPOR.Click
        RB_OPOR.Checked = True
    End Sub

    Private Sub TextBox_MNEM1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_MNEM1.Click
        RB_MNEM1.Checked = True
    End Sub

    Private Sub TextBox_MNEM2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_MNEM2.Click
        RB_MNEM2.Checked = True
    End Sub

#End Region

End Class
