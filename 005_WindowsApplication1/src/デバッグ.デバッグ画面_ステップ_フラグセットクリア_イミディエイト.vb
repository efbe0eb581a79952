Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form

#Region "デバッグ画面"
    ''' <summary>
    ''' Only the digits 0 to 9 and Backspace reach the step-count box. Every other key is swallowed
    ''' by setting Handled, which keeps the CDbl conversion in Button_ステップ_Click working on digit
    ''' text.
    ''' </summary>
    Private Sub TextBox_10進_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox_ステップ.KeyPress
        If ((e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub
#Region "デバッグ開始ボタン"
    ''' <summary>
    ''' A session starts only after the checks below pass. Mode 0 needs a selected listing row to
    ''' start from. Mode 1 first moves the listing to the address in the vector bytes. An early Exit
    ''' Sub leaves every control in its idle enable state.
    ''' </summary>
    Private Sub Button_デバグ_Click(sender As Object, e As System.EventArgs) Handles Button_デバグ.Click
        Dim objListview As ListView
        ' The listing is picked by tab index, so Form1.リスト must hold one ListView per tab in the
        ' same order as the tabs.
        objListview = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If objListview.Items.Count = 0 Then
            MsgBox("逆アセが開始されていません。" & vbNewLine & "逆アセを初期状態で開始してください", MsgBoxStyle.Exclamation, "表示エラー")
            Exit Sub
        End If

        If ComboBox_デバッグ.SelectedIndex = 0 Then 'デバグ開始行から始める
            If objListview.SelectedItems.Count = 0 Then '未選択なら
                MsgBox("デバッグ開始行が選択されていません。" & vbNewLine & "逆アセリストの１行を選択してください", MsgBoxStyle.Exclamation, "選択エラー")
                Exit Sub
            End If
        ElseIf ComboBox_デバッグ.SelectedIndex = 1 Then 'RESET先から始める
            ' The byte at ベクタ + 3 is put first and the byte at ベクタ + 2 second. Holding 34 at +2
            ' and 12 at +3 (hex, converted to two digits each) gives the address string "1234".
            Dim 下位 As String = 変換10_16進(Form1.M_MAP(ベクタ + 3))
            Dim 上位 As String = 変換10_16進(Form1.M_MAP(ベクタ + 2))
            Dim ADDR As String = 下位 & 上位
            リストアドレス移動(ADDR, "RESET先($" & ADDR & ")")
            ' JSR_JMP is read right after リストアドレス移動 as its success flag. When it is False, the
            ' session is not started.
            If JSR_JMP = False Then
                Exit Sub
            End If
            CBox_B_flag.SelectedIndex = 0 'Bフラグ
            CBox_I_flag.SelectedIndex = 1 '割込みフラグ
        End If
        ' This enable pattern is the exact inverse of the one in Button_終了_Click, which turns the
        ' same controls back.
        Button_デバグ.Enabled = False
        Button_ステップ.Enabled = True
        Button_スキップ.Enabled = True
        Button_終了.Enabled = True
        ComboBox_デバッグ.Enabled = False
        Button_割込み.Enabled = True
        ComboBox_割込み.Enabled = True

        メモリレジスタコード()
    End Sub
#End Region
#Region "終了ボタン"
    Private Sub Button_終了_Click(sender As Object, e As System.EventArgs) Handles Button_終了.Click
        Button_デバグ.Enabled = True
        Button_ステップ.Enabled = False
        Button_スキップ.Enabled = False
        Button_終了.Enabled = False
        ComboBox_デバッグ.Enabled = True
        Button_割込み.Enabled = False
        ComboBox_割込み.Enabled = False
        ' The PPU2002 menu item is enabled only here, at session end.
        ToolStripMenuItem_PPU2002.Enabled = True
    End Sub
#End Region
#Region "割込みボタン"
    'NMI(割込み信号 00 [01]) JMPでNMI先($FFFA)にジャンプD=0 R=1(常に1) I=無視 C=保存 PUSH:PCH,PCL,P JMP(NMI先) 
    'IRQ(割込み信号 00 )     JMPでIRQ先($FFFE)にジャンプD=0 R=1(常に1) I=1     C=保存 PUSH:PCH,PCL,P JMP(IRQ先) 
    Private Sub Button_割込み_Click(sender As Object, e As System.EventArgs) Handles Button_割込み.Click
        ' An interrupt always uses the selected row's address as the value passed for the return.
        ' ComboBox_割込み index 0, or any index other than 1 or 2, does nothing.
        Dim objListview As ListView
        objListview = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If objListview.Items.Count = 0 OrElse objListview.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim ニーモエラー, _３00相対, アドレス, オペコード, ニーモ1 As String
        Dim 選択行 As Integer = objListview.SelectedItems(0).Index '行番号
        Dim objItem As New System.Windows.Forms.ListViewItem
        objItem = objListview.SelectedItems(0)
        アドレス = objItem.Text
        オペコード = objItem.SubItems(1).Text
        ニーモエラー = objItem.SubItems(2).Text
        _３00相対 = objItem.SubItems(3).Text
        ニーモ1 = ニーモエラー & " " & _３00相対

        ' For NMI, the byte at ベクタ + 1 is put before the byte at ベクタ, the same ordering as the
        ' reset vector in Button_デバグ_Click.
        If ComboBox_割込み.SelectedIndex = 1 Then
            Dim 下位 As String = 変換10_16進(Form1.M_MAP(ベクタ + 1))
            Dim 上位 As String = 変換10_16進(Form1.M_MAP(ベクタ))
            Dim ADDR As String = 下位 & 上位
            プッシュNMI_98(アドレス, ADDR, アドレス, "NMI", "JMP -> $" & ADDR)
        ElseIf ComboBox_割込み.SelectedIndex = 2 Then
            If CBox_I_flag.SelectedIndex = 1 Then
                MsgBox("Iフラグが1なので割込みできません。", MsgBoxStyle.Exclamation, "IRQエラー")
                Exit Sub
            End If
            ' IRQ reads ベクタ + 4 and + 5, the same bytes the BRK case in ステップ reads.
            Dim 下位 As String = 変換10_16進(Form1.M_MAP(ベクタ + 5))
            Dim 上位 As String = 変換10_16進(Form1.M_MAP(ベクタ + 4))
            Dim ADDR As String = 下位 & 上位
            プッシュIRQ_99(アドレス, ADDR, アドレス, "IRQ", "JMP -> $" & ADDR)
        End If
    End Sub
#End Region
#Region "ステップボタン"
    Private Sub Button_ステップ_Click(sender As Object, e As System.EventArgs) Handles Button_ステップ.Click
        メインエラー = False
        If TextBox_ステップ.Text = "" Then
            TextBox_ステップ.Text = "1"
        End If
        Dim i, s As Integer
        ' The count is capped at 100 before it becomes an Integer, and an empty box has already
        ' been turned into "1". For example, "250" gives s = 100, and "0" gives s = 1 with the box
        ' rewritten.
        s = Math.Min(CDbl(TextBox_ステップ.Text), 100)
        If s = 0 Then
            s = 1
            TextBox_ステップ.Text = "1"
        End If
        ' Math.Min has already capped s, so this branch only rewrites the box, for example "500"
        ' to "100".
        If s >= 100 Then
            s = 100
            TextBox_ステップ.Text = "100"
        End If
        ' Each ステップ call moves the selection, so the next pass runs the following row. If the
        ' selection is lost, ステップ returns without setting メインエラー, and the remaining passes do
        ' nothing.
        For i = 1 To s
            ステップ()
            If メインエラー = True Then
                Exit For
            End If
        Next
    End Sub
#End Region
#Region "スキップボタン"
    ''' <summary>
    ''' Skipping logs the selected row and moves to the next row without running it, so registers,
    ''' flags and memory are left untouched.
    ''' </summary>
    Private Sub Button_スキップ_Click(sender As Object, e As System.EventArgs) Handles Button_スキップ.Click
        Dim objListview As ListView
        objListview = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If objListview.Items.Count = 0 OrElse objListview.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim ニーモエラー, _３00相対, アドレス, オペコード, ニーモ1 As String
        Dim 選択行 As Integer = objListview.SelectedItems(0).Index '行番号
        Dim objItem As New System.Windows.Forms.ListViewItem
        objItem = objListview.SelectedItems(0)
        アドレス = objItem.Text
        オペコード = objItem.SubItems(1).Text
        ニーモエラー = objItem.SubItems(2).Text
        _３00相対 = objItem.SubItems(3).Text
        ニーモ1 = ニーモエラー & " " & _３00相対

        ' The opcode text is compared as written in the listing, so "40" and "60" match only when
        ' the row holds that bare opcode.
        If (オペコード = "40" OrElse オペコード = "60") Then
            MsgBox("RTS/RTIはスキップできません", MsgBoxStyle.Exclamation, "RTS/RTIエラー")
            Exit Sub
        End If

        ログ行数 = 1
        ' With ログ行数 = 1, デバッグログ writes just one row, and ROG_NEM2(0) fills its third column.
        ROG_NEM2(0) = " >>> SKIP"
        デバッグログ(アドレス, ニーモ1)
        ' UseItemStyleForSubItems must be False before subitem BackColor has any effect. The loop
        ' colours all eight columns of the row デバッグログ just added.
        ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1).UseItemStyleForSubItems = False
        For i As Integer = 0 To 7
            ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1).SubItems(i).BackColor = Color.PowderBlue
        Next
        下行選択(objListview, 選択行 + 1)
        If ニーモニック詳細.Visible = True Then
            オペコード詳細()
        End If
        ' Focus goes to this form and then to Form1, so Form1 ends up with it. ステップ ends the same
        ' way.
        Me.Select()
        Form1.Select()
    End Sub
#End Region
#Region "ステップ"
    ''' <summary>
    ''' Runs the selected listing row once. The opcode byte becomes a row index into MR_CODE. Column
    ''' 0 of that row picks the handler group, and columns 1 and 2 give its arguments. Most groups
    ''' then select the next row. The branch, JMP, RTS, RTI and BRK cases instead move the listing
    ''' to a computed address, and the JSR case hands its row data to プッシュJSR_90.
    ''' </summary>
    Public Sub ステップ()
        Dim objListview As ListView = Form1.リスト(Form1.TabControl1.SelectedIndex)
        ' Range-write mode is unticked on every step.
        CBox_連続.Checked = False
        If objListview.Items.Count = 0 OrElse objListview.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim 選択行 As Integer = objListview.SelectedItems(0).Index '行番号
        Dim objItem As New System.Windows.Forms.ListViewItem
        objItem = objListview.SelectedItems(0)
        Dim アドレス, ニーモエラー, _３00相対, オペコード列, オペコード, オペランド, ニーモ1 As String
        アドレス = objItem.Text
        オペコード列 = objItem.SubItems(1).Text
        ニーモエラー = objItem.SubItems(2).Text
        _３00相対 = objItem.SubItems(3).Text
        ニーモ1 = ニーモエラー & " " & _３00相対
        '次の実行行のオペコードを確認
        Dim src As String
        Dim command As Integer
        オペランド = "" : オペコード = "" : src = ""
        ' The length of the byte field picks its layout. "A9 10" (5 characters) gives opcode A9
        ' and オペランド "10". "AD 00 20" (8 characters) gives opcode AD, オペランド "00" and src "20", so
        ' src & オペランド forms "2000". Any other length is taken as a bare opcode.
        Dim MLEN As Integer = オペコード列.Length
        If MLEN = 5 Then
            オペコード = オペコード列.Substring(0, 2)
            オペランド = オペコード列.Substring(3, 2)
            src = ""
            command = 変換16_10進(オペコード)
        ElseIf MLEN = 8 Then
            オペコード = オペコード列.Substring(0, 2)
            オペランド = オペコード列.Substring(3, 2)
            src = オペコード列.Substring(6, 2)
            command = 変換16_10進(オペコード)
        Else
            オペコード = オペコード列
            オペランド = ""
            src = ""
            command = 変換16_10進(オペコード)
        End If
        ' The PC box shows the address of the row being run, set before any handler runs.
        TextBox_PC.Text = アドレス
        Dim 下位, 上位, ADDR, ADDR2 As String
        ' Column 0 is compared as text. An entry that matches none of these codes goes to Case
        ' Else, which only logs the row and advances.
        Select Case MR_CODE(command, 0)
            Case "10"
                フラグセットクリア_10(MR_CODE(command, 1), MR_CODE(command, 2), アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "20"
                アキュムレータAXY_20(MR_CODE(command, 1), MR_CODE(command, 2), アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "30"
                イミディエイト論理演算_30(MR_CODE(command, 2), オペランド, アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "31"
                イミディエイトCMPXY_31(MR_CODE(command, 2), オペランド, アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "32"
                イミディエイトLDAXY_32(MR_CODE(command, 2), オペランド, アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "40"
                ゼロアブソ(MR_CODE(command, 1), オペランド, アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "41"
                ゼロアブソ(MR_CODE(command, 1), src & オペランド, アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "50"
                ゼロアブソXY_50(MR_CODE(command, 1), MR_CODE(command, 2), オペランド, 1, アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "51"
                ゼロアブソXY_50(MR_CODE(command, 1), MR_CODE(command, 2), src & オペランド, 2, アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "60"
                インダイレクトX_60(MR_CODE(command, 1), オペランド, アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "70"
                インダイレクトY_70(MR_CODE(command, 1), オペランド, アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "80"
                ' The branch target comes from the fourth column, read at characters 1 to 4, so
                ' "$C012" gives "C012". A branch not taken falls through to the next row.
                Dim 分岐あり As Boolean = リラティブ_80(MR_CODE(command, 1), MR_CODE(command, 2), アドレス, ニーモ1, _３00相対)
                If 分岐あり = True Then
                    リストアドレス移動(_３00相対.Substring(1, 4), "分岐先")
                    Exit Select
                End If
                下行選択(objListview, 選択行 + 1)
            Case "90"
                プッシュ_90(MR_CODE(command, 2), アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "92"
                プル_90(MR_CODE(command, 2), アドレス, ニーモ1)
                下行選択(objListview, 選択行 + 1)
            Case "91"
                プッシュJSR_90(アドレス, src & オペランド, アドレス, ニーモ1, _３00相対)
            Case "93"
                ' Setting index 0 before 8 makes SelectedIndexChanged fire even when 8 was already
                ' selected. TextBox_STACK_DATA is read right after.
                ComboBox_スタック.SelectedIndex = 0
                ComboBox_スタック.SelectedIndex = 8
                ' An empty return value sets メインエラー, which also ends a multi-step run in
                ' Button_ステップ_Click.
                If TextBox_STACK_DATA.Text = "" Then
                    MsgBox("戻り先が不明です", MsgBoxStyle.Exclamation, "RTSエラー")
                    ComboBox_スタック.SelectedIndex = 0
                    メインエラー = True
                    Exit Select
                End If
                リストアドレス移動(TextBox_STACK_DATA2.Text, "JSR先")
                If JSR_JMP = False Then
                    Exit Select
                End If
                ' Button_スタック入力 is clicked only after the jump succeeded, so a failed move leaves
                ' whatever it applies undone.
                Button_スタック入力.PerformClick()
                ログ行数 = 1
                ROG_NEM2(0) = ""
                デバッグログ(アドレス, ニーモ1)
            Case "94"
                ' For the indirect jump, the pointer is src & オペランド. At or above アドレス上限設定, the two
                ' bytes come straight from M_MAP. Below it, they come from the memory list through
                ' メモリリード. The byte at pointer + 1 is put first, so 34 at 0200 and 12 at 0201 give
                ' "1234".
                ADDR = src & オペランド
                ADDR2 = 変換16_10進(ADDR)
                If ADDR2 >= アドレス上限設定 Then
                    下位 = Hex(Form1.M_MAP(ADDR2 + 1)).PadLeft(2, "0"c)
                    上位 = Hex(Form1.M_MAP(ADDR2)).PadLeft(2, "0"c)
                Else
                    下位 = メモリリード(計算HEXプラス(src & オペランド, "1", "0", 2))
                    上位 = メモリリード(src & オペランド)
                End If
                リストアドレス移動(下位 & 上位, "JMP先")
                If JSR_JMP = False Then
                    Exit Select
                End If
                ログ行数 = 1
                ' The log shows the resolved target, for example "$1234".
                ROG_NEM2(0) = "$" & 下位 & 上位
                デバッグログ(アドレス, ニーモ1)
            Case "95"
                リストアドレス移動(src & オペランド, "JMP先")
                If JSR_JMP = False Then
                    Exit Select
                End If
                ログ行数 = 1
                ' For the direct JMP, the log repeats the fourth listing column instead of a
                ' computed value.
                ROG_NEM2(0) = _３00相対
                デバッグログ(アドレス, ニーモ1)
            ' RTI picks the stack view from the kind of the last interrupt in 割込み: BRK gives 9,
            ' NMI 10 and IRQ 11. Any other value is an error that stops a multi-step run.
            Case "96"
                ComboBox_スタック.SelectedIndex = 0
                If 割込み = "BRK" Then
                    ComboBox_スタック.SelectedIndex = 9
                ElseIf 割込み = "NMI" Then
                    ComboBox_スタック.SelectedIndex = 10
                ElseIf 割込み = "IRQ" Then
                    ComboBox_スタック.SelectedIndex = 11
                Else
                    MsgBox("戻り先が不明です", MsgBoxStyle.Exclamation, "RTIエラー")
                    メインエラー = True
                    Exit Select
                End If
                If TextBox_STACK_DATA.Text = "" Then
                    MsgBox("戻り先が不明です", MsgBoxStyle.Exclamation, "RTIエラー")
                    メインエラー = True
                    Exit Select
                End If
                リストアドレス移動(TextBox_STACK_DATA2.Text, "NMI/BRK/IRQ先")
                If JSR_JMP = False Then
                    Exit Select
                End If
                Button_スタック入力.PerformClick()
                ログ行数 = 1
                ROG_NEM2(0) = ""
                デバッグログ(アドレス, ニーモ1)
            Case "97"
                ' BRK reads the same vector bytes as IRQ, and B is set before the push, so the
                ' pushed flags can include it.
                Dim 下位Z As String = 変換10_16進(Form1.M_MAP(ベクタ + 5))
                Dim 上位Z As String = 変換10_16進(Form1.M_MAP(ベクタ + 4))
                Dim ADDRZ As String = 下位Z & 上位Z
                CBox_B_flag.SelectedIndex = 1 'Bフラグ
                プッシュBRK_97(アドレス, ADDRZ, アドレス, ニーモ1, "JMP -> $" & ADDRZ)

            ' Unknown groups still log with an empty third column, so every step leaves a row in
            ' the log.
            Case Else
                下行選択(objListview, 選択行 + 1)
                ログ行数 = 1
                ROG_NEM2(0) = ""
                デバッグログ(アドレス, ニーモ1)
        End Select

        If ニーモニック詳細.Visible = True Then
            オペコード詳細()
        End If
        Me.Select()
        Form1.Select()
    End Sub
#End Region
#Region "下行選択 & EnsureVisible"
    ''' <summary>
    ''' Selects row 行数 and scrolls so that it sits near the top. When the row does not exist,
    ''' nothing happens, so stepping past the last row leaves the selection where it was.
    ''' </summary>
    Public Sub 下行選択(ByVal リストビュ名 As ListView, ByVal 行数 As Integer)
        If リストビュ名.Items.Count <= 行数 Then
            Exit Sub
        End If
        リストビュ名.Items(行数).Selected = True
        リストビュ名.Select()
        リストビュ名.EnsureVisible(リストビュ名.Items.Count - 1)
        If リストビュ名.Items.Count - 41 < 行数 Then
            リストビュ名.EnsureVisible(リストビュ名.Items.Count - 40)
        ElseIf 行数 < 10 Then
            リストビュ名.EnsureVisible(0)
        Else
            リストビュ名.EnsureVisible(行数 - 10)
        End If
    End Sub
#End Region
#Region "デバッグログ"
    ''' <summary>
    ''' The log reads the register, stack and P text boxes, so a handler must update them before
    ''' calling here. Callers set ログ行数 and ROG_NEM2 first, and this method never resets them. A ログ行数
    ''' of 3 adds two extra rows, holding ROG_NEM2(1) and ROG_NEM2(2), with "-" in every other
    ''' column.
    ''' </summary>
    Public Sub デバッグログ(ByVal アドレス_HEX As String, ByVal ニーモ1 As String)
        Dim outputString_data As String
        ' A blank stack box is logged as "00", so that column is never empty.
        If TextBox_STACK.Text = "" Then
            outputString_data = "00"
        Else
            outputString_data = TextBox_STACK.Text
        End If
        Dim outputString() As String = _
        {アドレス_HEX,
            ニーモ1,
            ROG_NEM2(0),
            TextBox_A_reg.Text,
            TextBox_X_reg.Text,
            TextBox_Y_reg.Text,
            outputString_data,
            (変換16_2進(TextBox_P_reg.Text) & "[" & TextBox_P_reg.Text & "]")}
        With ListView_デバッグログ
            .Items.Add(New ListViewItem(outputString))
            .EnsureVisible(ListView_デバッグログ.Items.Count - 1)
        End With
        If ログ行数 >= 2 Then
            For i As Integer = 1 To ログ行数 - 1
                Dim 表示 As String() _
                = {"-", "-", ROG_NEM2(i), "-", "-", "-", "-", "-"}
                With ListView_デバッグログ
                    .Items.Add(New ListViewItem(表示))
                    .EnsureVisible(ListView_デバッグログ.Items.Count - 1)
                End With
            Next
        End If
    End Sub
#End Region
#Region "フラグセットクリア 10"
    ''' <summary>
    ''' Both arguments arrive as decimal text. The first is an index into FLAG in N, V, R, B, D, I,
    ''' Z, C order, and the second is the new value. For example, "7" and "1" set C and log "C = 1".
    ''' An index above 7 throws before anything is logged.
    ''' </summary>
    Public Sub フラグセットクリア_10(ByVal コンボボックス名 As String, ByVal フラグ As String, ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)
        PPU2002 = False
        Dim フラグコン As Integer = Convert.ToInt32(コンボボックス名)
        Dim data As Integer = Convert.ToInt32(フラグ)
        Dim FLAG() As ComboBox
        ReDim FLAG(7)
        FLAG(0) = CBox_N_flag
        FLAG(1) = CBox_V_flag
        FLAG(2) = CBox_R_flag
        FLAG(3) = CBox_B_flag
        FLAG(4) = CBox_D_flag
        FLAG(5) = CBox_I_flag
        FLAG(6) = CBox_Z_flag
        FLAG(7) = CBox_C_flag  '配列を定義

        FLAG(フラグコン).SelectedIndex = data
        If フラグコン = 0 Then
            ログ行数 = 1
            ROG_NEM2(0) = "N = " & data
        ElseIf フラグコン = 1 Then
            ログ行数 = 1
            ROG_NEM2(0) = "V = " & data
        ElseIf フラグコン = 2 Then
            ログ行数 = 1
            ROG_NEM2(0) = "R = " & data
        ElseIf フラグコン = 3 Then
            ログ行数 = 1
            ROG_NEM2(0) = "B = " & data
        ElseIf フラグコン = 4 Then
            ログ行数 = 1
            ROG_NEM2(0) = "D = " & data
        ElseIf フラグコン = 5 Then
            ログ行数 = 1
            ROG_NEM2(0) = "I = " & data
        ElseIf フラグコン = 6 Then
            ログ行数 = 1
            ROG_NEM2(0) = "Z = " & data
        ElseIf フラグコン = 7 Then
            ログ行数 = 1
            ROG_NEM2(0) = "C = " & data
        End If
        デバッグログ(ROG_ADDR, ROG_NEM1)
    End Sub
#End Region
#Region "アキュムレータAXY 20"
    ''' <summary>
    ''' The A and X cases run their calculate button first, so the log shows the new value. The Y
    ''' case builds its log text before Button_Y計算 runs, so it shows the value from before the
    ''' change. For X increments and decrements, the old value is saved first so the log can read
    ''' "X($05) + 1 -&gt; X".
    ''' </summary>
    Public Sub アキュムレータAXY_20(ByVal コンボボックスNo As String, ByVal レジスタ名 As String, ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)
        PPU2002 = False
        Dim レジ量 As Integer = Convert.ToInt32(コンボボックスNo)
        If レジスタ名 = "A" Then

            ComboBox_A.SelectedIndex = レジ量
            Button_A計算.PerformClick()
            If レジ量 = 1 Then
                ComboBox_X.SelectedIndex = 0
                ログ行数 = 1
                ROG_NEM2(0) = "A($" & TextBox_A_reg.Text & ") -> X"
            ElseIf レジ量 = 2 Then
                ComboBox_Y.SelectedIndex = 0
                ログ行数 = 1
                ROG_NEM2(0) = "A($" & TextBox_A_reg.Text & ") -> Y"
            ElseIf レジ量 = 3 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
            ElseIf レジ量 = 4 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
            ElseIf レジ量 = 5 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
            ElseIf レジ量 = 6 Then
                ログ行数 = 1
                ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
            End If
        ElseIf レジスタ名 = "X" Then
            If レジ量 = 1 Then
                Dim x0 As String = TextBox_X_reg.Text
                ComboBox_X.SelectedIndex = レジ量
                Button_X計算.PerformClick()
                ログ行数 = 1
                ROG_NEM2(0) = "X($" & x0 & ") + 1 -> X"
            ElseIf レジ量 = 2 Then
                Dim x0 As String = TextBox_X_reg.Text
                ComboBox_X.SelectedIndex = レジ量
                Button_X計算.PerformClick()
                ログ行数 = 1
                ROG_NEM2(0) = "X($" & x0 & ") - 1 -> X"
            ElseIf レジ量 = 3 Then
                ComboBox_X.SelectedIndex = レジ量
                Button_X計算.PerformClick()
                ComboBox_A.SelectedIndex = 0
                ログ行数 = 1
                ROG_NEM2(0) = "X($" & TextBox_X_reg.Text & ") -> A"
            ElseIf レジ量 = 4 Then
                ComboBox_X.SelectedIndex = レジ量
                Button_X計算.PerformClick()
                ログ行数 = 1
                ROG_NEM2(0) = "X($" & TextBox_X_reg.Text & ") -> S"
            End If
        ElseIf レジスタ名 = "Y" Then
            If レジ量 = 1 Then
                ログ行数 = 1
                ROG_NEM2(0) = "Y($" & TextBox_Y_reg.Text & ") + 1 -> Y"
            ElseIf レジ量 = 2 Then
                ログ行数 = 1
                ROG_NEM2(0) = "Y($" & TextBox_Y_reg.Text & ") - 1 -> Y"
            ElseIf レジ量 = 3 Then
                ComboBox_A.SelectedIndex = 0
                ログ行数 = 1
                ROG_NEM2(0) = "Y($" & TextBox_Y_reg.Text & ") -> A"
            End If
            ComboBox_Y.SelectedIndex = レジ量
            Button_Y計算.PerformClick()
        ElseIf レジスタ名 = "S->X" Then
            ' The box is cleared before assignment so TextChanged fires even when the text is the
            ' same. The pattern recurs wherever register boxes are set.
            TextBox_X_reg.Text = ""
            TextBox_X_reg.Text = TextBox_STACK.Text
            ログ行数 = 1
            ROG_NEM2(0) = "S($" & TextBox_STACK.Text & ") -> X"
        End If
        デバッグログ(ROG_ADDR, ROG_NEM1)
    End Sub
#End Region
#Region "イミディエイト論理演算 30"
    ''' <summary>
    ''' OR, AND and XOR pass False for N and Z, so only A changes. ADC and SBC take the carry-in
    ''' from the C combo and update only V and C. An unknown name leaves A as it was but still logs
    ''' it.
    ''' </summary>
    Public Sub イミディエイト論理演算_30(ByVal 演算名 As String, ByVal 即値_HEX As String, ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)
        PPU2002 = False
        If 演算名 = "OR" Then
            Dim ORA As String = 計算ORA(TextBox_A_reg.Text, 即値_HEX, False, False)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = ORA
        ElseIf 演算名 = "AND" Then
            Dim ANDA As String = 計算AND(TextBox_A_reg.Text, 即値_HEX, False, False)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = ANDA
        ElseIf 演算名 = "XOR" Then
            Dim EORA As String = 計算EOR(TextBox_A_reg.Text, 即値_HEX, False, False)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = EORA
        ElseIf 演算名 = "ADC" Then
            Dim ADCA As String = 計算ADC(TextBox_A_reg.Text, 即値_HEX, CBox_C_flag.SelectedIndex, False, True, False, True)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = ADCA
        ElseIf 演算名 = "SBC" Then
            Dim SBCA As String = 計算SBC(TextBox_A_reg.Text, 即値_HEX, CBox_C_flag.SelectedIndex, False, True, False, True)
            TextBox_A_reg.Text = ""
            TextBox_A_reg.Text = SBCA
        End If
        ComboBox_A.SelectedIndex = 0
        ログ行数 = 1
        ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> A"
        デバッグログ(ROG_ADDR, ROG_NEM1)
    End Sub
#End Region
#Region "イミディエイトCMPXY 31"

    ''' <summary>
    ''' A register name other than A, X or Y compares nothing, yet the log still shows the current
    ''' flags. The logged values are combo indexes, for example "N=0 Z=1 C=1" after an equal
    ''' compare.
    ''' </summary>
    Public Sub イミディエイトCMPXY_31(ByVal レジスタ名 As String, ByVal 即値_HEX As String, ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)
        PPU2002 = False
        If レジスタ名 = "A" Then
            計算_CMPXY(TextBox_A_reg.Text, 即値_HEX)
            ComboBox_A.SelectedIndex = 0
        ElseIf レジスタ名 = "X" Then
            計算_CMPXY(TextBox_X_reg.Text, 即値_HEX)
            ComboBox_X.SelectedIndex = 0
        ElseIf レジスタ名 = "Y" Then
            計算_CMPXY(TextBox_Y_reg.Text, 即値_HEX)
            ComboBox_Y.SelectedIndex = 0
        End If
        ログ行数 = 1
        ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex
        デバッグログ(ROG_ADDR, ROG_NEM1)
    End Sub
#End Region
#End Region
End Class
