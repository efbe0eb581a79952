''' <summary>
''' Fills three ListViews from tab-separated text resources when the form loads, and lets each list
''' be re-sorted by clicking a column header. Load reads each resource line by line, skips its
''' leading lines, drops rows whose second field is "-", numbers the kept rows from 0001, converts
''' the hex BGM and ALL counts to decimal and derives SE as ALL minus BGM. The second list also gets
''' one fixed row appended after its data. Each ColumnClick handler keeps a per-column toggle in a
''' Static array and installs a new ListViewItemComparer, so repeated clicks on one column alternate
''' ascending and descending.
''' </summary>
Public Class 対応タイトル

    ''' <summary>
    ''' Every NES line must split into at least 23 fields and every FDS line into at least 26, or
    ''' the fixed indexing throws IndexOutOfRangeException. Count fields that are not valid hex make
    ''' Convert.ToInt32 throw FormatException. BeginUpdate stops redrawing of the first two lists
    ''' while rows are added.
    ''' </summary>
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ListView_NES.BeginUpdate()
        ListView_FDS.BeginUpdate()

        ' NES
        Dim sr As IO.StringReader = New IO.StringReader(My.Resources.nsf_21_nes_v2)

        Dim sLine As String
        ' Only the third read reaches the loop, so the first two lines of the NES resource are
        ' discarded.
        sLine = sr.ReadLine()
        sLine = sr.ReadLine()
        sLine = sr.ReadLine()

        Dim aID As String
        Dim aRelease As String
        Dim aMaker As String
        Dim aBgmHex As String
        Dim aPcm As String
        Dim aName As String
        Dim aAllHex As String
        Dim aFlg As String
        ' id counts only kept rows, so the visible numbers stay contiguous even when "-" rows are
        ' skipped.
        Dim id As Integer = 1
        Dim num4 As String = ""

        ' ReadLine returns Nothing at the end of the text, which ends the loop. A blank line
        ' splits into a single field, so ary(1) would throw.
        While IsNothing(sLine) = False

            Dim ary As String() = sLine.Split(vbTab)
            Dim aCol0 As String = ary(0)
            aID = ary(1)
            Dim aCol2 As String = ary(2)
            Dim aCol3 As String = ary(3)
            aRelease = ary(4)
            aMaker = ary(5)
            aBgmHex = ary(6)
            aPcm = ary(7)
            aName = ary(8)
            Dim aCol9 As String = ary(9)
            Dim aCol10 As String = ary(10)
            aAllHex = ary(11)
            Dim aCol12 As String = ary(12)
            Dim aCol13 As String = ary(13)
            Dim aCol14 As String = ary(14)
            Dim aCol15 As String = ary(15)
            Dim aCol16 As String = ary(16)
            Dim aCol17 As String = ary(17)
            aFlg = ary(18)
            Dim aCol19 As String = ary(19)
            Dim aCol20 As String = ary(20)
            Dim aCol21 As String = ary(21)
            Dim aCol22 As String = ary(22)

            ' Rows marked "-" add nothing and do not advance id.
            If aID <> "-" Then

                ' id 7 gives "0007". PadLeft never truncates, so 10000 and above keep all their
                ' digits.
                num4 = id.ToString().PadLeft(4, "0")

                ' The counts are base-16 text. With BGM "1A" (26) and ALL "20" (32), SE becomes 32
                ' - 26 = 6.
                Dim aBgmInt As Integer = Convert.ToInt32(aBgmHex, 16)
                Dim aAllInt As Integer = Convert.ToInt32(aAllHex, 16)
                Dim aSeInt As Integer = aAllInt - aBgmInt

                Dim hwS As String = "-"

                ' Only these five exact strings map to a label. Any other value, such as "03" or
                ' "00", leaves "-".
                If aFlg = "01" Then
                    hwS = "VRC6"
                ElseIf aFlg = "02" Then
                    hwS = "VRC7"
                ElseIf aFlg = "08" Then
                    hwS = "MMC5"
                ElseIf aFlg = "10" Then
                    hwS = "N16X"
                ElseIf aFlg = "20" Then
                    hwS = "SUN5B"
                End If

                ' The Integer counts become strings when placed in this String array. Columns 2 to
                ' 4 must stay BGM, SE and ALL, because the comparer sorts only those columns
                ' numerically.
                Dim row As String() = {num4, aName, aBgmInt, aSeInt, aAllInt, hwS, aPcm, aRelease, aMaker}

                Me.ListView_NES.Items.Add(New ListViewItem(row))
                id += 1

            End If

            sLine = sr.ReadLine()

        End While

        sr.Close()

        ' FDS
        Dim sr2 As IO.StringReader = New IO.StringReader(My.Resources.nsf_22_fds_v2)

        Dim sLine2 As String
        ' Four reads, so the first three lines of the FDS resource are discarded.
        sLine2 = sr2.ReadLine()
        sLine2 = sr2.ReadLine()
        sLine2 = sr2.ReadLine()
        sLine2 = sr2.ReadLine()

        ' Numbering restarts at 0001 for this list.
        id = 1

        While IsNothing(sLine2) = False

            Dim ary As String() = sLine2.Split(vbTab)
            Dim aCol0 As String = ary(0)
            Dim aID2 As String = ary(1)
            Dim aCol2 As String = ary(2)
            Dim aCol3 As String = ary(3)
            Dim aCol4 As String = ary(4)
            Dim aCol5 As String = ary(5)
            Dim aRelease2 As String = ary(6)
            Dim aMaker2 As String = ary(7)
            Dim aBgmHex2 As String = ary(8)
            Dim aPwm2 As String = ary(9)
            Dim aPcm2 As String = ary(10)
            Dim aName2 As String = ary(11)
            Dim aCol12 As String = ary(12)
            Dim aCol13 As String = ary(13)
            Dim aAllHex2 As String = ary(14)
            Dim aCol15 As String = ary(15)
            Dim aCol16 As String = ary(16)
            Dim aCol17 As String = ary(17)
            Dim aCol18 As String = ary(18)
            Dim aCol19 As String = ary(19)
            Dim aCol20 As String = ary(20)
            Dim aCol21 As String = ary(21)
            Dim aCol22 As String = ary(22)
            Dim aCol23 As String = ary(23)
            Dim aCol24 As String = ary(24)
            Dim aCol25 As String = ary(25)

            If aID2 <> "-" Then

                num4 = id.ToString().PadLeft(4, "0")

                Dim aBgmInt As Integer = Convert.ToInt32(aBgmHex2, 16)
                Dim aAllInt As Integer = Convert.ToInt32(aAllHex2, 16)
                Dim aSeInt As Integer = aAllInt - aBgmInt

                ' Same column layout as the NES rows, but slot 5 holds field 9 here instead of a
                ' chip label.
                Dim row As String() = {num4, aName2, aBgmInt, aSeInt, aAllInt, aPwm2, aPcm2, aRelease2, aMaker2}

                Me.ListView_FDS.Items.Add(New ListViewItem(row))
                id += 1

            End If

            sLine2 = sr2.ReadLine()

        End While

        sr2.Close()

        ' After the loop, id is one past the last numbered data row, so this fixed row takes the
        ' next number. Its counts are literal text, not parsed values.
        num4 = id.ToString().PadLeft(4, "0")
        Dim row2 As String() = {num4, "ディスクシステム[BIOS]", "1", "2", "3", "-", "-", "1986/02/21", "任天堂"}
        Me.ListView_FDS.Items.Add(New ListViewItem(row2))

        ' FDS

        Dim sr3 As IO.StringReader = New IO.StringReader(My.Resources.nsf_23_fds_hacker_v2)

        Dim sLine3 As String
        sLine3 = sr3.ReadLine()
        sLine3 = sr3.ReadLine()
        sLine3 = sr3.ReadLine()
        sLine3 = sr3.ReadLine()

        ' The third resource has the FDS field layout and fills ListView_FDS2. Its numbering
        ' starts again at 0001, and no fixed row is added.
        id = 1

        While IsNothing(sLine3) = False

            Dim ary As String() = sLine3.Split(vbTab)
            Dim aCol0 As String = ary(0)
            Dim aID3 As String = ary(1)
            Dim aCol2 As String = ary(2)
            Dim aCol3 As String = ary(3)
            Dim aCol4 As String = ary(4)
            Dim aCol5 As String = ary(5)
            Dim aRelease3 As String = ary(6)
            Dim aMaker3 As String = ary(7)
            Dim aBgmHex3 As String = ary(8)
            Dim aPwm3 As String = ary(9)
            Dim aPcm3 As String = ary(10)
            Dim aName3 As String = ary(11)
            Dim aCol12 As String = ary(12)
            Dim aCol13 As String = ary(13)
            Dim aAllHex3 As String = ary(14)
            Dim aCol15 As String = ary(15)
            Dim aCol16 As String = ary(16)
            Dim aCol17 As String = ary(17)
            Dim aCol18 As String = ary(18)
            Dim aCol19 As String = ary(19)
            Dim aCol20 As String = ary(20)
            Dim aCol21 As String = ary(21)
            Dim aCol22 As String = ary(22)
            Dim aCol23 As String = ary(23)
            Dim aCol24 As String = ary(24)
            Dim aCol25 As String = ary(25)

            If aID3 <> "-" Then

                num4 = id.ToString().PadLeft(4, "0")

                Dim aBgmInt As Integer = Convert.ToInt32(aBgmHex3, 16)
                Dim aAllInt As Integer = Convert.ToInt32(aAllHex3, 16)
                Dim aSeInt As Integer = aAllInt - aBgmInt

                Dim row As String() = {num4, aName3, aBgmInt, aSeInt, aAllInt, aPwm3, aPcm3, aRelease3, aMaker3}

                Me.ListView_FDS2.Items.Add(New ListViewItem(row))
                id += 1

            End If

            sLine3 = sr3.ReadLine()

        End While

        sr3.Close()

        ' Resumes drawing of the two lists that were suspended at the start.
        ListView_NES.EndUpdate()
        ListView_FDS.EndUpdate()

    End Sub

    Private Sub ListView_NES_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_NES.ColumnClick

        ' Static keeps this array across clicks. Index 0 to 8 covers nine columns, and a header
        ' index above 8 would throw. Each column toggles independently, so returning to a column
        ' continues its own alternation.
        Static FormerSort(8) As Integer

        If FormerSort(e.Column) = 0 Then
            ' Assigning ListViewItemSorter makes the ListView sort at once with the new comparer.
            ListView_NES.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            FormerSort(e.Column) = 1
        Else
            ListView_NES.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            FormerSort(e.Column) = 0
        End If

    End Sub

    ''' <summary>
    ''' Orders ListView rows by one sub-item. A sort value of 0 means ascending and any
    ''' other value means descending.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        '
        '【：：ListViewItemComparer】
        '
        Private col As Integer
        ''' <summary>
        ''' Holds the order chosen at construction. Each click creates a new comparer rather than
        ''' changing this one.
        ''' </summary>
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
        ''' The BGM, SE and ALL count columns compare as numbers; the others use a culture-aware
        ''' text compare. The four-digit No values keep text order equal to numeric order.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' Assumes both objects are ListViewItems that have a sub-item at index col.
            Dim xText As String = CType(x, ListViewItem).SubItems(col).Text
            Dim yText As String = CType(y, ListViewItem).SubItems(col).Text
            Dim xNum As Integer
            Dim yNum As Integer
            Dim result As Integer
            ' The numeric path applies only when both texts parse. If either fails, that pair
            ' falls back to text order. For example, numerically "9" sorts before "10", but as
            ' text "10" comes first.
            If col >= 2 AndAlso col <= 4 AndAlso Integer.TryParse(xText, xNum) AndAlso Integer.TryParse(yText, yNum) Then
                result = xNum.CompareTo(yNum)
            Else
                result = String.Compare(xText, yText)
            End If
            If sort = 0 Then
                Return result
            Else
                ' Negating the result reverses the order without a second compare.
                Return -result
            End If
        End Function
    End Class

    ''' <summary>
    ''' Same toggle logic as the NES handler, with its own Static state for this list.
    ''' </summary>
    Private Sub ListView_FDS_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_FDS.ColumnClick

        Static FormerSort(8) As Integer

        If FormerSort(e.Column) = 0 Then
            ListView_FDS.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            FormerSort(e.Column) = 1
        Else
            ListView_FDS.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            FormerSort(e.Column) = 0
        End If

    End Sub

    ''' <summary>
    ''' Same toggle logic for the third list. Its state is separate from the other two handlers.
    ''' </summary>
    Private Sub ListView_FDS2_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView_FDS2.ColumnClick

        Static FormerSort(8) As Integer

        If FormerSort(e.Column) = 0 Then
            ListView_FDS2.ListViewItemSorter = New ListViewItemComparer(e.Column, 0)
            FormerSort(e.Column) = 1
        Else
            ListView_FDS2.ListViewItemSorter = New ListViewItemComparer(e.Column, 1)
            FormerSort(e.Column) = 0
        End If

    End Sub

End Class
