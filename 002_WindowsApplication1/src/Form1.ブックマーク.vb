' Partial Form1 code that runs nine numbered bookmark slots. Each slot has a text box, an add
' button, a text-clear button, a delete button, a jump button and a combo box. Every handler first
' passes the sender's Name to テキストボタンNo取得, which stores the slot number 1–9 in the shared field
' TEXTBUTTON_No. The handler then uses that number to index BM_TEXT and BM_COMB. Typed addresses
' are normalised to a "NN:NNNN" shape and appended to the slot's combo box, and the jump button
' scrolls the slot's list view to the selected entry.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reformats the slot's typed text to seven characters, two digits, a colon and four digits,
    ''' then appends it to the slot's combo box. Text of seven or more characters is added
    ''' unchanged.
    ''' </summary>
    Private Sub Button_BM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
    Button_BM1.Click, Button_BM2.Click, Button_BM3.Click, Button_BM4.Click, Button_BM5.Click, Button_BM6.Click, Button_BM7.Click, Button_BM8.Click, Button_BM9.Click
        Dim ボタン As System.Windows.Forms.Button
        ボタン = DirectCast(sender, System.Windows.Forms.Button)
        テキストボタンNo取得(ボタン.Name)

        Dim テキストエリア As String
        Dim 文字A As String
        Dim 文字B As String
        テキストエリア = BM_TEXT(TEXTBUTTON_No).Text
        If テキストエリア = "" Then
            Exit Sub
        End If
        ' A colon at index 2 keeps the first three characters and zero-pads the rest to four, e.g.
        ' "12:3A" becomes "12:003A" and "12:" becomes "12:0000".
        If テキストエリア.Length < 7 AndAlso テキストエリア.IndexOf(":"c) = 2 Then
            テキストエリア = テキストエリア.Substring(0, 3) & テキストエリア.Substring(3).PadLeft(4, "0"c)
        ElseIf テキストエリア.Length = 6 Then
            ' With six characters, "1:2345" is left-padded to "01:2345", while "123456" is split
            ' into "12:3456".
            If テキストエリア.Substring(1, 1) = ":" Then
                テキストエリア = テキストエリア.PadLeft(7, "0"c)
            Else
                文字A = テキストエリア.Substring(0, 2)
                文字B = テキストエリア.Substring(2, 4)
                テキストエリア = 文字A & ":" & 文字B
            End If
        ElseIf テキストエリア.Length = 5 Then
            ' With five characters, ":1234" pads to "00:1234", while "12345" becomes "01:2345".
            If テキストエリア.Substring(0, 1) = ":" Then
                テキストエリア = テキストエリア.PadLeft(7, "0"c)
            Else
                文字A = テキストエリア.Substring(0, 1)
                文字B = テキストエリア.Substring(1, 4)
                テキストエリア = "0" & 文字A & ":" & 文字B
            End If
        ElseIf テキストエリア.Length = 4 Then
            テキストエリア = "00" & ":" & テキストエリア
        ElseIf テキストエリア.Length = 3 Then
            テキストエリア = "00" & ":" & "0" & テキストエリア
        ElseIf テキストエリア.Length = 2 Then
            テキストエリア = "00" & ":" & "00" & テキストエリア
        ElseIf テキストエリア.Length = 1 Then
            テキストエリア = "00" & ":" & "000" & テキストエリア
        End If

        BM_COMB(TEXTBUTTON_No).Items.Add(テキストエリア)
        ' Selects the entry just added, so the jump button acts on it straight away.
        BM_COMB(TEXTBUTTON_No).SelectedIndex = BM_COMB(TEXTBUTTON_No).Items.Count - 1
    End Sub

    ''' <summary>
    ''' Inserts the colon automatically once two characters have been typed.
    ''' </summary>
    Private Sub TextBox_BM_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
    TextBox_BM1.TextChanged, TextBox_BM2.TextChanged, TextBox_BM3.TextChanged, TextBox_BM4.TextChanged, TextBox_BM5.TextChanged, TextBox_BM6.TextChanged, TextBox_BM7.TextChanged, TextBox_BM8.TextChanged, TextBox_BM9.TextChanged

        Dim ボタン As System.Windows.Forms.TextBox
        ボタン = DirectCast(sender, System.Windows.Forms.TextBox)
        テキストボタンNo取得(ボタン.Name)

        Dim テキストエリア As String
        テキストエリア = BM_TEXT(TEXTBUTTON_No).Text
        If テキストエリア = "" Then
            Exit Sub
        End If

        ' Setting Text below raises this event again with three characters, which matches no
        ' branch. Deleting the colon brings the length back to two, so the colon is added again.
        If テキストエリア.Length = 2 Then
            テキストエリア += ":"
            BM_TEXT(TEXTBUTTON_No).Text = テキストエリア
            Me.ActiveControl = BM_TEXT(TEXTBUTTON_No)
            ' Moves the caret after the new colon so that typing continues at the end.
            BM_TEXT(TEXTBUTTON_No).SelectionStart = BM_TEXT(TEXTBUTTON_No).Text.Length
        End If

    End Sub

    Private Sub Button_TCL_BM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
        Button_TCL_BM1.Click, Button_TCL_BM2.Click, Button_TCL_BM3.Click, Button_TCL_BM4.Click, Button_TCL_BM5.Click, Button_TCL_BM6.Click, Button_TCL_BM7.Click, Button_TCL_BM8.Click, Button_TCL_BM9.Click

        Dim ボタン As System.Windows.Forms.Button
        ボタン = DirectCast(sender, System.Windows.Forms.Button)
        テキストボタンNo取得(ボタン.Name)
        ' Assigning an empty string raises TextChanged, which exits on empty text.
        BM_TEXT(TEXTBUTTON_No).Text = ""

    End Sub

    Private Sub Button_CL_BM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
    Button_CL_BM1.Click, Button_CL_BM2.Click, Button_CL_BM3.Click, Button_CL_BM4.Click, Button_CL_BM5.Click, Button_CL_BM6.Click, Button_CL_BM7.Click, Button_CL_BM8.Click, Button_CL_BM9.Click
        Dim ボタン As System.Windows.Forms.Button
        ボタン = DirectCast(sender, System.Windows.Forms.Button)
        テキストボタンNo取得(ボタン.Name)

        ' With no items or no selection there is nothing to remove, and RemoveAt would be given
        ' -1.
        If BM_COMB(TEXTBUTTON_No).Items.Count = 0 OrElse BM_COMB(TEXTBUTTON_No).SelectedIndex < 0 Then
            Exit Sub
        End If
        BM_COMB(TEXTBUTTON_No).Items.RemoveAt(BM_COMB(TEXTBUTTON_No).SelectedIndex)

    End Sub

    ''' <summary>
    ''' Slot n jumps in リストビュー(n - 1), because that array starts at 0 while BM_COMB and BM_TEXT use
    ''' 1 to 9.
    ''' </summary>
    Private Sub Button_JP_BM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
        Button_JP_BM1.Click, Button_JP_BM2.Click, Button_JP_BM3.Click, Button_JP_BM4.Click, Button_JP_BM5.Click, Button_JP_BM6.Click, Button_JP_BM7.Click, Button_JP_BM8.Click, Button_JP_BM9.Click

        Dim ボタン As System.Windows.Forms.Button
        ボタン = DirectCast(sender, System.Windows.Forms.Button)
        テキストボタンNo取得(ボタン.Name)

        If BM_COMB(TEXTBUTTON_No).SelectedItem Is Nothing Then
            Exit Sub
        End If
        ブックマークJP(リストビュー(TEXTBUTTON_No - 1), CType(BM_COMB(TEXTBUTTON_No).SelectedItem, String))

    End Sub

    Public Sub ブックマークJP(ByVal リスト As ListView, ByVal アドレス As String)

        ' This is a prefix search on item text only, subitems excluded, starting at row 0. It
        ' returns the first row whose text begins with the address.
        Dim i As ListViewItem = リスト.FindItemWithText(アドレス, False, 0, True)
        ' When no row matches, the list is left where it is.
        If i IsNot Nothing Then
            With リスト
                .TopItem = i
                .TopItem = i
                .TopItem = i
            End With
        End If


    End Sub


    Private Sub ToolStripMenuItem_BM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    ToolStripMenuItem_BM.Click
        リスト判定()
        ' Nothing is added unless リスト判定 leaves リスト表示 set and a row is selected.
        If リスト表示 = False OrElse list.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim リストItem As New ListViewItem
        リストItem = list.SelectedItems.Item(0)
        ' The zero-based tab index plus one picks the slot whose combo box receives the row text.
        BM_COMB(タブリスト.SelectedIndex + 1).Items.Add(リストItem.Text)
        BM_COMB(タブリスト.SelectedIndex + 1).SelectedIndex = BM_COMB(タブリスト.SelectedIndex + 1).Items.Count - 1

    End Sub

    Private Sub ListView_リスト2_検索_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles _
     ListView_ROMアドレス検索.DoubleClick

        ' An empty result list exits before リスト切替 is set.
        If ListView_ROMアドレス検索.Items.Count = 0 Then
            Exit Sub
        End If
        リスト切替 = True

        Dim リストItem As New ListViewItem
        リストItem = ListView_ROMアドレス検索.SelectedItems.Item(0)
        ' A "なし" row is a no-result marker and is not looked up, although リスト切替 has already been
        ' set.
        If リストItem.Text = "なし" Then
            Exit Sub
        End If

        ' The row text is placed in the shared list_JP field before リストオール検索 is called.
        list_JP = リストItem.Text
        リストオール検索()

    End Sub

    ''' <summary>
    ''' Maps any of a slot's control names to its number 1–9 by writing TEXTBUTTON_No. Callers read
    ''' that field afterwards rather than the return value.
    ''' </summary>
    Public Function テキストボタンNo取得(ByVal テキストボタン名 As String)

        Select Case テキストボタン名

            Case "Button_BM1", "Button_CL_BM1", "Button_JP_BM1", "TextBox_BM1", "Button_TCL_BM1", "Button_リスト1_アドレス消去"
                TEXTBUTTON_No = 1

            Case "Button_BM2", "Button_CL_BM2", "Button_JP_BM2", "TextBox_BM2", "Button_TCL_BM2", "Button_リスト2_アドレス消去"
                TEXTBUTTON_No = 2

            Case "Button_BM3", "Button_CL_BM3", "Button_JP_BM3", "TextBox_BM3", "Button_TCL_BM3", "Button_リスト3_アドレス消去"
                TEXTBUTTON_No = 3

            Case "Button_BM4", "Button_CL_BM4", "Button_JP_BM4", "TextBox_BM4", "Button_TCL_BM4", "Button_リスト4_アドレス消去"
                TEXTBUTTON_No = 4

            Case "Button_BM5", "Button_CL_BM5", "Button_JP_BM5", "TextBox_BM5", "Button_TCL_BM5", "Button_リスト5_アドレス消去"
                TEXTBUTTON_No = 5

            Case "Button_BM6", "Button_CL_BM6", "Button_JP_BM6", "TextBox_BM6", "Button_TCL_BM6", "Button_リスト6_アドレス消去"
                TEXTBUTTON_No = 6

            Case "Button_BM7", "Button_CL_BM7", "Button_JP_BM7", "TextBox_BM7", "Button_TCL_BM7", "Button_リスト7_アドレス消去"
                TEXTBUTTON_No = 7

            Case "Button_BM8", "Button_CL_BM8", "Button_JP_BM8", "TextBox_BM8", "Button_TCL_BM8", "Button_リスト8_アドレス消去"
                TEXTBUTTON_No = 8

            Case "Button_BM9", "Button_CL_BM9", "Button_JP_BM9", "TextBox_BM9", "Button_TCL_BM9", "Button_リスト9_アドレス消去"
                TEXTBUTTON_No = 9

        End Select

        ' An unlisted name leaves TEXTBUTTON_No at its previous value, so the previous slot is
        ' used.
        Return TEXTBUTTON_No

    End Function

End Class
