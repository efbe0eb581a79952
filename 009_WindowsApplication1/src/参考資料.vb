''' <summary>
''' On load, reads two comma-separated text resources line by line into two list views: an opcode
''' table with 15 columns and a second table with six columns. Clicking a header of the opcode table
''' sorts it by that column, and repeated clicks on the same column alternate between ascending and
''' descending order. The nested comparer does the sorting by comparing each row's subitem text as a
''' string. Any exception during loading is caught and shown in a message box, and any rows added
''' before the error stay in the list views.
''' </summary>
Public Class 参考資料

    Private Sub Form2_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            ' Both resource texts go into one two-element array so the loop below can handle them
            ' by index 0 and 1.
            Dim data() As String = New String(1) {}
            Dim linedata() As String

            data(0) = My.Resources.NES_6502OP
            data(1) = My.Resources.NES_IO

            Dim strLine As String

            ' Details view is required for the columns to show. The 15 columns added here match
            ' the 15 values built for each opcode row.
            ListView_コード表.View = View.Details
            ListView_コード表.Columns.Add("OC", 30, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("OR1", 30, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("OR2", 30, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("mnem1", 45, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("mnem2", 80, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("( ) = メモリ内容　<< = 左シフト　>> = 右シフト　> = 次処理", 370, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("N", 20, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("V", 20, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("R", 20, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("B", 20, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("D", 20, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("I", 20, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("Z", 20, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("C", 20, HorizontalAlignment.Left)
            ListView_コード表.Columns.Add("Addressing Mode", 200, HorizontalAlignment.Left)

            Dim linestr() As String

            For intcnt As Integer = 0 To 1

                Dim sr2 As New System.IO.StringReader(data(intcnt))

                ' The first line is read before branching. For the opcode resource it is discarded
                ' as a header, because the next line is read at once. For the second resource it
                ' becomes the first row.
                strLine = sr2.ReadLine()

                If intcnt = 0 Then

                    strLine = sr2.ReadLine()
                    Do While IsNothing(strLine) = False
                        linedata = strLine.Split(",")
                        ' The first field is padded to two characters with leading zeros, so "A"
                        ' becomes "0A". A line with fewer than 15 fields throws and ends loading
                        ' through the Catch. Extra fields are ignored.
                        Dim lvc1() As String = {linedata(0).PadLeft(2, "0"),
                                                linedata(1), linedata(2), linedata(3), linedata(4), linedata(5), linedata(6),
                                                linedata(7), linedata(8), linedata(9), linedata(10), linedata(11), linedata(12),
                                                linedata(13), linedata(14)}
                        Dim lvi As New ListViewItem(lvc1)
                        ListView_コード表.Items.Add(lvi)

                        strLine = sr2.ReadLine()
                    Loop
                    sr2.Close()
                ElseIf intcnt = 1 Then

                    Do While IsNothing(strLine) = False
                        linedata = strLine.Split(",")
                        ' Only the first six fields of each line are shown. A shorter line throws
                        ' and ends loading.
                        Dim lvc1() As String = {linedata(0),
                                                linedata(1), linedata(2), linedata(3), linedata(4), linedata(5)}
                        Dim lvi As New ListViewItem(lvc1)
                        ListView_nes_io.Items.Add(lvi)

                        strLine = sr2.ReadLine()
                    Loop
                    sr2.Close()
                End If
            Next

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_コード表.ColumnClick
        '一度クリックされるごとに表示順を逆にする
        Static カラムヘッダクリック(14) As Integer

        If カラムヘッダクリック(e.Column) = 0 Then
            ' Assigning a new comparer to ListViewItemSorter re-sorts the items right away.
            ListView_コード表.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            カラムヘッダクリック(e.Column) = 1
        Else
            ListView_コード表.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            カラムヘッダクリック(e.Column) = 0
        End If
    End Sub

    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        Private sort As Integer

        ''' <summary>
        ''' With no arguments, the comparer sorts column 0 in ascending order.
        ''' </summary>
        Public Sub New()
            col = 0
            sort = 0
        End Sub

        Public Sub New(ByVal column As Integer, ByVal sortflg As Integer)
            col = column
            sort = sortflg
        End Sub

        ''' <summary>
        ''' Text is compared as strings, not as numbers, so "10" sorts before "9". Multiplying by -1
        ''' reverses the order.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
            Implements IComparer.Compare

            If sort = 0 Then
                Return [String].Compare(CType(x, ListViewItem).SubItems(col).Text, _
                    CType(y, ListViewItem).SubItems(col).Text)
            Else
                Return [String].Compare(CType(x, ListViewItem).SubItems(col).Text, _
                    CType(y, ListViewItem).SubItems(col).Text) * -1
            End If

        End Function

    End Class



End Class
