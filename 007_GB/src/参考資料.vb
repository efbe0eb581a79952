''' <summary>
''' Fills three list views from text resources held as comma-separated lines and lets the user sort
''' two of them by clicking a column header. On load, each resource is read line by line after its
''' first line is skipped, and each row becomes one item. The first two lists get fifteen columns
''' and the third takes three fields per row without any columns being added. Header clicks on the
''' first two lists install a ListViewItemComparer built from the clicked column and a per-column
''' direction flag that alternates on each click.
''' </summary>
Public Class 参考資料
    
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The array positions pair up: resource i fills lv(i). Index 2 is the only one that
            ' takes the three-field branch below.
            Dim r() As String = New String(2) {My.Resources.gb_z80op, _
                                               My.Resources.gb_z80CBDEop, My.Resources.gb_io}
            Dim lv() As ListView = New ListView(2) {LV_00_FF, LV_CB_ED, LV_IOレジスタ}

            For i As Integer = 0 To 2
                lv(i).View = View.Details
                ' Only the first two lists get column headers here. The fifteen columns match the
                ' fifteen fields read from each row further down.
                If i < 2 Then
                    lv(i).Columns.Add("OC", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("R1", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("R2", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("R3", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("NEM1", 40, HorizontalAlignment.Left)
                    lv(i).Columns.Add("NEM2", 90, HorizontalAlignment.Left)
                    lv(i).Columns.Add("内容", 250, HorizontalAlignment.Left)
                    lv(i).Columns.Add("S", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("Z", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("-", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("H", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("-", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("PV", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("N", 27, HorizontalAlignment.Left)
                    lv(i).Columns.Add("Cy", 27, HorizontalAlignment.Left)
                End If

                Dim sr As New System.IO.StringReader(r(i))
                ' The first ReadLine discards the resource's first line, so the loop starts on the
                ' second line.
                Dim sline As String = sr.ReadLine : sline = sr.ReadLine

                Do Until IsNothing(sline)
                    Dim splitarr() As String = sline.Split(",")
                    If i < 2 Then
                        ' The first field is left-padded to two characters, so "7" becomes "07",
                        ' while a two-character value is unchanged. A row with fewer than fifteen
                        ' fields throws and falls into the Catch, which stops any later lists from
                        ' loading.
                        Dim itmarr() As String = New String(14) {splitarr(0).PadLeft(2, "0"), _
                                                                 splitarr(1), splitarr(2), splitarr(3), _
                                                                 splitarr(4), splitarr(5), splitarr(6), _
                                                                 splitarr(7), splitarr(8), splitarr(9), _
                                                                 splitarr(10), splitarr(11), splitarr(12), _
                                                                 splitarr(13), splitarr(14)}
                        Dim rx As String() = itmarr
                        lv(i).Items.Add(New ListViewItem(rx))
                    ElseIf i = 2 Then
                        Dim itmarr() As String = New String(2) {splitarr(0), splitarr(1), splitarr(2)}
                        Dim rx As String() = itmarr
                        lv(i).Items.Add(New ListViewItem(rx))
                    End If

                    sline = sr.ReadLine
                Loop : sr.Close()
            Next

        Catch ex As Exception
            ' Any exception while loading ends the whole load here, so lists not yet filled stay
            ' empty.
            MsgBox("エラーが発生したため現在の作業を中止します。", _
                    MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Compares two ListView items by the text of one subitem. A sortflg of 0 gives String.Compare
    ''' order, and any other value gives the reverse.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer = 0 : Private sort As Integer = 0

        Public Sub New()
        End Sub

        Public Sub New(ByVal column As Integer, ByVal sortflg As Integer)
            col = column : sort = sortflg
        End Sub

        '機能:ListViewの項目の内容を比較し、大小を比較する
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ''０なら昇順、他なら降順になるっぽい
            If sort = 0 Then
                Return String.Compare(DirectCast(x, ListViewItem).SubItems(col).Text, _
                                      DirectCast(y, ListViewItem).SubItems(col).Text)
            End If
            
            ' Negating String.Compare flips the order. Because the text is compared as strings,
            ' "10" comes before "9" in ascending order.
            Return -String.Compare(DirectCast(x, ListViewItem).SubItems(col).Text, _
                                   DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class

    Private Sub LV_00_FF_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_00_FF.ColumnClick
        ' Static, so the flags survive between clicks, with one flag per column for columns 0 to
        ' 14. The first click on a column sorts ascending and the next sorts descending. Each
        ' column keeps its own flag, so clicking a new column always starts ascending.
        Static sortflg(14) As Integer
        If sortflg(e.Column) = 0 Then
            LV_00_FF.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            sortflg(e.Column) = 1
        Else
            LV_00_FF.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            sortflg(e.Column) = 0
        End If
    End Sub

    Private Sub LV_CB_ED_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_CB_ED.ColumnClick
        ' This handler has its own static flag array, separate from the one in
        ' LV_00_FF_ColumnClick, so the two lists track sort direction independently.
        Static sortflg(14) As Integer
        If sortflg(e.Column) = 0 Then
            LV_CB_ED.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            sortflg(e.Column) = 1
        Else
            LV_CB_ED.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            sortflg(e.Column) = 0
        End If
    End Sub
End Class
