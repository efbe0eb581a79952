''' <summary>
''' Edits one row of the list view in Form1's currently selected tab, which holds an address, hex
''' bytes, mnemonic, operand text and a remark. 初期読込 splits the selected row into the boxes, and
''' typing in the opcode, operand or address boxes rebuilds the mnemonic and operand text from the
''' Form1.OPC_SMC table. Two fields shared by all handlers drive this. 初期 makes the TextChanged and
''' CheckedChanged handlers ignore text that the code itself assigns, and type (1 to 4 boxes
''' counting the opcode) decides which operand boxes must be filled before rebuilding and how the
''' byte column is written back. The buttons insert a row above the selection, overwrite it, delete
''' it, or move the selection, and delete and move then clear the boxes and reload through 初期読込.
''' </summary>
Public Class 行編集
    '編集&入力
    'アドレス/オペコード/メモ1/メモ2/備考
    'リストビューの行をクリックしたらテキストボックスに内容を展開
    '行の挿入・削除・移動・編集

    Dim type As Integer = 0      'オペコードに付く任意データの数
    Dim Immediate As Integer
    ''' <summary>
    ''' True only while 初期読込 fills the boxes; the change handlers return at once when it is set, so
    ''' loading a row never triggers a rebuild or a reset of type.
    ''' </summary>
    Dim 初期 As Boolean

    ''' <summary>
    ''' The form opens already showing the row selected in the list view.
    ''' </summary>
    Private Sub Form7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        初期読込()
    End Sub

    ''' <summary>
    ''' Shows the first selected row of the current tab. Handlers fired by the assignments below see
    ''' 初期 as True and do nothing. The byte count chosen here sets type and which operand boxes are
    ''' enabled.
    ''' </summary>
    Public Sub 初期読込()
        初期 = True
        Immediate = 0
        type = 0

        TxtBox_OPR1.Text = ""
        TxtBox_OPR2.Text = ""
        TxtBox_OPR3.Text = ""
        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""

        '項目表示
        Dim myListView As ListView
        Dim myListViewItem As New ListViewItem

        '現在開いているタブ内のリストビュー
        myListView = Form1.リストビュー(Form1.タブリスト.SelectedIndex)


        ' An empty list has no selected row to read, so the method stops before SelectedItems(0)
        ' is touched.
        If myListView.Items.Count = 0 Then
            Exit Sub
        End If

        '大小設定
        If Form1.大小文字(Form1.タブリスト.SelectedIndex) Then
            TxtBox_mne1.CharacterCasing = CharacterCasing.Upper
        Else
            TxtBox_mne1.CharacterCasing = CharacterCasing.Lower
        End If

        ' Needs at least one selected item; only the first one is shown.
        myListViewItem = myListView.SelectedItems(0)
        TxtBox_add.Text = myListViewItem.Text

        ' Column 1 holds hex bytes separated by single spaces, so its length gives the byte count:
        ' "EA" is 2, "A9 10" is 5, "AD 00 20" is 8 and "22 00 80 01" is 11. The Substring offsets
        ' 0, 3, 6 and 9 pick out each byte.
        Dim type1 As String = myListViewItem.SubItems(1).Text
        If type1.Length = 2 Then                                 'オペコードのみ
            TxtBox_OPC.Text = myListViewItem.SubItems(1).Text
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            GroupBox_Immediate.Enabled = False
            type = 1

        ElseIf type1.Length = 5 Then                             'オペコードと1byte(OPR1のみ)
            TxtBox_OPC.Text = myListViewItem.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = myListViewItem.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            GroupBox_Immediate.Enabled = False
            type = 2


            ' For these opcodes the operand may be one or two bytes, so the width choice is
            ' enabled and set to match the row. Checking the 8-bit button also fires the 16-bit
            ' handler, which returns because 初期 is set.
            Select Case myListViewItem.SubItems(1).Text.Substring(0, 2)     'immediate
                Case "09", "29", "49", "69", "89", "A0", "A2", "A9", "C0", "C9", "E0", "E9"
                    Immediate = 2
                    RadioButton_8bit.Checked = True
                    GroupBox_Immediate.Enabled = True
            End Select

        ElseIf type1.Length = 8 Then

            TxtBox_OPC.Text = myListViewItem.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = myListViewItem.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Text = myListViewItem.SubItems(1).Text.Substring(6, 2)
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = False
            GroupBox_Immediate.Enabled = False
            type = 3

            ' The same opcodes with two operand bytes select the 16-bit width.
            Select Case myListViewItem.SubItems(1).Text.Substring(0, 2)
                Case "09", "29", "49", "69", "89", "A0", "A2", "A9", "C0", "C9", "E0", "E9"
                    Immediate = 3
                    RadioButton_16bit.Checked = True
                    GroupBox_Immediate.Enabled = True
            End Select

        Else                                                    '任意data3byte
            ' Any other length is read as four bytes, and Substring(9, 2) needs at least 11
            ' characters.
            TxtBox_OPC.Text = myListViewItem.SubItems(1).Text.Substring(0, 2)
            TxtBox_OPR1.Text = myListViewItem.SubItems(1).Text.Substring(3, 2)
            TxtBox_OPR2.Text = myListViewItem.SubItems(1).Text.Substring(6, 2)
            TxtBox_OPR3.Text = myListViewItem.SubItems(1).Text.Substring(9, 2)
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = True
            GroupBox_Immediate.Enabled = False
            type = 4
        End If

        ' Columns 2 to 4 go unchanged into the mnemonic, operand and remark boxes.
        TxtBox_mne1.Text = myListViewItem.SubItems(2).Text
        TxtBox_mne2.Text = myListViewItem.SubItems(3).Text
        TxtBox_other.Text = myListViewItem.SubItems(4).Text

        ' Checking the box runs CkBox_DB_CheckedChanged, and its checked branch does not look at
        ' 初期. It sets type to 1, empties the operand boxes and the operand text just loaded, and
        ' sets the mnemonic to "DATA". The box is never unchecked here; callers clear it first
        ' through Btn_クリア.
        If myListViewItem.SubItems(2).Text = "DATA" OrElse myListViewItem.SubItems(2).Text = "data" Then
            CkBox_DB.Checked = True
        End If
        初期 = False
    End Sub


    ''' <summary>
    ''' A new address changes relative branch targets, so the operand text is rebuilt once every
    ''' operand box that type needs is filled. Type 1 never qualifies.
    ''' </summary>
    Private Sub TxtBox_add_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_add.TextChanged
        If (初期) Then Return
        If (CkBox_DB.Checked) Then Return

        If (type <> 0) AndAlso
            (TxtBox_add.Text <> "") AndAlso
            ((type = 2 AndAlso TxtBox_OPR1.Text <> "") OrElse
            (type = 3 AndAlso TxtBox_OPR1.Text <> "" AndAlso TxtBox_OPR2.Text <> "") OrElse
            (type = 4 AndAlso TxtBox_OPR1.Text <> "" AndAlso TxtBox_OPR2.Text <> "" AndAlso TxtBox_OPR3.Text <> "")) Then
            ニーモ2表示()
        End If
    End Sub

    ''' <summary>
    ''' An empty opcode is ignored, so clearing the box does not reset the other fields.
    ''' </summary>
    Private Sub TxtBox_OPC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPC.TextChanged

        If 初期 Then Return
        If (CkBox_DB.Checked) Then Return

        If (TxtBox_OPC.Text = "") Then Exit Sub

        オペコード入力()

    End Sub


    ''' <summary>
    ''' Looks up the typed opcode in Form1.OPC_SMC and sets type and the enabled operand boxes from
    ''' column 3. All operand and mnemonic text is cleared first. If column 3 matches none of the
    ''' cases, type stays 0 and no handler will rebuild the operand text.
    ''' </summary>
    Public Sub オペコード入力()

        type = 0

        TxtBox_OPR1.Text = ""
        TxtBox_OPR2.Text = ""
        TxtBox_OPR3.Text = ""
        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""

        GroupBox_Immediate.Enabled = False

        ' The opcode box is parsed as hex to give the table row; "A9" gives row 169.
        Dim a1 As Integer = Convert.ToInt32(TxtBox_OPC.Text, 16)

        If (Form1.ToolStripMenuItem_小文字.Checked) Then
            TxtBox_mne1.Text = Form1.OPC_SMC(a1, 0).ToLower
        Else
            TxtBox_mne1.Text = Form1.OPC_SMC(a1, 0)
        End If

        ' A one-byte opcode whose column 1 is "A" shows "A" as its operand.
        If Form1.OPC_SMC(a1, 3) = "1" AndAlso Form1.OPC_SMC(a1, 1) = "A" Then   'ACC
            TxtBox_mne2.Text = "A"
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            type = 1
        ElseIf Form1.OPC_SMC(a1, 3) = "1" Then
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            type = 1
        ElseIf Form1.OPC_SMC(a1, 3) = "2" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            type = 2
        ElseIf Form1.OPC_SMC(a1, 3) = "2/3" Then                          'Immediate

            ' Opcodes with a selectable width start at 16 bits. If that button was not already
            ' checked, setting it runs its handler, which also clears OPR1 and OPR2 and sets type
            ' 3.
            GroupBox_Immediate.Enabled = True
            RadioButton_16bit.Checked = True
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = False
            type = 3
        ElseIf Form1.OPC_SMC(a1, 3) = "3" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = False
            type = 3
        ElseIf Form1.OPC_SMC(a1, 3) = "4" Then
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = True
            type = 4
        End If

    End Sub

    ''' <summary>
    ''' The operand text is rebuilt only when the address is filled and every operand box that type
    ''' needs has text. The OPR2 and OPR3 handlers add the same checks for their own boxes.
    ''' </summary>
    Private Sub TxtBox_OPR1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPR1.TextChanged
        If 初期 Then Return
        If (CkBox_DB.Checked) Then Return

        If (TxtBox_add.Text <> "") AndAlso
                (TxtBox_OPR1.Text <> "") AndAlso
                ((type = 2 AndAlso TxtBox_OPR1.Text <> "") OrElse
                (type = 3 AndAlso TxtBox_OPR1.Text <> "" AndAlso TxtBox_OPR2.Text <> "") OrElse
                (type = 4 AndAlso TxtBox_OPR1.Text <> "" AndAlso TxtBox_OPR2.Text <> "" AndAlso TxtBox_OPR3.Text <> "")) Then
            ニーモ2表示()
        End If

    End Sub

    Private Sub TxtBox_OPR2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPR2.TextChanged
        If 初期 Then Return
        If (CkBox_DB.Checked) Then Return
        If (TxtBox_add.Text <> "") AndAlso
                (TxtBox_OPR1.Text <> "") AndAlso
                (TxtBox_OPR2.Text <> "") AndAlso
                ((type = 2 AndAlso TxtBox_OPR1.Text <> "") OrElse
                (type = 3 AndAlso TxtBox_OPR1.Text <> "" AndAlso TxtBox_OPR2.Text <> "") OrElse
                (type = 4 AndAlso TxtBox_OPR1.Text <> "" AndAlso TxtBox_OPR2.Text <> "" AndAlso TxtBox_OPR3.Text <> "")) Then
            ニーモ2表示()
        End If

    End Sub

    Private Sub TxtBox_OPR3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBox_OPR3.TextChanged
        If 初期 Then Return
        If (CkBox_DB.Checked) Then Return
        If (TxtBox_add.Text <> "") AndAlso
                (TxtBox_OPR1.Text <> "") AndAlso
                (TxtBox_OPR2.Text <> "") AndAlso
                (TxtBox_OPR3.Text <> "") AndAlso
                ((type = 2 AndAlso TxtBox_OPR1.Text <> "") OrElse
                (type = 3 AndAlso TxtBox_OPR1.Text <> "" AndAlso TxtBox_OPR2.Text <> "") OrElse
                (type = 4 AndAlso TxtBox_OPR1.Text <> "" AndAlso TxtBox_OPR2.Text <> "" AndAlso TxtBox_OPR3.Text <> "")) Then
            ニーモ2表示()
        End If

    End Sub

    ''' <summary>
    ''' Builds the operand column text from the table row and the operand boxes. It needs an address
    ''' of exactly 7 characters ("XX:YYYY"), because the branch case reads YYYY at offset 3.
    ''' </summary>
    Public Sub ニーモ2表示()


        If Not (TxtBox_add.TextLength = 7) Then Return

        Dim a1 As Integer = Convert.ToInt32(TxtBox_OPC.Text, 16)
        Dim opr1 As String = TxtBox_OPR1.Text
        Dim opr2 As String = TxtBox_OPR2.Text
        Dim opr3 As String = TxtBox_OPR3.Text


        ' Relative branch: the target is the 16-bit address plus 2 plus the signed byte. For
        ' 00:8000 with OPR1 "05", 32768 + 5 + 2 = 32775 gives "$8007". With "FB" (251), 32768 -
        ' (255 - 251) + 1 = 32765 gives "$7FFD". Masking with 65535 wraps within the 16-bit
        ' address, and the bank is not shown.
        If Form1.OPC_SMC(a1, 4) = "1" Then          'BNE
            Dim add_1 As Integer = Convert.ToInt32(TxtBox_add.Text.Substring(3, 4), 16)
            Dim add_2 As Integer = Convert.ToInt32(opr1, 16)                '2の補数
            If add_2 < 128 Then
                TxtBox_mne2.Text = "$" & Hex((add_1 + add_2 + 2) And 65535).PadLeft(4, "0")
            Else                                                '256 - 255 + つまり1を加えずに引くと計算が合う
                TxtBox_mne2.Text = "$" & Hex((add_1 - (255 - add_2) + 1) And 65535).PadLeft(4, "0")
            End If

        ElseIf Form1.OPC_SMC(a1, 4) = "4" Then
            ' Column 4 "4" shows both operand bytes in the order they were entered, such as
            ' "$7E,$00".
            TxtBox_mne2.Text = "$" & opr1.PadLeft(2, "0") & ",$" & opr2.PadLeft(2, "0")

        ElseIf Form1.OPC_SMC(a1, 3) = "1" Then      '操作対象(不要)
            TxtBox_mne2.Text = Form1.OPC_SMC(a1, 1)
        ElseIf Form1.OPC_SMC(a1, 3) = "2" Then      '1バイト任意データ
            ' One operand byte is placed between the prefix in column 1 and the suffix in column
            ' 2.
            TxtBox_mne2.Text = Form1.OPC_SMC(a1, 1) & opr1.PadLeft(2, "0") & Form1.OPC_SMC(a1, 2)
        ElseIf Form1.OPC_SMC(a1, 3) = "2/3" Then    '1バイト任意データ/2バイト任意データ16bit
            If RadioButton_16bit.Checked Then
                ' The bytes are entered low byte first, so OPR1 "34" and OPR2 "12" display as
                ' "1234".
                TxtBox_mne2.Text = Form1.OPC_SMC(a1, 1) & opr2.PadLeft(2, "0") & opr1.PadLeft(2, "0") & Form1.OPC_SMC(a1, 2)
            ElseIf RadioButton_8bit.Checked Then
                TxtBox_mne2.Text = Form1.OPC_SMC(a1, 1) & opr1.PadLeft(2, "0") & Form1.OPC_SMC(a1, 2)
            End If
        ElseIf Form1.OPC_SMC(a1, 3) = "3" Then      '2バイト任意データ
            TxtBox_mne2.Text = Form1.OPC_SMC(a1, 1) & opr2.PadLeft(2, "0") & opr1.PadLeft(2, "0") & Form1.OPC_SMC(a1, 2)
        ElseIf Form1.OPC_SMC(a1, 3) = "4" Then      '3バイト任意データ
            ' Three bytes display as bank:address; OPR1 "00", OPR2 "80", OPR3 "7E" become
            ' "7E:8000".
            TxtBox_mne2.Text = Form1.OPC_SMC(a1, 1) & opr3.PadLeft(2, "0") & ":" & opr2.PadLeft(2, "0") & opr1.PadLeft(2, "0") & Form1.OPC_SMC(a1, 2)
        End If

        Return


    End Sub

    ''' <summary>
    ''' Inserts a new row built from the boxes at the selected index, which pushes the selected row
    ''' down. The checks run in order and stop at the first message.
    ''' </summary>
    Private Sub Btn_上挿入_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_OK.Click

        If TxtBox_add.Text = "" Then
            MsgBox("「add」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        ' Only the minimum length and the colon at offset 2 are checked. A longer address passes,
        ' but no operand text is rebuilt for it.
        If TxtBox_add.Text.Length < 7 Then
            MsgBox("アドレスはXX:YYYY (XX=バンク、:=コロン、YYYY=アドレス)の形式で入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        Dim a2 As String = TxtBox_add.Text.Substring(2, 1)
        If (a2 <> ":") Then
            MsgBox("バンクとアドレスの間に、[:](コロン)を入れてください。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        If TxtBox_OPC.Text = "" Then
            MsgBox("「OPC」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        ' Disabled operand boxes are not required, so the check follows whatever the opcode lookup
        ' or data mode enabled.
        If (TxtBox_OPR1.Enabled AndAlso (TxtBox_OPR1.Text = "")) Then
            MsgBox("「OPR1」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        If (TxtBox_OPR2.Enabled AndAlso (TxtBox_OPR2.Text = "")) Then
            MsgBox("「OPR2」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        If (TxtBox_OPR3.Enabled AndAlso (TxtBox_OPR3.Text = "")) Then
            MsgBox("「OPR3」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        '表示
        Dim myListView As ListView
        Dim myListViewItem As New ListViewItem
        Dim selectindex As Integer
        Dim _array_Txt() As String

        myListView = Form1.リストビュー(Form1.タブリスト.SelectedIndex)


        ' There must be a selected row to insert in front of.
        If myListView.Items.Count = 0 Then
            Exit Sub
        End If

        myListViewItem = myListView.SelectedItems.Item(0)           '選択アイテムの取得
        selectindex = myListView.SelectedItems.Item(0).Index

        ' The address is already at least 7 characters, so the padding does not change it. Column
        ' 1 defaults to the three-byte form, and types 1, 2 and 4 replace it below.
        _array_Txt = New String() {TxtBox_add.Text.PadLeft(4, "0"),
         TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0"),
         TxtBox_mne1.Text, TxtBox_mne2.Text, TxtBox_other.Text}

        ' For type 2, OPC "A9" and OPR1 "5" become "A9 05"; PadLeft supplies the leading zero.
        If (type = 1) Then _array_Txt(1) = TxtBox_OPC.Text.PadLeft(2, "0")
        If (type = 2) Then _array_Txt(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0")


        If (type = 4) Then _array_Txt(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0") & " " & TxtBox_OPR3.Text.PadLeft(2, "0")
        myListViewItem = New ListViewItem(_array_Txt)
        ' The new row takes the selected row's index. myListView.Select() then gives focus back to
        ' the list.
        myListView.Items.Insert(selectindex, myListViewItem)

        myListView.Select()
    End Sub

    ''' <summary>
    ''' Checks the boxes the same way as the insert button, then replaces the selected row with a
    ''' new row built the same way.
    ''' </summary>
    Private Sub Btn_編集_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_編集.Click

        If TxtBox_add.Text = "" Then
            MsgBox("「add」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        If TxtBox_add.Text.Length < 7 Then
            MsgBox("アドレスはxx:yyyy (xx=バンク、:=コロン、yyyy=アドレス)の形式で入力してください。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        Dim a2 As String = TxtBox_add.Text.Substring(2, 1)
        If (a2 <> ":") Then
            MsgBox("バンクとアドレスの間に、[:](コロン)を入れてください。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        If TxtBox_OPC.Text = "" Then
            MsgBox("「OPC」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        If (TxtBox_OPR1.Enabled AndAlso (TxtBox_OPR1.Text = "")) Then
            MsgBox("「OPR1」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        If (TxtBox_OPR2.Enabled AndAlso (TxtBox_OPR2.Text = "")) Then
            MsgBox("「OPR2」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        If (TxtBox_OPR3.Enabled AndAlso (TxtBox_OPR3.Text = "")) Then
            MsgBox("「OPR3」が入力されていません。", MsgBoxStyle.Exclamation, "入力エラー")
            Return
        End If

        '表示
        Dim myListView As ListView
        Dim myListViewItem As New ListViewItem
        Dim selectindex As Integer
        Dim _array_Txt() As String

        myListView = Form1.リストビュー(Form1.タブリスト.SelectedIndex)


        If myListView.Items.Count = 0 Then
            Exit Sub
        End If

        myListViewItem = myListView.SelectedItems.Item(0)           '選択アイテムの取得
        selectindex = myListView.SelectedItems.Item(0).Index        '選択アイテムの番号を取得

        _array_Txt = New String() {TxtBox_add.Text.PadLeft(4, "0"),
       TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0"),
       TxtBox_mne1.Text, TxtBox_mne2.Text, TxtBox_other.Text}

        If (type = 1) Then _array_Txt(1) = TxtBox_OPC.Text.PadLeft(2, "0")
        If (type = 2) Then _array_Txt(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0")

        If (type = 4) Then _array_Txt(1) = TxtBox_OPC.Text.PadLeft(2, "0") & " " & TxtBox_OPR1.Text.PadLeft(2, "0") & " " & TxtBox_OPR2.Text.PadLeft(2, "0") & " " & TxtBox_OPR3.Text.PadLeft(2, "0")
        myListViewItem = New ListViewItem(_array_Txt)
        ' The replacement item is a new object and starts unselected, so it is selected again to
        ' keep the form and the list in step.
        myListView.Items.Item(selectindex) = myListViewItem
        myListView.Items.Item(selectindex).Selected = True
        myListView.Select()

    End Sub

    ''' <summary>
    ''' Deletes the selected row after a Yes/No prompt that names its address.
    ''' </summary>
    Private Sub Btn_行削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_行削除.Click

        Dim myListView As ListView
        Dim myListViewItem As New ListViewItem
        Dim selectindex As Integer
        Dim msg As Integer

        myListView = Form1.リストビュー(Form1.タブリスト.SelectedIndex) '現在開いているタブ内のリストビュー

        If myListView.Items.Count = 0 Then
            Exit Sub
        End If

        myListViewItem = myListView.SelectedItems.Item(0)           '選択アイテムの取得

        msg = MsgBox("「" & myListViewItem.Text & "」を削除しますか？", vbQuestion + vbYesNo, "行削除")

        ' 6 is the Yes result of MsgBox.
        If msg = 6 Then


            selectindex = myListView.SelectedItems.Item(0).Index        '選択アイテムの番号を取得

            myListView.Items.RemoveAt(selectindex)
            ' After removal the same index holds the next row. If the last row was deleted, the
            ' previous one is selected instead. With 3 rows, deleting index 2 leaves a count of 2,
            ' and 1 < 2 selects index 1. Deleting the only row selects nothing.
            If myListView.Items.Count - 1 < selectindex Then
                If selectindex > 0 Then myListView.Items.Item(selectindex - 1).Selected = True
            Else
                myListView.Items.Item(selectindex).Selected = True
            End If

            myListView.Select()

            ' Clearing first unchecks the data box and empties every field. The handlers fired by
            ' clearing return on the empty text, and 初期読込 then loads the newly selected row.
            Btn_クリア.PerformClick()

            初期読込()
        End If

    End Sub


    ''' <summary>
    ''' Checked means a data row: no operand bytes, type 1 and mnemonic "DATA". Unchecking outside a
    ''' load re-runs the opcode lookup, which restores the operand boxes for the typed opcode.
    ''' </summary>
    Private Sub CkBox_DB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CkBox_DB.CheckedChanged

        If (CkBox_DB.Checked) Then
            type = 1
            TxtBox_OPR1.Text = ""
            TxtBox_OPR1.Enabled = False
            TxtBox_OPR2.Text = ""
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Text = ""
            TxtBox_OPR3.Enabled = False
            TxtBox_mne1.Text = "DATA"
            TxtBox_mne2.Text = ""

        Else
            If (初期) Then Return
            If (TxtBox_OPC.Text = "") Then Exit Sub
            オペコード入力()
        End If

    End Sub

    ''' <summary>
    ''' Empties every box and disables the operands. Unchecking the data box here reaches オペコード入力
    ''' only if an opcode is still present, and the opcode box is already empty at that point.
    ''' </summary>
    Private Sub Btn_クリア_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_クリア.Click

        TxtBox_add.Text = ""
        TxtBox_OPC.Text = ""
        TxtBox_OPR1.Text = ""
        TxtBox_OPR1.Enabled = False
        TxtBox_OPR2.Text = ""
        TxtBox_OPR2.Enabled = False
        TxtBox_OPR3.Text = ""
        TxtBox_OPR3.Enabled = False
        TxtBox_mne1.Text = ""
        TxtBox_mne2.Text = ""
        TxtBox_other.Text = ""
        CkBox_DB.Checked = False


    End Sub

    ''' <summary>
    ''' Moves the selection to the row above; the rows themselves are not reordered. On the first
    ''' row it does nothing.
    ''' </summary>
    Private Sub Btn_UP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_UP.Click
        Dim myListView As ListView
        Dim selectindex As Integer

        myListView = Form1.リストビュー(Form1.タブリスト.SelectedIndex) '現在開いているタブ内のリストビュー

        If myListView.Items.Count = 0 Then Exit Sub

        selectindex = myListView.SelectedItems.Item(0).Index        '選択アイテムの番号を取得

        If selectindex = 0 Then Exit Sub

        myListView.Items(selectindex - 1).Selected = True
        myListView.Select()

        ' Clearing before the reload keeps data mode or text from the previous row from carrying
        ' over.
        Btn_クリア.PerformClick()

        初期読込()
    End Sub

    Private Sub Btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_down.Click

        Dim myListView As ListView
        Dim selectindex As Integer

        myListView = Form1.リストビュー(Form1.タブリスト.SelectedIndex) '現在開いているタブ内のリストビュー

        If myListView.Items.Count = 0 Then Return

        selectindex = myListView.SelectedItems.Item(0).Index        '選択アイテムの番号を取得

        ' Count - 2 < index is true only on the last row; with 5 rows, index 4 returns.
        If myListView.Items.Count - 2 < selectindex Then Return

        myListView.Items(selectindex + 1).Selected = True
        myListView.Select()

        Btn_クリア.PerformClick()

        初期読込()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Close()
    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck, so choosing the 8-bit button lands in the Else branch. Both
    ''' branches clear the operand bytes and the operand text, so the new width must be typed again
    ''' before the text is rebuilt.
    ''' </summary>
    Private Sub RadioButton_16bit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_16bit.CheckedChanged
        If (初期) Then Exit Sub
        'Immediate
        If RadioButton_16bit.Checked Then
            TxtBox_OPR1.Text = ""
            TxtBox_OPR2.Text = ""
            TxtBox_mne2.Text = ""
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = True
            TxtBox_OPR3.Enabled = False
            type = 3
        Else
            TxtBox_OPR1.Text = ""
            TxtBox_OPR2.Text = ""
            TxtBox_mne2.Text = ""
            TxtBox_OPR1.Enabled = True
            TxtBox_OPR2.Enabled = False
            TxtBox_OPR3.Enabled = False
            type = 2
        End If

    End Sub

    '0～9aAbBcCdDeEfFbackSPACE
    Private Sub TextBox_任意データ_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBox_OPR2.KeyPress, TxtBox_OPR3.KeyPress, TxtBox_OPC.KeyPress, TxtBox_OPR1.KeyPress
        ' Marking the key Handled drops it. Only 0-9, a-f, A-F and Backspace reach the opcode and
        ' operand boxes, so Convert.ToInt32 with base 16 gets hex digits.
        If ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And
      (e.KeyChar <> "a") And (e.KeyChar <> "A") And (e.KeyChar <> "b") And (e.KeyChar <> "B") And
      (e.KeyChar <> "c") And (e.KeyChar <> "C") And (e.KeyChar <> "d") And (e.KeyChar <> "D") And
      (e.KeyChar <> "e") And (e.KeyChar <> "E") And (e.KeyChar <> "f") And (e.KeyChar <> "F") And
      (e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox_任意データ2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtBox_add.KeyPress
        ' The address box also accepts ":" so that the "XX:YYYY" form can be typed.
        If ((e.KeyChar < "0"c) Or (e.KeyChar > "9"c)) And
     (e.KeyChar <> "a") And (e.KeyChar <> "A") And (e.KeyChar <> "b") And (e.KeyChar <> "B") And
     (e.KeyChar <> "c") And (e.KeyChar <> "C") And (e.KeyChar <> "d") And (e.KeyChar <> "D") And
     (e.KeyChar <> "e") And (e.KeyChar <> "E") And (e.KeyChar <> "f") And (e.KeyChar <> "F") And (e.KeyChar <> ":") And
     (e.KeyChar <> vbBack) Then
            e.Handled = True
        End If
    End Sub


End Class
