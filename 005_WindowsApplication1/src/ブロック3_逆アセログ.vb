''' <summary>
''' Fills a ListView from Form1.BLOCK03_LOG, a two-dimensional string array indexed as (column,
''' row), with one item per log row and the start address shown as a hex range. A menu command then
''' writes the listed items to a tab-separated text file in code page 932 (Shift-JIS), so it exports
''' only what Load has already put in the list.
''' </summary>
Public Class ブロック3_逆アセログ

    Private Sub ブロック3_逆アセログ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Length As Integer
        Dim Buff(7) As String
        Dim ListF_ITEM() As String

        ListView_ブロック3逆アセログ.Items.Clear()

        ' Dimension 1 is the row index, so this is the number of log rows.
        Length = Form1.BLOCK03_LOG.GetLength(1)

        Dim Roop As Integer
        Dim Start_Add As Integer
        Dim Size As Integer
        Dim End_Add As String

        ' Rows 0 and Length - 1 are skipped, so fewer than three rows adds no items.
        For Roop = 1 To Length - 2

            ' Columns 4 and 5 are parsed as hexadecimal, and text that is not valid hex throws
            ' here.
            Start_Add = Convert.ToInt32(Form1.BLOCK03_LOG(4, Roop), 16)
            Size = Convert.ToInt32(Form1.BLOCK03_LOG(5, Roop), 16)
            ' End address is start plus size minus one, zero-padded to four digits; start "0100"
            ' with size "10" gives 0x10F, shown as "0100 - 010F".
            End_Add = Hex(Start_Add + Size - 1).PadLeft(4, "0"c)

            Buff(0) = Form1.BLOCK03_LOG(0, Roop)
            Buff(1) = Form1.BLOCK03_LOG(1, Roop)
            Buff(2) = Form1.BLOCK03_LOG(2, Roop)
            Buff(3) = Form1.BLOCK03_LOG(3, Roop)
            Buff(4) = Form1.BLOCK03_LOG(4, Roop) & " - " & End_Add
            Buff(5) = Form1.BLOCK03_LOG(5, Roop)
            Buff(6) = Form1.BLOCK03_LOG(6, Roop)
            Buff(7) = Form1.BLOCK03_LOG(7, Roop)

            ListF_ITEM = Buff

            'ListViewに追加するアイテムの作成
            Dim lvi As New ListViewItem(ListF_ITEM)

            ListView_ブロック3逆アセログ.Items.Add(lvi)

        Next
    End Sub

    '==========================
    'メニュー出力
    '==========================
    Private Sub ToolStripMenuItem_テキスト形式保存_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_テキスト形式保存.Click
        Dim ListD As ListViewItem
        Dim Out_SIDE As String
        Dim Out_No As String
        Dim Out_L_No As String
        Dim Out_NAME As String
        Dim Out_L_ADD As String
        Dim Out_SIZE As String
        Dim Out_TYPE As String

        SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
        '拡張子を自動的に付加する
        SaveFileDialog1.AddExtension = True
        ' The default file name is built from the first entry of Form1.FileName_TEXT with its
        ' extension removed.
        SaveFileDialog1.FileName = "[逆アセ ログ情報] " & System.IO.Path.GetFileNameWithoutExtension(Form1.FileName_TEXT(0))
        SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Using sw As New System.IO.StreamWriter(SaveFileDialog1.FileName,
                            False, System.Text.Encoding.GetEncoding(932))

            Out_SIDE = "===================== 逆アセ ログ情報 =====================" & ControlChars.Tab
            sw.WriteLine(Out_SIDE)
            sw.WriteLine("")

            Out_SIDE = "SIDE" & ControlChars.Tab
            Out_No = "No" & ControlChars.Tab
            Out_L_No = "L_No" & ControlChars.Tab
            Out_NAME = "NAME" & ControlChars.Tab & ControlChars.Tab
            Out_L_ADD = "L_ADD" & ControlChars.Tab
            Out_SIZE = "SIZE" & ControlChars.Tab
            Out_TYPE = "TYPE"
            sw.WriteLine(Out_SIDE & Out_No & Out_L_No & Out_NAME & Out_L_ADD & Out_SIZE & Out_TYPE)

            ' Each row writes subitems 0 through 6 only, so the eighth column from Load is not
            ' written.
            For Each ListD In ListView_ブロック3逆アセログ.Items
                Out_SIDE = ListD.SubItems(0).Text & ControlChars.Tab
                Out_No = ListD.SubItems(1).Text & ControlChars.Tab
                Out_L_No = ListD.SubItems(2).Text & ControlChars.Tab
                Out_NAME = ListD.SubItems(3).Text & ControlChars.Tab
                Out_L_ADD = ListD.SubItems(4).Text & ControlChars.Tab
                Out_SIZE = ListD.SubItems(5).Text & ControlChars.Tab
                Out_TYPE = ListD.SubItems(6).Text

                sw.WriteLine(Out_SIDE & Out_No & Out_L_No & Out_NAME & Out_L_ADD & Out_SIZE & Out_TYPE)

            Next

            sw.Close()
            End Using
        End If
    End Sub

End Class
