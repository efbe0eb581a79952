''' <summary>
''' Fills the reference form's list views from embedded comma-separated text resources when the form
''' loads, and lets the user search and sort them. Loading puts the first five resources into
''' 15-column tables and the next three into narrower tables, dropping each header line, and shows
''' the last resource as raw text. A search handler scrolls the title list to the first matching
''' row. Per-list column-click handlers switch between ascending and descending order through the
''' nested comparer, and each handler keeps its own per-column state across clicks.
''' </summary>
Public Class 参考資料
    ''' <summary>
    ''' Resource index CNT pairs with list view index CNT, so the two arrays must stay aligned. Any
    ''' exception, such as a data row with fewer fields than are indexed, stops the rest of the
    ''' loading and shows a single error box.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Nine slots, 0 to 8: slots 0 to 7 feed list views, and slot 8 is shown as plain text.
            Dim Z80OPCODE(8) As String
            Z80OPCODE(00) = My.Resources.f1_Z80op_csv形式
            Z80OPCODE(01) = My.Resources.f2_Z80CBop_csv形式
            Z80OPCODE(02) = My.Resources.f3_Z80DDop_csv形式
            Z80OPCODE(03) = My.Resources.f4_Z80EDop_csv形式
            Z80OPCODE(04) = My.Resources.f5_Z80FDop_csv形式
            Z80OPCODE(05) = My.Resources.f6_msx_bios_csv形式
            Z80OPCODE(06) = My.Resources.f7_msx_io_csv形式
            Z80OPCODE(07) = My.Resources.f8_msx_title_map_csv形式
            Z80OPCODE(8) = My.Resources.msx_psg
            ' Eight list views, indices 0 to 7; resource slot 8 has no list view.
            Dim LV(7) As ListView

            LV(00) = Me.LV_00_FF
            LV(01) = Me.LV_CB
            LV(02) = Me.LV_DD
            LV(03) = Me.LV_ED
            LV(04) = Me.LV_FD
            LV(05) = Me.ListView_MSX_BIOS
            LV(06) = Me.ListView_IO
            LV(07) = Me.LV_タイトルマッパー
            Dim HEAD As String
            With Me.LV_00_FF
                ' Indices 0 to 4 share one 15-column layout, and fields are placed by position, so
                ' column order must match the field order of each row.
                For CNT As Integer = 0 To 4
                    LV(CNT).View = View.Details
                    LV(CNT).Columns.Add("OC", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("R1", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("R2", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("R3", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("NEM1", 40, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("NEM2", 90, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("内容", 250, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("S", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("Z", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("-", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("H", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("-", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("PV", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("N", 27, HorizontalAlignment.Left)
                    LV(CNT).Columns.Add("Cy", 27, HorizontalAlignment.Left)
                    ' ReadLine returns Nothing past the last line, which ends the loop.
                    Dim STREAM As New IO.StringReader(Z80OPCODE(CNT))
                    Dim str As String
                    Dim element() As String
                    HEAD = STREAM.ReadLine        'ヘッダーの読み捨て
                    str = STREAM.ReadLine
                    While IsNothing(str) = False
                        ' The split ignores quoting, so a comma inside a field shifts every later
                        ' field one column right.
                        element = str.Split(",")
                        ' Pads the first field to two characters so it sorts correctly as a
                        ' string: "5" becomes "05" and sorts before "10", whereas unpadded "5"
                        ' would sort after "10".
                        Dim zero2 As String = element(0).PadLeft(2, "0"c)
                        ' Only fields 0 to 14 are kept; extra fields are dropped, and a row with
                        ' fewer fields throws.
                        Dim OC() As String = {zero2, element(1), element(2), element(3), _
                                              element(4), element(5), element(6), element(7), _
                                              element(8), element(9), element(10), element(11), _
                                              element(12), element(13), element(14)}
                        LV(CNT).Items.Add(New ListViewItem(OC))
                        str = STREAM.ReadLine
                    End While
                    STREAM.Close()
                Next CNT

                ' No columns are added here; rows keep 4 fields for index 5, 3 for index 6 and 5
                ' for index 7.
                For CNT As Integer = 5 To 7
                    Dim STREAM As New IO.StringReader(Z80OPCODE(CNT))
                    Dim str As String
                    Dim element() As String
                    HEAD = STREAM.ReadLine        'ヘッダーの読み捨て
                    str = STREAM.ReadLine
                    While IsNothing(str) = False
                        element = str.Split(",")
                        If CNT = 5 Then
                            Dim OC() As String = {element(0), element(1), element(2), element(3)}
                            LV(CNT).Items.Add(New ListViewItem(OC))
                        ElseIf CNT = 6 Then
                            Dim OC() As String = {element(0), element(1), element(2)}
                            LV(CNT).Items.Add(New ListViewItem(OC))
                        Else
                            Dim OC() As String = {element(0), element(1), element(2), element(3), element(4)}
                            LV(CNT).Items.Add(New ListViewItem(OC))
                        End If
                        str = STREAM.ReadLine
                    End While
                    STREAM.Close()
                Next CNT
                ' The whole resource, header line included, goes into the text box unchanged.
                Dim STREAM2 As New IO.StringReader(Z80OPCODE(8))
                RTxtBox_MSX_PSG.Text = STREAM2.ReadToEnd()
                STREAM2.Close()

            End With
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    ''' <summary>
    ''' Runs on each button click and on every text change; empty input does nothing. The search
    ''' includes subitems, starts at row 0 and matches by prefix, so typing "AB" finds the first row
    ''' with any cell starting with "AB".
    ''' </summary>
    Private Sub TextBox_タイトル入力_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_検索.Click, TextBox_タイトル入力.TextChanged
        If Me.TextBox_タイトル入力.Text <> "" Then
            Dim LVI As ListViewItem = Me.LV_タイトルマッパー.FindItemWithText(Me.TextBox_タイトル入力.Text, True, 0, True)
            If LVI IsNot Nothing Then
                ' Setting TopItem scrolls the list so the matching row is the first visible one.
                Me.LV_タイトルマッパー.TopItem = LVI
                Me.LV_タイトルマッパー.TopItem = LVI
                Me.LV_タイトルマッパー.TopItem = LVI
                Me.LV_タイトルマッパー.TopItem = LVI
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Static array persists between clicks and holds one flag per column, 0 to 14. The flag
    ''' for a column alternates between ascending and descending, and each column keeps its own
    ''' flag, so clicking column 4, then 2, then 4 gives column 4 ascending, column 2 ascending,
    ''' then column 4 descending.
    ''' </summary>
    Private Sub LV_00_FF_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_00_FF.ColumnClick

        Static クリック回数(14) As Integer

        If クリック回数(e.Column) = 0 Then
            ' Assigning a new sorter makes the list re-sort at once.
            Me.LV_00_FF.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            クリック回数(e.Column) = 1
        Else
            Me.LV_00_FF.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            クリック回数(e.Column) = 0
        End If
    End Sub
    ''' <summary>
    ''' Same ascending/descending toggle as the 00-FF list, with its own state.
    ''' </summary>
    Private Sub LV_CB_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_CB.ColumnClick

        Static クリック回数(14) As Integer

        If クリック回数(e.Column) = 0 Then
            Me.LV_CB.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            クリック回数(e.Column) = 1
        Else
            Me.LV_CB.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            クリック回数(e.Column) = 0
        End If
    End Sub
    ''' <summary>
    ''' Same toggle, with its own per-column flags.
    ''' </summary>
    Private Sub LV_DD_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_DD.ColumnClick

        Static クリック回数(14) As Integer

        If クリック回数(e.Column) = 0 Then
            Me.LV_DD.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            クリック回数(e.Column) = 1
        Else
            Me.LV_DD.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            クリック回数(e.Column) = 0
        End If
    End Sub
    ''' <summary>
    ''' Same toggle, with its own per-column flags.
    ''' </summary>
    Private Sub LV_ED_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_ED.ColumnClick

        Static クリック回数(14) As Integer

        If クリック回数(e.Column) = 0 Then
            Me.LV_ED.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            クリック回数(e.Column) = 1
        Else
            Me.LV_ED.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            クリック回数(e.Column) = 0
        End If
    End Sub
    ''' <summary>
    ''' Same toggle, with its own per-column flags.
    ''' </summary>
    Private Sub LV_FD_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_FD.ColumnClick

        Static クリック回数(14) As Integer

        If クリック回数(e.Column) = 0 Then
            Me.LV_FD.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            クリック回数(e.Column) = 1
        Else
            Me.LV_FD.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            クリック回数(e.Column) = 0
        End If
    End Sub
    Private エラー As Boolean = False

    ''' <summary>
    ''' Orders two ListViewItems by the text of subitem col; a sort value of 0 gives ascending
    ''' order, and any other value reverses it.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements System.Collections.IComparer

        Private col As Integer
        Private sort As Integer
        ''' <summary>
        ''' Defaults to column 0 in ascending order.
        ''' </summary>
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
                ' This compares text, not numbers, so "10" sorts before "9".
                Return String.Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
            Else
                ' Negating the result reverses the order, so the larger string comes first.
                Return -(String.Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text))
            End If
        End Function
    End Class
End Class
