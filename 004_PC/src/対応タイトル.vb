' Fills a list view with one row for each record marked "〇" in its second field, read from a
' tab-separated embedded resource. Each row gets a zero-padded running number, the title, three
' values parsed from hexadecimal, and the maker, BGM and SE fields. Clicking a column header
' installs the nested comparer, which sorts that column and reverses direction on each click.
Imports System.IO

Public Class 対応タイトル

    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim iNo As Integer = 1
        Dim str1 As String = ""
        Dim str2 As String = ""

        Me.ListView_KSS.BeginUpdate()

        Dim sr As StringReader
        sr = New StringReader(My.Resources.PCEHES2emu)

        ' The first line is read and then overwritten unread, so the resource's opening line is
        ' skipped as a header.
        Dim ln As String = sr.ReadLine()
        ln = sr.ReadLine()

        Dim S01, S02, S03, S04, S05, S06, S07, S08 As String
        Dim S21, S22, S23, S24, S25, S26, S27, S28, S29 As String
        Dim S41, S42, S43, S44, S45 As String
        Dim S46, S47, S48, S49, S50, S51, S52, S53 As String
        Dim 音楽対応, No, ファイル名, タイトル, BGM, SE, Meker, Year, Make, H33, H34, H35, H36, H37, H38, H39, H40, H41, H42, H43, H44 As String

        While Not IsNothing(ln)

            ' Each record needs at least 45 tab-separated fields (index 44), or the assignments
            ' below throw.
            Dim split() As String = ln.Split(ControlChars.Tab)
            S01 = split(0)      : 音楽対応 = split(1)   : S03 = split(2)    : S04 = split(3)
            タイトル = split(4) : S06 = split(5)        : BGM = split(6)    : S08 = split(7)
            SE = split(8)       : S21 = split(9)        : S22 = split(10)   : S23 = split(11)
            S24 = split(12)     : S25 = split(13)       : S26 = split(14)   : S27 = split(15)
            S28 = split(16)     : Meker = split(17)     : S29 = split(18)   : S41 = split(19)
            S42 = split(20)     : S43 = split(21)       : S44 = split(22)   : S45 = split(23)
            S46 = split(24)     : S47 = split(25)       : S48 = split(26)   : S49 = split(27)
            S50 = split(28)     : S51 = split(29)       : S52 = split(30)   : S53 = split(31)
            S01 = split(32)     : S02 = split(33)       : Year = split(34)  : Make = split(35)
            H36 = split(36)     : H37 = split(37)       : H38 = split(38)   : H39 = split(39)
            H40 = split(40)     : H41 = split(41)       : H42 = split(42)   : H43 = split(43)
            H44 = split(44)

            If 音楽対応 = "〇" Then
                ' Padding to four digits makes text order match numeric order, e.g. 7 becomes
                ' "0007".
                str1 = iNo.ToString.PadLeft(4, "0")
                '
                Dim Year_ As Int32 = Convert.ToInt32(S02, 16)
                Dim Make_ As Integer = Convert.ToInt32(Year, 16)
                Dim 回数 As Integer = Convert.ToInt32(Make, 16)

                ' The integers become their decimal text here. Column order: number, title, three
                ' parsed values, maker, BGM, SE.
                Dim str() As String = {str1, タイトル, Make_, 回数, Year_, Meker, BGM, SE}
                ListView_KSS.Items.Add(New ListViewItem(str))
                ' The counter rises only for shown rows, so numbers stay consecutive when records
                ' are skipped.
                iNo += 1
            End If

            ln = sr.ReadLine()
        End While

        sr.Close()


        Me.ListView_KSS.EndUpdate()
        ListView_KSS.Items.Item(0).Selected = True
        ListView_KSS.Select()


    End Sub

    Private Sub ListView_NES_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView_KSS.ColumnClick

        'どのフィールドをクリックしても毎回変わる数字（static変数）
        Static mode(7) As Integer

        If mode(e.Column) = 0 Then
            ListView_KSS.ListViewItemSorter _
                = New ListViewItemComparer(e.Column, mode(e.Column))
            '次にクリックされたときはソートを逆順にする
            mode(e.Column) = 1
        Else
            ListView_KSS.ListViewItemSorter _
                = New ListViewItemComparer(e.Column, mode(e.Column))
            '次にクリックされたときはソートを逆順にする
            mode(e.Column) = 0
        End If

    End Sub

#Region "ListViewItemComparer"
    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        Private sort As Integer = 0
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

            Dim returnVal As Integer
            If sort = 0 Then
                ' The BGM, SE and ALL counts compare by value, so "9" comes before "10"; the
                ' other columns compare as text.
                returnVal = CompareText(
                    CType(x, ListViewItem).SubItems(col).Text,
                    CType(y, ListViewItem).SubItems(col).Text)
            Else
                returnVal = -CompareText(
                    CType(x, ListViewItem).SubItems(col).Text,
                    CType(y, ListViewItem).SubItems(col).Text)
            End If

            Return returnVal
        End Function

        Private Function CompareText(ByVal a As String, ByVal b As String) As Integer
            ' Columns 2 to 4 hold the parsed integers, so they compare as numbers: "9" against
            ' "10" gives -1, where String.Compare would place "10" first.
            If col >= 2 AndAlso col <= 4 Then Return CInt(a).CompareTo(CInt(b))
            Return String.Compare(a, b)
        End Function
    End Class

#End Region

End Class
