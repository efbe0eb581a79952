' Loads three embedded text resources into the reference form when it opens. The first two are
' read line by line as comma-separated records, skipping a header line, and fill the 19-column
' code table and the 6-column ListView_IO. The third is shown whole in the bank RichTextBox. Any
' exception during loading stops the rest of it and shows one error box. Clicking a code-table
' column header sorts by that column, switching between ascending and descending through a nested
' comparer.
Imports System.IO
Public Class 参考資料
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            '定数設定

            Dim path(2) As String
            ' These hold the resource text itself, not file names, because StringReader reads the
            ' string passed to it directly.
            path(0) = My.Resources.pce_6280op
            path(1) = My.Resources.pce_reg
            path(2) = My.Resources.pce_mmr
            Dim Buf, s(), label() As String
            Dim i As Integer


            '******************************************************************
            '処理開始
            '******************************************************************

            '***ListView情報設定***
            ListView_コード表.View = View.Details
            ' Indexes 0 to 18 here must match lvstr(18) and SortFlg(18) below, or rows and sort
            ' flags get out of line with the columns.
            With ListView_コード表.Columns
                .Add("OC", 30, HorizontalAlignment.Left)                        'オペレーションコード
                .Add("R1", 24, HorizontalAlignment.Left)                        'ネモニック(第1)
                .Add("R2", 24, HorizontalAlignment.Left)                        'ネモニック(第2)
                .Add("R3", 24, HorizontalAlignment.Left)                        'ネモニック(第3)
                .Add("R4", 24, HorizontalAlignment.Left)                        'ネモニック(第3)
                .Add("R5", 24, HorizontalAlignment.Left)                        'ネモニック(第3)
                .Add("R6", 24, HorizontalAlignment.Left)                        'ネモニック(第3)
                .Add("mnem1", 45, HorizontalAlignment.Left)                       'ネモニック(第1)
                .Add("mnem2", 85, HorizontalAlignment.Left)                       'ネモニック(第2)
                .Add("( ) = メモリ内容　<< = 左シフト　>> = 右シフト　： = 次処理", 370, HorizontalAlignment.Left)      'プロセッサフラグ
                .Add("N", 20, HorizontalAlignment.Left)                         'N
                .Add("V", 20, HorizontalAlignment.Left)                         'V
                .Add("T", 20, HorizontalAlignment.Left)                         'T
                .Add("B", 20, HorizontalAlignment.Left)                         'B
                .Add("D", 20, HorizontalAlignment.Left)                         'D
                .Add("I", 20, HorizontalAlignment.Left)                         'I
                .Add("Z", 20, HorizontalAlignment.Left)                         'Z
                .Add("C", 20, HorizontalAlignment.Left)                         'C
                .Add("Addressing Mode", 200, HorizontalAlignment.Left)
            End With

            '***情報読み込み***

            For i = 0 To 1

                ' Only resources 0 and 1 are parsed as records; index 2 is shown as plain text
                ' after the loop.
                Dim sr As New StringReader(path(i))
                ' If the resource is empty, Buf is Nothing and the loop below never runs.
                Buf = sr.ReadLine()                         'ヘッダを読み飛ばす

                Buf = sr.ReadLine()
                Do While Not IsNothing(Buf)
                    ' A line with fewer fields than expected (19 or 6) raises an index error, and
                    ' the outer Catch then stops loading; rows added before it stay in the list.
                    s = Buf.Split(","c)
                    If i = 0 Then
                        Dim lvstr(18) As String
                        ' Pads opcodes to two characters, so "A" becomes "0A" and sorts before
                        ' "10" by text; longer values are left as they are.
                        lvstr(0) = s(0).PadLeft(2, "0"c)
                        lvstr(1) = s(1)
                        lvstr(2) = s(2)
                        lvstr(3) = s(3)
                        lvstr(4) = s(4)
                        lvstr(5) = s(5)
                        lvstr(6) = s(6)
                        lvstr(7) = s(7)
                        lvstr(8) = s(8)
                        lvstr(9) = s(9)
                        lvstr(10) = s(10)
                        lvstr(11) = s(11)
                        lvstr(12) = s(12)
                        lvstr(13) = s(13)
                        lvstr(14) = s(14)
                        lvstr(15) = s(15)
                        lvstr(16) = s(16)
                        lvstr(17) = s(17)
                        lvstr(18) = s(18)
                        label = lvstr
                        ' The first array element becomes the item text and the rest become its
                        ' subitems, in column order.
                        ListView_コード表.Items.Add(New ListViewItem(label))
                    Else
                        Dim lvstr(5) As String
                        lvstr(0) = s(0)
                        lvstr(1) = s(1)
                        lvstr(2) = s(2)
                        lvstr(3) = s(3)
                        lvstr(4) = s(4)
                        lvstr(5) = s(5)
                        label = lvstr
                        ListView_IO.Items.Add(New ListViewItem(label))

                    End If

                    Buf = sr.ReadLine()
                Loop                                            'ファイル末尾まで繰り返し
                sr.Close()

            Next

            'コード表バンク表示
            Dim sr2 As New StringReader(path(2))
            ' The third resource is shown as it is, with no header skipped.
            RichTextBox_バンク.Text = sr2.ReadToEnd()
            sr2.Close()


            '******************************************************************
            '処理終了
            '******************************************************************

        Catch ex As Exception
            ' The exception detail is not shown; only this fixed message appears.
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")

        End Try


    End Sub


    ''' <summary>
    ''' Lets through digits 0 to 9, A to F in either case and backspace; any other character gets
    ''' Handled set and is not typed.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        '0～9・A～F以外の時は、イベントをキャンセルする
        If (e.KeyChar < "0"c Or "9"c < e.KeyChar) And
           Not e.KeyChar = "A"c And
           Not e.KeyChar = "a"c And
           Not e.KeyChar = "B"c And
           Not e.KeyChar = "b"c And
           Not e.KeyChar = "C"c And
           Not e.KeyChar = "c"c And
           Not e.KeyChar = "D"c And
           Not e.KeyChar = "d"c And
           Not e.KeyChar = "E"c And
           Not e.KeyChar = "e"c And
           Not e.KeyChar = "F"c And
           Not e.KeyChar = "f"c And
            Not e.KeyChar = vbBack Then                     '制御コードも許可

            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' SortFlg is Static, so each column keeps its own switch between clicks: the first click on a
    ''' column sorts it ascending, the second descending, the third ascending again. Assigning
    ''' ListViewItemSorter sorts the list straight away.
    ''' </summary>
    Private Sub ListView_コード表_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_コード表.ColumnClick

        'ソート制御フラグ
        Static SortFlg(18) As Integer

        'ソート制御

        'クリックしたカラム名のフラグを変更する 0 -> 1 , 1 -> 0
        If SortFlg(e.Column) = 0 Then
            ListView_コード表.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            SortFlg(e.Column) = 1
        Else
            ListView_コード表.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)            'カラムソート処理を呼び出し
            SortFlg(e.Column) = 0
        End If

    End Sub
    ''' <summary>
    ''' Compares the text of subitem col of two ListViewItems, using the default culture-sensitive
    ''' String.Compare.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer
        Private sort As Integer
        ''' <summary>
        ''' Without arguments it sorts column 0 in ascending order.
        ''' </summary>
        Public Sub New()
            col = 0
            sort = 0
        End Sub
        Public Sub New(ByVal column As Integer, ByVal sortflg As Integer)
            col = column
            sort = sortflg
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
            Implements IComparer.Compare

            ' With sort 0 the order is ascending; any other value flips the sign of the result and
            ' gives descending order.
            If sort = 0 Then
                Return String.Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
            Else
                Return -1 * String.Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
            End If
        End Function
    End Class

End Class
