''' <summary>
''' A dialog that picks an address range on the current tab's listing for re-disassembly. The
''' selected row gives the start address. NUD_行数 counts rows down from it, and the end is the last
''' byte of that end row. Results go back through Form1.S_BADD_I, Form1.E_BADD_I and Form1.行数. While
''' Form1.初期 is True, the change handler is muted, so the first end address is computed by direct
''' calls.
''' </summary>
Public Class 再逆アセ
    Private List As ListView
    Private H_bank As Integer

    Private Sub 部分再逆アセ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reset so that any close other than Button1 leaves the row count at 0.
        Form1.行数 = 0
        List = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If List.Items.Count = Nothing Then Exit Sub

        Dim A1 As Integer                                                    'カーソル位置（16進数）
        Dim Add_txt As String                                                'アドレス（文字）

        Dim SEL As Integer = List.SelectedItems(0).Index                     '変更前のカーソル位置

        Dim 目標 As Integer = SEL + (NUD_行数.Value - 1)                     '再逆アセン後のカーソル位置

        ' The end row has to lie below the start row, so the last row cannot start a range.
        If List.Items.Count - 1 = List.SelectedItems(0).Index Then           '一番最後をカーソル位置にされたら
            Label_開始アドレス.Text = "----"
            Label_終了アドレス.Text = "---- (----)"
            Label3.Text = "最終アドレスのため再逆アセンブルできません"
            Button1.Enabled = False
            Exit Sub
        End If

        Dim ITEMSSS As New System.Windows.Forms.ListViewItem
        ITEMSSS = List.SelectedItems.Item(0)
        Add_txt = ITEMSSS.Text

        A1 = Convert.ToInt32(Add_txt, 16) + Form1.OFF_SET                    'A1にはListの選択行のアドレスをセット

        Add_txt = Hex(A1).PadLeft(4, "0")
        Form1.S_BADD_I = A1
        Label_開始アドレス.Text = Add_txt
        ' The change handler does nothing while 初期 is True, so the end address is computed here
        ' explicitly.
        NUD_行数.Value = 2
        終了アドレス()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.行数 = NUD_行数.Value
        Me.Close()
    End Sub

    Public Sub 終了アドレス()
        List = Form1.リスト(Form1.TabControl1.SelectedIndex)

        Dim A1 As Integer                                                    'カーソル位置（16進数）
        Dim Add_txt As String                                                'アドレス（文字）

        Dim Mov_vl As String                                                 'KAS（アセンブラ）
        Dim d_L As Integer

        Dim 現在アドレス As Integer
        Dim 現在レングス As Integer                                          '現在アセンブル中の長さ

        Dim SEL As Integer = List.SelectedItems(0).Index                     '変更前のカーソル位置
        Dim 目標 As Integer = SEL + (NUD_行数.Value - 1)                     '再逆アセン後のカーソル位置

        ' Lowering the value fires the change handler, which retries with one row fewer once 初期 is
        ' False.
        If List.Items.Count - 1 < 目標 Then
            NUD_行数.Value = NUD_行数.Value - 1
            Exit Sub
        End If

        ' The target row is selected briefly to read it, and SEL is reselected before each return.
        List.Items.Item(目標).Selected = True
        List.Select()

        Dim ITEMS_s As New System.Windows.Forms.ListViewItem
        ITEMS_s = List.SelectedItems.Item(0)                                 '一部ブランクの状態でかく
        Mov_vl = ITEMS_s.SubItems(1).Text

        ' Lengths 2, 5, 8, 11, 14 and 20 fit n space-separated two-character bytes (3n-1
        ' characters), so d_L is n-1, the row's last byte. For example, "3E 05" at row 01A0 gives
        ' an end of 01A1. Any other length leaves d_L at 0.
        If Mov_vl.Length = 2 Then
            d_L = 0
        ElseIf Mov_vl.Length = 5 Then
            d_L = 1
        ElseIf Mov_vl.Length = 8 Then
            d_L = 2
        ElseIf Mov_vl.Length = 11 Then
            d_L = 3
        ElseIf Mov_vl.Length = 14 Then
            d_L = 4
        ElseIf Mov_vl.Length = 20 Then
            d_L = 6
        End If

        Add_txt = ITEMS_s.Text

        A1 = Convert.ToInt32(Add_txt, 16) + d_L                              'A1にはListのカーソルの移っているアドレスをセット

        Add_txt = Hex(A1).PadLeft(4, "0")

        現在アドレス = Form1.開始アドレス_リスト別(Form1.TabControl1.SelectedIndex)
        現在レングス = Form1.レングス_リスト別(Form1.TabControl1.SelectedIndex)
        ' The last address covered by this tab's listing.
        Dim AAA As Integer = 現在アドレス + 現在レングス - 1

        If AAA < A1 Then
            List.Items.Item(SEL).Selected = True                             '元に戻す
            List.Select()
            NUD_行数.Value = NUD_行数.Value - 1
            ' While 初期 is True, the handler will not retry, so the retry happens here until an end
            ' fits.
            If Form1.初期 = True Then
                終了アドレス()
            End If
            Exit Sub
        End If

        Form1.E_BADD_I = A1
        Label_終了アドレス.Text = ITEMS_s.Text & " (" & Add_txt & ")"

        List.Items.Item(SEL).Selected = True                                 '元に戻す
        List.Select()
        ' From now on, count changes recompute the end through the handler.
        Form1.初期 = False
    End Sub

    Private Sub NUD_行数_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUD_行数.ValueChanged
        If Form1.初期 = True Then
            Exit Sub
        End If

        終了アドレス()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
