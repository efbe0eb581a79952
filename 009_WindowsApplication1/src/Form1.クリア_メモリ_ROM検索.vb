' Resets parts of the form to an empty or inactive state. クリア読込時_アセンブル4 disables the list-4
' assembler controls and clears their contents. Each クリア_メモリ routine blanks one list's marking
' text box and sets its paired M_C counter to zero. Two routines empty the ROM address search
' results, and the error routine disables the assembler and ROM search groups, writes dash
' placeholders into the header labels, and then calls オールクリア.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub クリア読込時_アセンブル4()

        RadioButton_リスト4_マーキング1.Enabled = False
        RadioButton_リスト4_マーキング2.Enabled = False
        ' Both radio buttons are disabled, but marking 1 stays selected as the default choice.
        RadioButton_リスト4_マーキング1.Checked = True

        TextBox_リスト4_マーキング1.Enabled = False
        TextBox_リスト4_マーキング2.Enabled = False
        Button_リスト4_マーキング戻る1.Enabled = False
        Button_リスト4_マーキング戻る2.Enabled = False
        Buttonリスト4_マーキングクリア1.Enabled = False
        Buttonリスト4_マーキングクリア2.Enabled = False


        TextBox_BM4.Text = ""
        TextBox_BM4.Enabled = False
        Button_TCL_BM4.Enabled = False
        Button_BM4.Enabled = False
        ' The combo box items are removed rather than only disabled, so earlier entries do not
        ' outlast the reset.
        ComboBox_BM4.Items.Clear()
        ComboBox_BM4.Enabled = False
        Button_CL_BM4.Enabled = False
        Button_JP_BM4.Enabled = False

        Label_リストからリスト4.Enabled = False
        Label_リスト4_アドレスジャンプ.Enabled = False
        TextBox_リスト4_アドレスジャンプ.Enabled = False
        Button_リスト4_アドレスクリア.Enabled = False
        Button_リスト4_アドレスジャンプ.Enabled = False

        ListView_リスト4_アセンブラ表示.Items.Clear()


        Label_リストからリスト4.Text = "リスト-(----) → ----"
        TextBox_リスト4_アドレスジャンプ.Text = ""

    End Sub
    Sub クリア_メモリ11()
        TextBox_リスト1_マーキング1.Text = ""
        M_C11 = 0
    End Sub
    Sub クリア_メモリ12()
        TextBox_リスト1_マーキング2.Text = ""
        M_C12 = 0
    End Sub
    Sub クリア_メモリ21()
        TextBox_リスト2_マーキング1.Text = ""
        M_C21 = 0
    End Sub
    Sub クリア_メモリ22()
        TextBox_リスト2_マーキング2.Text = ""
        M_C22 = 0
    End Sub
    Sub クリア_メモリ31()
        TextBox_リスト3_マーキング1.Text = ""
        M_C31 = 0
    End Sub
    Sub クリア_メモリ32()
        TextBox_リスト3_マーキング2.Text = ""
        M_C32 = 0
    End Sub
    Sub クリア_メモリ41()
        TextBox_リスト4_マーキング1.Text = ""
        M_C41 = 0
    End Sub
    Sub クリア_メモリ42()
        TextBox_リスト4_マーキング2.Text = ""
        M_C42 = 0
    End Sub
    Sub クリア_ROM検索()

        ListView_ROMアドレス検索.Items.Clear()
        ' When map237_ONOFF is True, the bank start and end boxes keep their text and only the
        ' result list is emptied.
        If map237_ONOFF = False Then
            TextBox_バンクアドレス_開.Text = ""
            TextBox_バンクアドレス_終.Text = ""
        End If
    End Sub
    '検索毎にクリア
    Sub 検索毎クリア()
        ' The results are cleared only while the checkbox is ticked; otherwise earlier rows remain
        ' in the list.
        If CheckBox_検索毎にクリア.Checked = True Then
            ListView_ROMアドレス検索.Items.Clear()
        End If
    End Sub
    Sub エラー用クリア()

        GroupBox_アセンブラ.Enabled = False
        GroupBox_ROM検索.Enabled = False
        Lbl_MAP.Text = "MAP:--"
        Lbl_PRG.Text = "PRG:----K"
        Lbl_CHR.Text = "CHR:----K"
        LinkLabel_NMI.Text = "NMI:$----"
        LinkLabel_RST.Text = "RST:$----"
        LinkLabel_IB.Text = "I/B:$----"
        MenuItem_メモリマップ推測.Enabled = False

        TxtBox_NESファイル.Text = ""

        オールクリア()


    End Sub

End Class
