''' <summary>
''' Fills a ListView with music titles from a tab-separated text resource when the form loads, and
''' lets the user sort by clicking column headers. Only rows flagged "〇" are listed. Each listed row
''' gets a four-digit running number, three hex work values shown in decimal, and a readable machine
''' type. Header clicks flip that column's sort direction, kept in a static array, and install a
''' nested comparer that orders columns 2–4 numerically and all other columns as text.
''' </summary>
Public Class 対応タイトル

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ListView_KSS.BeginUpdate()

        Dim sr As New System.IO.StringReader(My.Resources.MSX_kss2)

        Dim line As String = sr.ReadLine

        ' Replaces the first line unread, so the resource's first line never becomes a list row.
        line = sr.ReadLine

        Dim string_yen As String
        Dim string_title As String
        Dim MSX_type As String
        Dim sound_source As String
        Dim PCM As String
        Dim work_base As String
        Dim work_len As String
        Dim work_st As String

        ' Counts only kept rows, so numbering has no gaps; the seventh kept row shows "0007".
        Dim num As Integer = 1

        Dim string_num As String = ""


        ' ReadLine returns Nothing at the end of the text, which ends the loop. Each line needs at
        ' least 46 tab-separated fields, or indexing data(45) throws.
        While Not IsNothing(line)
            Dim data As String() = line.Split(vbTab)

            Dim string_no As String = data(0)
            string_yen = data(1)
            Dim Device As String = data(2)
            Dim music_1 As String = data(3)
            Dim music_2 As String = data(4)
            Dim music_3 As String = data(5)
            Dim string_Razy As String = data(6)
            Dim music As String = data(7)
            string_title = data(8)
            Dim Kind As String = data(9)
            Dim platform As String = data(10)
            MSX_type = data(11)
            Dim Maker As String = data(12)
            Dim CPU As String = data(13)
            sound_source = data(14)
            PCM = data(15)
            Dim Data_Addr As String = data(16)
            Dim DataAddr_hex As String = data(17)
            work_base = data(18)
            work_len = data(19)
            work_st = data(20)
            Dim work_basehex As String = data(21)
            Dim work_lenhex As String = data(22)
            Dim work_sthex As String = data(23)
            Dim data_igen As String = data(24)
            Dim data_igenHex As String = data(25)
            Dim Data_multi As String = data(26)
            Dim data_multi_hex As String = data(27)
            Dim data_nokori As String = data(28)
            Dim data_PSGVol As String = data(29)
            Dim data_PSGVolHex As String = data(30)
            Dim data_SCCVol As String = data(31)
            Dim data_SCCVolHex As String = data(32)
            Dim data_PCMVol As String = data(33)
            Dim data_PCMVolHex As String = data(34)
            Dim data_OPLLVol As String = data(35)
            Dim data_OPLLVolHex As String = data(36)
            Dim DATA_OPEVol As String = data(37)
            Dim DATA_OPEVolHex As String = data(38)
            Dim Data_Sistat As String = data(39)
            Dim Data_Siend As String = data(40)
            Dim Data_SE As String = data(41)
            Dim Data_Srtat As String = data(42)
            Dim Data_Srend As String = data(43)
            Dim Data_SR As String = data(44)
            Dim language As String = data(45)


            ' Rows with any other flag are skipped and use no number.
            If string_yen = "〇" Then

                string_num = num.ToString.PadLeft(4, "0"c)

                ' Parses base 16, so "1A" becomes 26; a value that is not hex throws and stops the
                ' load.
                Dim base As Integer = Convert.ToInt32(work_base, 16)
                Dim len As Integer = Convert.ToInt32(work_len, 16)
                Dim st As Integer = Convert.ToInt32(work_st, 16)

                Dim msxtype As String
                ' Any code not listed here, including an empty one, shows as 不明.
                If MSX_type = "1" Then
                    msxtype = "MSX"
                ElseIf MSX_type = "2" Then
                    msxtype = "MSX2"
                ElseIf MSX_type = "2・2+" Then
                    msxtype = "MSX2/MSX2プラス"
                ElseIf MSX_type = "2・Ｒ" Then
                    msxtype = "MSX2/MSXturboR"
                ElseIf MSX_type = "R" Then
                    msxtype = "MSXturboR"
                Else
                    msxtype = "不明"
                End If


                ' The decimal len, st and base land in columns 2, 3 and 4, the columns the
                ' comparer sorts numerically.
                Dim item As String() = {string_num, string_title, CStr(len), CStr(st), CStr(base), sound_source, PCM, msxtype}

                ListView_KSS.Items.Add(New ListViewItem(item))

                num += 1

            End If

            line = sr.ReadLine
        End While
        sr.Close()
        ' Ends the redraw suspension started before the loop, so the list repaints once.
        ListView_KSS.EndUpdate()

        '先頭の行を選択（フォーカスは当てない）
        ListView_KSS.Items(0).Selected = True

        'ListView_KSSにフォーカスを設定する
        ListView_KSS.Select()

    End Sub


    ''' <summary>
    ''' The Static array keeps one direction flag for each of columns 0–7 between clicks. Each
    ''' column toggles on its own: the first click on column 3 sorts ascending, the next one
    ''' descending, and clicking another column in between does not reset it.
    ''' </summary>
    Private Sub ListView_NES_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_KSS.ColumnClick
        'ソートの順序を示す
        Static sortType(7) As Integer

        'クリックされたコラムに応じて並び替える
        If sortType(e.Column) = 0 Then
            '昇順にソートする
            ListView_KSS.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            '次にクリックされた時にソートする順序を反転しておく
            sortType(e.Column) = 1
        Else
            '降順にソートする
            ListView_KSS.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            '次にクリックされた時にソートする順序を反転しておく
            sortType(e.Column) = 0
        End If

    End Sub

    ''' <summary>
    ''' Assigning an instance to ListViewItemSorter makes the ListView re-sort its items with it.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements System.Collections.IComparer

        '列番号
        Private col As Integer
        'ソートの順序
        Private sort As Integer

        ''' <summary>
        ''' With no arguments it sorts column 0 ascending.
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
        ''' A sort of 0 gives ascending order and any other value gives descending. The BGM, SE
        ''' and ALL counts compare by value; the other columns use a culture-sensitive text
        ''' comparison.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim result As Integer

            ' Descending order negates the ascending result rather than swapping the arguments.
            If sort = 0 Then
                '昇順にソート
                result = CompareText(CType(x, ListViewItem).SubItems(col).Text, _
                    CType(y, ListViewItem).SubItems(col).Text)
            Else
                '降順にソート
                result = -CompareText(CType(x, ListViewItem).SubItems(col).Text, _
                    CType(y, ListViewItem).SubItems(col).Text)
            End If

            Return result

        End Function

        ''' <summary>
        ''' Columns 2–4 are compared as integers, so "9" comes before "10", while a plain text
        ''' comparison would put "10" first. CInt throws if such a cell does not hold a number. The
        ''' other columns use String.Compare, which follows the current culture.
        ''' </summary>
        Private Function CompareText(ByVal a As String, ByVal b As String) As Integer
            If col >= 2 AndAlso col <= 4 Then Return CInt(a).CompareTo(CInt(b))
            Return String.Compare(a, b)
        End Function

    End Class


End Class
