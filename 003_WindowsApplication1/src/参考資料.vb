''' <summary>
''' Fills two list views from two embedded text resources when the form loads, and lets the code
''' table be sorted by clicking its column headers. Each resource line is split on commas into the
''' cells of one row: 17 cells for the code table and 5 for the second list. Clicking a header flips
''' a per-column flag between ascending and descending. It then installs a new comparer that orders
''' rows by the text in that column.
''' </summary>
Public Class 参考資料
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim io(1) As String
            Dim i As Integer

            ' Loop index 0 reads io(0) into the code table, and index 1 reads io(1) into the
            ' second list.
            io(0) = My.Resources.snes_spc700op
            io(1) = My.Resources.snes_spc700io
            Dim op() As String
            Dim p() As String
            Dim lt As String

            Dim str1() As String
            Dim str2() As String


            '--- ListView設定 ---

            'コード表：ListView設定
            Me.ListView_コード表.View = View.Details
            Me.ListView_コード表.Columns.Add("OC", 30, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("OR1", 30, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("OR2", 30, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("mnem1", 60, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("mnem2", 110, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("内容", 210, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("N", 20, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("V", 20, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("P", 20, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("B", 20, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("H", 20, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("I", 20, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("Z", 20, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("C", 20, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("Byte", 20, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("Cyc", 30, HorizontalAlignment.Left)
            Me.ListView_コード表.Columns.Add("Sort", 30, HorizontalAlignment.Left)

            '---データ格納 --- 
            For i = 0 To 1

                'データ格納
                Dim sr As New System.IO.StringReader(io(i))
                ' For the code table this first line is thrown away by the next ReadLine, so it
                ' acts as a header. For the second list it becomes the first row.
                lt = sr.ReadLine

                If i = 0 Then '命令
                    lt = sr.ReadLine
                    Do While Not IsNothing(lt)

                        op = lt.Split(",")
                        ' The first field is left-padded with "0" to two characters, e.g. "8"
                        ' becomes "08", so text sorting keeps those codes in order. A line with
                        ' fewer than 17 fields throws here and ends all loading.
                        str1 = New String() {op(0).PadLeft(2, "0"), op(1), op(2), op(3), op(4), op(5), op(6), op(7), op(8), op(9), op(10), op(11), op(12), op(13), op(14), op(15), op(16)}
                        Me.ListView_コード表.Items.Add(New ListViewItem(str1))
                        lt = sr.ReadLine

                    Loop
                    sr.Close()
                ElseIf i = 1 Then
                    Do While Not IsNothing(lt)

                        p = lt.Split(",")
                        str2 = New String() {p(0), p(1), p(2), p(3), p(4)}
                        Me.ListView_nes_io.Items.Add(New ListViewItem(str2))
                        lt = sr.ReadLine

                    Loop
                    sr.Close()

                End If
            Next


        Catch ex As Exception
            ' Rows added before the failure stay in the lists.
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try


    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_コード表.ColumnClick
        ' Static keeps the flags between clicks. There is one flag per code-table column, and 0
        ' means the next click sorts ascending.
        Static column(16) As Integer '列ヘッダーのクリック状況を記録

        ' For example, the first click on column 3 sorts ascending and stores 1, and the second
        ' click sorts descending and stores 0. Other columns keep their own flags.
        If column(e.Column) = 0 Then
            '昇順ソート
            Me.ListView_コード表.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            column(e.Column) = 1
        Else
            '降順ソート
            Me.ListView_コード表.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            column(e.Column) = 0
        End If

    End Sub

    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        ''' <summary>
        ''' 0 selects ascending order, and any other value selects descending.
        ''' </summary>
        Private sort As Integer

        Public Sub New()
            col = 0
            sort = 0
        End Sub

        Public Sub New(ByVal column As Integer, ByVal sortflg As Integer)
            col = column
            sort = sortflg
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            If sort = 0 Then
                ' Cells are compared as text, so numbers sort by their characters: "10" comes
                ' before "2".
                Return String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
            Else
                ' Negating the result reverses the ascending order.
                Return 0 - String.Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
            End If
        End Function
    End Class

End Class
