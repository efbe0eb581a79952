''' <summary>
''' A reference form that loads embedded text resources into its controls when it opens, and lets
''' the user sort the opcode tables by clicking column headers. Five comma-separated opcode tables
''' each fill their own 15-column ListView. A register table fills ListView_IO with four fields per
''' row. A PSG text is shown verbatim in a rich text box. Each header-click handler keeps its own
''' per-column direction state and installs a ListViewItemComparer, which orders rows by the text of
''' the clicked column.
''' </summary>
Public Class 参考資料

    Dim エラー As Boolean = False

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Indices 0–5 line up with lv(0)–lv(5) below; index 6 has no ListView and is only
            ' copied into the rich text box after the loop.
            Dim text(6) As String
            text(0) = My.Resources.f1_Z80op_csv形式
            text(1) = My.Resources.f2_Z80CBop_csv形式
            text(2) = My.Resources.f3_Z80DDop_csv形式
            text(3) = My.Resources.f4_Z80EDop_csv形式
            text(4) = My.Resources.f5_Z80FDop_csv形式
            text(5) = My.Resources.sms_reg
            text(6) = My.Resources.sms_psg

            Dim lv(5) As ListView
            '各リストビューhandleを配列に(0xxx,0xCB,0xDD,0xED,0xFD,sms_reg)
            lv(0) = Me.LV_00_FF
            lv(1) = Me.LV_CB
            lv(2) = Me.LV_DD
            lv(3) = Me.LV_ED
            lv(4) = Me.LV_FD
            lv(5) = Me.ListView_IO

            Dim i As Integer
            For i = 0 To 5
                Dim rS As System.IO.StringReader
                Dim Str As String
                Dim Lstr() As String
                Dim aItem As ListViewItem
                ' Only the five opcode views get columns created here; for index 5 this loop adds
                ' rows only.
                If i <= 4 Then
                    With lv(i)
                        .View = View.Details
                        .Columns.Add("OC", 27, HorizontalAlignment.Left)
                        .Columns.Add("R1", 27, HorizontalAlignment.Left)
                        .Columns.Add("R2", 27, HorizontalAlignment.Left)
                        .Columns.Add("R3", 27, HorizontalAlignment.Left)
                        .Columns.Add("NEM1", 40, HorizontalAlignment.Left)
                        .Columns.Add("NEM2", 90, HorizontalAlignment.Left)
                        .Columns.Add("内容", 250, HorizontalAlignment.Left)
                        .Columns.Add("S", 27, HorizontalAlignment.Left)
                        .Columns.Add("Z", 27, HorizontalAlignment.Left)
                        .Columns.Add("-", 27, HorizontalAlignment.Left)
                        .Columns.Add("H", 27, HorizontalAlignment.Left)
                        .Columns.Add("-", 27, HorizontalAlignment.Left)
                        .Columns.Add("PV", 27, HorizontalAlignment.Left)
                        .Columns.Add("N", 27, HorizontalAlignment.Left)
                        .Columns.Add("Cy", 27, HorizontalAlignment.Left)
                    End With
                End If

                rS = New System.IO.StringReader(text(i))
                ' The first line is a header and is discarded. If a resource is empty, both reads
                ' return Nothing and the loop adds no rows.
                Str = rS.ReadLine  'ヘッダー部分読み飛ばし
                Str = rS.ReadLine  'データー読み込み

                'データーは最終行に改行あり。つまり次の行として「存在」となります。
                Do Until IsNothing(Str)
                    ' The plain comma split does not handle quoted fields. An opcode row with
                    ' fewer than 15 fields throws IndexOutOfRangeException, which jumps to the
                    ' Catch and stops loading every later table.
                    Lstr = Str.Split(","c)

                    If i <= 4 Then
                        Dim str2() As String
                        ' Padding the opcode to two characters makes the text sort work, e.g. "A"
                        ' becomes "0A", so it compares before "10" instead of after it.
                        str2 = {Lstr(0).PadLeft(2, "0"c), Lstr(1), Lstr(2), Lstr(3), Lstr(4), Lstr(5), _
                        Lstr(6), Lstr(7), Lstr(8), Lstr(9), Lstr(10), Lstr(11), Lstr(12), Lstr(13), Lstr(14)}

                        aItem = New ListViewItem(str2)
                        lv(i).Items.Add(aItem)  '要素追加

                    Else    'sms_reg
                        Dim str2() As String
                        ' Only the first four fields of a register row are shown; any extra fields
                        ' are dropped.
                        str2 = {Lstr(0), Lstr(1), Lstr(2), Lstr(3)}

                        aItem = New ListViewItem(str2)
                        lv(i).Items.Add(aItem)  '要素追加
                    End If

                    Str = rS.ReadLine  'データー読み込み
                Loop
                rS.Close()
            Next

            Dim Str_reader As System.IO.StringReader
            Str_reader = New System.IO.StringReader(text(6))
            Me.RTxtBox_SEGA_PSG.Text = Str_reader.ReadToEnd()
            Str_reader.Close()

        Catch ex As Exception
            ' Rows already added before the exception stay in their views, and the remaining
            ' resources are not loaded.
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

#Region "public class ListViewItemComparer"
    ''' <summary>
    ''' Orders ListViewItems by the text of one sub-item, ascending when the flag is 0 and
    ''' descending for any other value.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        Private col As Integer
        Private sort As Integer
        Public Sub New()
            col = 0
            sort = 0
        End Sub
        '0=asc 1=desc
        Public Sub New(ByVal column As Integer, ByVal sortflg As Integer)
            col = column
            sort = sortflg
        End Sub
        ''' <summary>
        ''' Compares with String.Compare and negates the result for descending order. For "0A" and
        ''' "10" it returns a negative value ascending and a positive value descending. An item with
        ''' fewer sub-items than col would throw here.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

            Dim columnX As String = CType(x, ListViewItem).SubItems(col).Text
            Dim columnY As String = CType(y, ListViewItem).SubItems(col).Text

            Dim result As Integer
            If sort = 0 Then
                result = String.Compare(columnX, columnY)
            Else
                result = -String.Compare(columnX, columnY)
            End If

            Return result
        End Function
    End Class
#End Region

    '--- 00_FF sort ---'START
    Private Sub LV_00_FF_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_00_FF.ColumnClick
        ' The Static array keeps its values across clicks, one slot per column 0–14, holding the
        ' direction for the next click. Example: the first click on column 6 sorts ascending and
        ' stores 1; the second sorts descending and stores 0. Each column toggles independently.
        Static col(14) As Integer

        '0=asc 1=desc
        If col(e.Column) = 0 Then
            ' Assigning ListViewItemSorter makes the ListView re-sort its items immediately with
            ' the new comparer.
            LV_00_FF.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            col(e.Column) = 1
        Else
            LV_00_FF.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            col(e.Column) = 0
        End If

    End Sub
    '--- 00_FF sort ---'end

    '--- CB sort ---'start
    Private Sub LV_CB_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_CB.ColumnClick
        ' Same toggle as the 00_FF handler, with a separate Static array, so LV_CB's sort
        ' directions don't affect the other views.
        Static col(14) As Integer

        '0=asc 1=desc
        If col(e.Column) = 0 Then
            LV_CB.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            col(e.Column) = 1
        Else
            LV_CB.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            col(e.Column) = 0
        End If

    End Sub
    '--- CB sort ---'end


    '--- DD sort ---'start
    Private Sub LV_DD_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_DD.ColumnClick
        ' Separate per-column direction state for LV_DD, toggled the same way.
        Static col(14) As Integer

        '0=asc 1=desc
        If col(e.Column) = 0 Then
            LV_DD.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            col(e.Column) = 1
        Else
            LV_DD.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            col(e.Column) = 0
        End If

    End Sub
    '--- DD sort ---'end


    '--- ED sort ---'start
    Private Sub LV_ED_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_ED.ColumnClick
        ' Separate per-column direction state for LV_ED, toggled the same way.
        Static col(14) As Integer

        '0=asc 1=desc
        If col(e.Column) = 0 Then
            LV_ED.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            col(e.Column) = 1
        Else
            LV_ED.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            col(e.Column) = 0
        End If

    End Sub
    '--- ED sort ---'end


    '--- FD sort ---'start
    Private Sub LV_FD_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV_FD.ColumnClick
        ' Separate per-column direction state for LV_FD. The 15 slots match the 15 columns created
        ' in the load handler.
        Static col(14) As Integer

        '0=asc 1=desc
        If col(e.Column) = 0 Then
            LV_FD.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            col(e.Column) = 1
        Else
            LV_FD.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            col(e.Column) = 0
        End If

    End Sub
    '--- FD sort ---'end

End Class
