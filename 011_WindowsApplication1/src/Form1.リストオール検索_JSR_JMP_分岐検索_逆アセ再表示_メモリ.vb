' Partial Form1 code behind the assembler list views' search, re-disassembly and bookmark menus.
' The CALL, JP and JR source searches take the selected row's address plus a menu offset of 0 to
' 3, scan the whole ROM byte array ArDataPCE, and write each hit's ROM offset into
' ListView_ROMアドレス検索. The data reference search works on the visible list's text columns instead.
' The re-disassembly routines turn the bytes of the selected row into DB rows, set the shared
' 開始アドレス and ROMアドレス cursors just past them, and disassemble again from there. Most routines call
' リスト判定 first and then rely on the shared list and リスト表示 fields it leaves behind.
Partial Public Class Form1
    Inherits Form
    '*****************************************
    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    '****  オールリスト内検索               ****
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    '*****************************************
    Public Sub リストオール検索()
        ' Searches the current tab's list first, then falls back to the other two lists in order.
        ' MSG1 is set to the target tab index plus one.
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.Items.Count <> 0 Then
                list = ListView_リスト1_アセンブラ表示
                ' Matches list_JP as a prefix of the first column only, starting at row 0, so the
                ' first row whose address begins with the typed text wins.
                Dim ARI As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If Not ARI Is Nothing Then
                    リスト切替 = False
                    list.Items(ARI.Index).Selected = True
                    list.Select()
                    Dim AK As Integer = ARI.Index
                    ' Scrolls to the end first and then back, so the hit ends up near the top of
                    ' the view. If the hit is among the last 40 rows it cannot be the top row, so
                    ' the last 40 rows are shown instead. For example, with 100 rows and a hit at
                    ' index 70 (70 > 59), rows 60 onward are made visible.
                    list.EnsureVisible(list.Items.Count - 1)
                    If AK > list.Items.Count - 41 Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        list.TopItem = ARI
                        list.TopItem = ARI
                        list.TopItem = ARI
                    End If
                End If
            End If
            ' The fallback searches run only while リスト切替 is True. A hit above clears it, but a
            ' miss leaves it as it was on entry. Each later fallback runs only if the flag is
            ' still True after the previous リストジャンプ call.
            If リスト切替 = True Then '「リスト」項目内検索
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = 2
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            ' Same sequence as for tab 0, but starting in list 2 and falling back to lists 1 and
            ' 3.
            If ListView_リスト2_アセンブラ表示.Items.Count <> 0 Then
                list = ListView_リスト2_アセンブラ表示
                Dim ARI As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If Not ARI Is Nothing Then
                    リスト切替 = False
                    list.Items(ARI.Index).Selected = True
                    list.Select()
                    Dim AK As Integer = ARI.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If AK > list.Items.Count - 41 Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        list.TopItem = ARI
                        list.TopItem = ARI
                        list.TopItem = ARI
                    End If
                End If
            End If
            If リスト切替 = True Then '「リスト」項目内検索
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = 1
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト3_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 2
                    MSG1 = 3
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            ' Same sequence again, starting in list 3 and falling back to lists 1 and 2.
            If ListView_リスト3_アセンブラ表示.Items.Count <> 0 Then
                list = ListView_リスト3_アセンブラ表示
                Dim ARI As ListViewItem = list.FindItemWithText(list_JP, False, 0, True)
                If Not ARI Is Nothing Then
                    リスト切替 = False
                    list.Items(ARI.Index).Selected = True
                    list.Select()
                    Dim AK As Integer = ARI.Index
                    list.EnsureVisible(list.Items.Count - 1)
                    If AK > list.Items.Count - 41 Then
                        list.EnsureVisible(Math.Max(0, list.Items.Count - 40))
                    Else
                        list.TopItem = ARI
                        list.TopItem = ARI
                        list.TopItem = ARI
                    End If
                End If
            End If
            If リスト切替 = True Then '「リスト」項目内検索
                list = ListView_リスト1_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 0
                    MSG1 = 1
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If
            If リスト切替 = True Then
                list = ListView_リスト2_アセンブラ表示
                If list.Items.Count <> 0 Then
                    TAB_No = 1
                    MSG1 = 2
                    MSG2 = 0
                    リストジャンプ()
                End If
            End If

        End If

    End Sub
    '*****************************************
    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    '****  CALL元検索                       ****
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    '*****************************************
    Private Sub ToolStripMenuItem_JSR_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JSR_1.Click
        ' Each of the four menu entries searches for the selected row's address plus 0 to 3. This
        ' lets a reference to a byte inside a multi-byte row be found.
        offset = 0
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JSR_2.Click
        offset = 1
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JSR_3.Click
        offset = 2
        JSR検索()
    End Sub
    Private Sub ToolStripMenuItem_JSR_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JSR_4.Click
        offset = 3
        JSR検索()
    End Sub
    ''' <summary>
    ''' Reads the list that リスト判定 chose and its first selected row. With no selection or a non-hex
    ''' address, the conversion below throws, because this routine has no Try block.
    ''' </summary>
    Sub JSR検索()
        Dim IX As Integer

        リスト判定()
        If リスト表示 = True Then


            'ROM範囲(0~15) 0000-3FFF , 16-31 4000-7FFF , 32-47 8000-BFFF , 48-63 C000-FFFF 

            Dim ARI As New ListViewItem
            Dim HA As Integer = Convert.ToInt32(list.SelectedItems(0).Text, 16) + offset
            ' The target must fit in two bytes, because it is compared against an operand of two
            ' bytes.
            If 65535 < HA Then
                MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "CALL元検索")
                Exit Sub
            End If
            Dim HHA As String = Hex(HA).PadLeft(4, "0")
            ' UP takes the low two hex digits and LO the high two. For example, $1234 gives UP =
            ' &H34 and LO = &H12, so the ROM is searched for the byte sequence 34 12 after the
            ' opcode.
            Dim UP As Integer = Convert.ToInt32(HHA.Substring(2, 2), 16)
            Dim LO As Integer = Convert.ToInt32(HHA.Substring(0, 2), 16)
            Dim FLG As Boolean = False
            検索毎クリア()
            ' Stops two bytes early so that IX + 1 and IX + 2 stay inside the array. Each match
            ' against one of the listed byte values at IX is then checked for the target in its
            ' next two bytes.
            For IX = 0 To ArDataPCE.Length - 3
                If ArDataPCE(IX) = 196 OrElse ArDataPCE(IX) = 204 OrElse ArDataPCE(IX) = 205 OrElse ArDataPCE(IX) = 212 OrElse ArDataPCE(IX) = 220 OrElse ArDataPCE(IX) = 228 OrElse ArDataPCE(IX) = 236 OrElse ArDataPCE(IX) = 244 OrElse ArDataPCE(IX) = 252 Then
                    If ArDataPCE(IX + 1) = UP AndAlso ArDataPCE(IX + 2) = LO Then
                        FLG = True
                        ' The first column is the ROM offset of the matching byte, padded to six
                        ' hex digits. It is not a list address.
                        Dim ARY() As String = {Hex(IX).PadLeft(6, "0"), "CALL:" & HHA}
                        Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(ARY))
                    End If
                End If
            Next
            ' Results were cleared by 検索毎クリア before the scan. 検索ボタン runs only when at least one
            ' row was added.
            If FLG = True Then
                検索ボタン()

            Else
                MsgBox("「$" & HHA & "」のCALL元はありません。", MsgBoxStyle.Exclamation, "CALL元検索")
            End If

        End If

    End Sub
    '*****************************************
    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    '****  JP元検索                       ****
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    '*****************************************
    Private Sub ToolStripMenuItem_JMP_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JMP_1.Click
        offset = 0
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JMP_2.Click
        offset = 1
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JMP_3.Click
        offset = 2
        JMP検索()
    End Sub
    Private Sub ToolStripMenuItem_JMP_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_JMP_4.Click
        offset = 3
        JMP検索()
    End Sub
    ''' <summary>
    ''' Same procedure as the CALL search, with a different set of byte values at IX and "JP:" as
    ''' the label.
    ''' </summary>
    Public Sub JMP検索()
        Dim IX As Integer

        リスト判定()
        If リスト表示 = True Then


            'ROM範囲(0~15) 0000-3FFF , 16-31 4000-7FFF , 32-47 8000-BFFF , 48-63 C000-FFFF 


            Dim ARI As New ListViewItem
            Dim HA As Integer = Convert.ToInt32(list.SelectedItems(0).Text, 16) + offset
            If 65535 < HA Then
                MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "JP元検索")
                Exit Sub
            End If
            Dim HHA As String = Hex(HA).PadLeft(4, "0")
            Dim UP As Integer = Convert.ToInt32(HHA.Substring(2, 2), 16)
            Dim LO As Integer = Convert.ToInt32(HHA.Substring(0, 2), 16)
            Dim FLG As Boolean = False
            検索毎クリア()
            ' Scans every ROM position, not only the range shown in the list, so hits can lie
            ' outside the current list's range.
            For IX = 0 To ArDataPCE.Length - 3
                If ArDataPCE(IX) = 194 OrElse ArDataPCE(IX) = 195 OrElse ArDataPCE(IX) = 202 OrElse ArDataPCE(IX) = 210 OrElse ArDataPCE(IX) = 218 OrElse ArDataPCE(IX) = 226 OrElse ArDataPCE(IX) = 234 OrElse ArDataPCE(IX) = 242 OrElse ArDataPCE(IX) = 250 Then
                    If ArDataPCE(IX + 1) = UP AndAlso ArDataPCE(IX + 2) = LO Then
                        FLG = True
                        Dim ARY() As String = {Hex(IX).PadLeft(6, "0"), "JP:" & HHA}
                        Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(ARY))
                    End If
                End If
            Next
            If FLG = True Then
                検索ボタン()
            Else
                MsgBox("「$" & HHA & "」のJP元はありません。", MsgBoxStyle.Exclamation, "JP元検索")
            End If

        End If

    End Sub
    '*****************************************
    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    '****  分岐元検索                     ****
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    '*****************************************
    Private Sub ToolStripMenuItem_分岐_1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_分岐_1.Click
        offset = 0
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_分岐_2.Click
        offset = 1
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_分岐_3.Click
        offset = 2
        分岐検索()
    End Sub
    Private Sub ToolStripMenuItem_分岐_4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_分岐_4.Click
        offset = 3
        分岐検索()
    End Sub
    Sub 分岐検索()
        Dim IX As Integer

        ' Any exception here, such as no selected row or a bad hex string, ends in the ERR50
        ' message instead of propagating.
        Try

            リスト判定()
            If リスト表示 = True Then

                Dim ARI As New ListViewItem

                Dim LSTITEM As ListViewItem = list.SelectedItems(0)
                ' The per-tab start address and ROM address tie list addresses to ROM offsets. The
                ' target BB is the ROM offset of the selected address plus the menu offset.
                Dim ROMaddRef As Integer = ROMアドレス_リスト別(TabControl1.SelectedIndex)
                Dim STAaddRef As Integer = 開始アドレス_リスト別(TabControl1.SelectedIndex)

                Dim addHA As Integer = Convert.ToInt32(LSTITEM.Text, 16) + offset
                If 65535 < addHA Then
                    MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, "JR元検索")
                    Exit Sub
                End If
                Dim HHA As String = Hex(addHA).PadLeft(4, "0")

                ' For example, with a list start of $8000 at ROM offset $4000, the address $8010
                ' maps to BB = $4010.
                Dim AA As Integer = addHA - STAaddRef
                Dim BB As Integer = ROMaddRef + AA
                Dim FLG As Boolean = False
                検索毎クリア()
                ' Only one operand byte follows these byte values, so stopping one byte early
                ' keeps IX + 1 in range.
                For IX = 0 To ArDataPCE.Length - 2
                    If ArDataPCE(IX) = 16 OrElse ArDataPCE(IX) = 24 OrElse ArDataPCE(IX) = 32 OrElse ArDataPCE(IX) = 40 OrElse ArDataPCE(IX) = 48 OrElse ArDataPCE(IX) = 56 Then
                        ' A byte of 128 or more is a backward displacement. IX - (255 - d) + 1
                        ' equals IX + 2 + (d - 256). For example, at IX = $100 with d = $FE, the
                        ' destination is $100.
                        If ArDataPCE(IX + 1) >= 128 AndAlso IX - (255 - ArDataPCE(IX + 1)) + 1 = BB Then
                            FLG = True
                            Dim ARY() As String = {Hex(IX).PadLeft(6, "0"), "JR:" & HHA}
                            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(ARY))
                        End If
                        ' A byte below 128 is a forward displacement counted from IX + 2. For
                        ' example, at IX = $100 with d = $05, the destination is $107. Exactly one
                        ' of the two tests can apply to a given byte.
                        If ArDataPCE(IX + 1) < 128 AndAlso IX + ArDataPCE(IX + 1) + 2 = BB Then
                            FLG = True
                            Dim ARY() As String = {Hex(IX).PadLeft(6, "0"), "JR:" & HHA}
                            Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(ARY))
                        End If
                    End If
                Next
                If FLG = True Then
                    検索ボタン()
                Else
                    MsgBox("「$" & HHA & "」のJR元はありません。", MsgBoxStyle.Exclamation, "JR元検索")
                End If
            End If
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR50]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub
    '*****************************************
    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    '****  リスト内検索                   ****
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    '*****************************************
    Private Sub TSMenuItem_リスト内検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSM_リスト内検索.Click
        リスト内検索.Show()
    End Sub
    '*****************************************
    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    '****  DATA参照元検索                 ****
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    '*****************************************
    Private Sub 選択リストデータアドレスを検索ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Collects every row of the current list whose operand refers to an address inside that
        ' list's range. Each such address is converted to its ROM offset.
        Dim BB As Integer

        リスト判定()
        If リスト表示 = True Then
            Dim ROMaddRef As Integer = ROMアドレス_リスト別(TabControl1.SelectedIndex)
            Dim STAaddRef As Integer = 開始アドレス_リスト別(TabControl1.SelectedIndex)
            Dim LENGaddRef As Integer = レングス_リスト別(TabControl1.SelectedIndex)

            Dim FLG As Boolean = False
            Dim HA As String
            Dim UP As Integer
            Dim LO As Integer
            Dim HHA As Integer
            Dim RAddress(0) As String
            Dim RIX As Integer = 0
            検索毎クリア()
            For Each itm As ListViewItem In list.Items
                ' The byte column must hold at least two byte pairs, for example "xx yy", so that
                ' Substring(3, 2) can read the second byte.
                If itm.SubItems(1).Text.Length >= 5 Then
                    UP = Convert.ToInt32(itm.SubItems(1).Text.Substring(0, 2), 16)
                    LO = Convert.ToInt32(itm.SubItems(1).Text.Substring(3, 2), 16)
                    Dim ANS As Integer = 0
                    ' ANS records which layout the operand text in column 3 uses. 1 and 3 read
                    ' four hex digits from position 5, 2 reads them from position 4, and 0 means
                    ' the row is skipped. For the first byte values 221, 253 and 237, the second
                    ' byte decides the case.
                    If UP = 1 OrElse UP = 17 OrElse UP = 33 OrElse UP = 42 OrElse UP = 49 Then
                        ANS = 1
                    ElseIf UP = 58 Then
                        ANS = 2
                    ElseIf UP = 221 OrElse UP = 253 Then
                        If LO = 33 OrElse LO = 42 Then
                            ANS = 3
                        End If
                    ElseIf UP = 237 Then
                        If LO = 75 OrElse LO = 91 OrElse LO = 123 Then
                            ANS = 3
                        End If
                    End If

                    If ANS <> 0 Then
                        HA = itm.SubItems(0).Text
                        If ANS = 1 Then
                            HHA = Convert.ToInt32(itm.SubItems(3).Text.Substring(5, 4), 16)
                        ElseIf ANS = 2 Then
                            HHA = Convert.ToInt32(itm.SubItems(3).Text.Substring(4, 4), 16)
                        ElseIf ANS = 3 Then
                            HHA = Convert.ToInt32(itm.SubItems(3).Text.Substring(5, 4), 16)
                        End If
                        ' The range is half-open: STAaddRef is included and STAaddRef + LENGaddRef
                        ' is excluded.
                        If HHA >= STAaddRef AndAlso HHA < STAaddRef + LENGaddRef Then
                            FLG = True 'ROMでの実際のアドレス
                            BB = HHA - STAaddRef + ROMaddRef
                            ' Builds "ROMOFS-$ADDR(TARGET)" with a six-digit ROM offset in front.
                            ' For example, ROM offset $4010 referenced from row $9000 gives
                            ' "004010-$9000(8010)".
                            Dim HHHA As String = Hex(BB).PadLeft(6, "0") & "-$" & HA & "(" & Hex(HHA).PadLeft(4, "0") & ")"
                            RAddress(RIX) = HHHA
                            RIX = RIX + 1
                            ' The array always keeps one empty slot at its end, ready for the next
                            ' hit.
                            ReDim Preserve RAddress(RIX)
                        End If
                    End If
                End If
            Next
            If FLG = True Then
                ' Removes the trailing empty slot before sorting.
                RIX = RIX - 1
                ReDim Preserve RAddress(RIX)
                ' A plain string sort orders the entries by ROM offset, because every key starts
                ' with six fixed-width, uppercase hex digits.
                Array.Sort(RAddress)
                For XX = 0 To RIX
                    ' Skips the six digits and the dash. A length of 11 holds "$", a
                    ' four-character list address, "(", four digits and ")", which assumes the row
                    ' address is exactly four characters.
                    Dim HA1 As String = RAddress(XX).Substring(7, 11)
                    Dim HA2 As String = RAddress(XX).Substring(0, 6)
                    Dim ARY() As String = {HA2, HA1}
                    Me.ListView_ROMアドレス検索.Items.Add(New ListViewItem(ARY))
                Next
                検索ボタン()

            Else
                MsgBox("データアドレスはありません。", MsgBoxStyle.Exclamation, "DATA検索")
            End If

        End If

    End Sub
    '*****************************************
    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    '****  リスト再逆アセ1                ****
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    '*****************************************
    Private Sub ToolStripMenuItem_再逆アセ1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        逆アセ再表示(1)
    End Sub
    ''' <summary>
    ''' These handlers carry no Handles clause. The 再逆アセ menu items are wired to the partial
    ''' re-disassembly handlers further down.
    ''' </summary>
    Private Sub ToolStripMenuItem_再逆アセ2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        逆アセ再表示(2)
    End Sub
    Private Sub ToolStripMenuItem_再逆アセ3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        逆アセ再表示(3)
    End Sub
    ''' <summary>
    ''' Turns the first `data` bytes of the selected row into DB rows and discards every row from
    ''' the selection to the end of the list. It then disassembles again from the byte after the DB
    ''' rows through the end of the list's ROM range.
    ''' </summary>
    Public Sub 逆アセ再表示(data As Integer)

        リスト判定()
        If リスト表示 = True Then


            Dim ITEM2 As New ListViewItem
            ITEM2 = list.SelectedItems(0)
            Dim HA As Integer = Convert.ToInt32(ITEM2.Text, 16)
            Dim STR As String = ITEM2.SubItems(1).Text
            Dim ADDREF As Integer
            Dim ROMREF As Integer
            Dim LENGREF As Integer
            ' Only tab indices 0 to 3 are handled here. Any other index leaves all three
            ' references at 0.
            If TabControl1.SelectedIndex = 0 Then
                ADDREF = 開始アドレス_リスト別(0)
                ROMREF = ROMアドレス_リスト別(0)
                LENGREF = レングス_リスト別(0)
            ElseIf TabControl1.SelectedIndex = 1 Then
                ADDREF = 開始アドレス_リスト別(1)
                ROMREF = ROMアドレス_リスト別(1)
                LENGREF = レングス_リスト別(1)
            ElseIf TabControl1.SelectedIndex = 2 Then
                ADDREF = 開始アドレス_リスト別(2)
                ROMREF = ROMアドレス_リスト別(2)
                LENGREF = レングス_リスト別(2)
            ElseIf TabControl1.SelectedIndex = 3 Then
                ADDREF = 開始アドレス_リスト別(3)
                ROMREF = ROMアドレス_リスト別(3)
                LENGREF = レングス_リスト別(3)
            End If
            ' HAA is the ROM offset of the selected row, and HAB is the number of bytes from that
            ' row to the end of the list's range. For example, with a start of $8000, ROM $4000, a
            ' length of $2000 and a row at $8010, HAA = $4010 and HAB = $1FF0.
            Dim HAA As Integer = ROMREF + (HA - ADDREF)
            Dim HAB As Integer = LENGREF - (HA - ADDREF)
            Dim INDEXR As Integer = list.SelectedItems(0).Index
            Dim nCount As Integer
            nCount = list.Items.Count - INDEXR
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = nCount
            Application.DoEvents()
            list.BeginUpdate()
            ' Always removes at the same index, because each removal shifts the following rows up.
            For i As Integer = 0 To nCount - 1
                list.Items.RemoveAt(INDEXR) 'ここは加算しないので注意
                ProgressBar1.Step = 1
                ProgressBar1.PerformStep()
            Next i
            ProgressBar1.Value = 0
            list.EndUpdate()

            ' The byte column is read as two-digit pairs separated by single spaces, at positions
            ' 0, 3 and 6. The DB rows therefore take consecutive addresses starting at HA.
            If data = 3 Then
                Dim STR1 = STR.Substring(0, 2)
                Dim STR2 = STR.Substring(3, 2)
                Dim STR3 = STR.Substring(6, 2)
                Dim AR1() As String
                ReDim AR1(2)
                AR1(0) = STR1
                AR1(1) = STR2
                AR1(2) = STR3
                For IX = 0 To 2
                    Dim DAT() As String = {Hex(HA + IX).PadLeft(4, "0"), AR1(IX), "DB", "", ""}
                    Dim LIT As New ListViewItem(DAT)
                    list.Items.Insert(INDEXR + IX, LIT)
                Next
            ElseIf data = 2 Then
                Dim STR1 = STR.Substring(0, 2)
                Dim STR2 = STR.Substring(3, 2)
                Dim AR1() As String
                ReDim AR1(1)
                AR1(0) = STR1
                AR1(1) = STR2
                For IX = 0 To 1
                    Dim DAT() As String = {Hex(HA + IX).PadLeft(4, "0"), AR1(IX), "DB", "", ""}
                    Dim LIT As New ListViewItem(DAT)
                    list.Items.Insert(INDEXR + IX, LIT)
                Next
            ElseIf data = 1 Then
                Dim DAT() As String = {Hex(HA).PadLeft(4, "0"), ITEM2.SubItems(1).Text.Substring(0, 2), "DB", "", ""}
                Dim LIT As New ListViewItem(DAT)
                list.Items.Insert(INDEXR, LIT)
            End If
            開始アドレス = HA + data
            ' Both cursors now point just past the DB bytes. With the example above and data = 2,
            ' they become $8012 and $4012.
            ROMアドレス = HAA + data

            ' The second argument is the last ROM byte of the list's range. In the example it is
            ' $4010 + $1FEF = $5FFF, which equals $4000 + $2000 - 1.
            Dim TAIL As Integer = HAB - 1
            逆アセ開始(TAIL, HAA + TAIL)

            ' The selected row is now the first DB row. Scrolling to the end and back brings it
            ' near the top of the view.
            list.Items(INDEXR).Selected = True
            list.Select()
            list.EnsureVisible(list.Items.Count - 1)
            list.EnsureVisible(INDEXR)

        End If
    End Sub
    '*****************************************
    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    '****  1部分逆アセ                    ****
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    '*****************************************
    Private Sub TSMenu_部分_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_再逆アセ1.Click
        逆アセ再部分表示(1)
    End Sub
    ''' <summary>
    ''' The 再逆アセ menu items route here. The number passed is how many bytes of the selected row
    ''' become DB rows.
    ''' </summary>
    Private Sub TSMenu_部分_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_再逆アセ2.Click
        逆アセ再部分表示(2)
    End Sub
    Private Sub TSMenu_部分_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_再逆アセ3.Click
        逆アセ再部分表示(3)
    End Sub
    Public Sub 逆アセ再部分表示(data As Integer)
        ' OFF_SET, together with 初期 below, is shared state that is set before the 再逆アセ dialog
        ' opens.
        OFF_SET = data

        リスト判定()
        If リスト表示 = True Then

            初期 = True '★★2012

            Dim ANS As New 再逆アセ
            ' The dialog is modal, so 行数, S_BADD_I and E_BADD_I are read only after it closes. A
            ' 行数 of 0 leaves the list untouched.
            ANS.ShowDialog(Me)
            If 行数 <> 0 Then
                Dim ITEM2 As New ListViewItem
                ITEM2 = list.SelectedItems(0)
                Dim SPADD As String = ITEM2.Text
                Dim STR As String = ITEM2.SubItems(1).Text

                Dim SPADD2 As Integer = Convert.ToInt32(SPADD, 16)


                Dim STADD As Integer = 開始アドレス_リスト別(TabControl1.SelectedIndex)
                Dim ROMADD As Integer = ROMアドレス_リスト別(TabControl1.SelectedIndex)
                ' BEFOLD is the inclusive byte count from S_BADD_I to E_BADD_I. For example, $10
                ' to $1F gives 16.
                Dim BEFOLD As Integer = E_BADD_I - S_BADD_I + 1 '　部分逆アセしたデーター数をAdd

                Dim INDEX As Integer = list.SelectedItems(0).Index
                Dim PIX As Integer
                Dim LIX As Integer
                ' Removes 行数 rows starting at the selection. As above, each removal shifts the
                ' next row into INDEX.
                For PIX = 0 To 行数 - 1
                    list.Items.RemoveAt(INDEX)
                Next
                If data = 3 Then
                    Dim STR1 = STR.Substring(0, 2)
                    Dim STR2 = STR.Substring(3, 2)
                    Dim STR3 = STR.Substring(6, 2)
                    Dim AR1() As String
                    ReDim AR1(2)
                    AR1(0) = STR1
                    AR1(1) = STR2
                    AR1(2) = STR3
                    For IX = 0 To 2
                        Dim DAT() As String = {Hex(SPADD2 + IX).PadLeft(4, "0"), AR1(IX), "DB", "", ""}
                        Dim LIT As New ListViewItem(DAT)
                        list.Items.Insert(INDEX + IX, LIT)
                    Next
                ElseIf data = 2 Then
                    Dim STR1 = STR.Substring(0, 2)
                    Dim STR2 = STR.Substring(3, 2)
                    Dim AR1() As String
                    ReDim AR1(1)
                    AR1(0) = STR1
                    AR1(1) = STR2
                    For IX = 0 To 1
                        Dim DAT() As String = {Hex(SPADD2 + IX).PadLeft(4, "0"), AR1(IX), "DB", "", ""}
                        Dim LIT As New ListViewItem(DAT)
                        list.Items.Insert(INDEX + IX, LIT)
                    Next
                ElseIf data = 1 Then
                    Dim DAT() As String = {Hex(SPADD2).PadLeft(4, "0"), ITEM2.SubItems(1).Text.Substring(0, 2), "DB", "", ""}
                    Dim LIT As New ListViewItem(DAT)
                    list.Items.Insert(INDEX, LIT)   '★DB行設定
                End If
                ' Maps the selected list address to its ROM offset and steps past the DB bytes.
                ' For example, with a start of $8000, ROM $4000, a row at $8010 and data = 1,
                ' ROMアドレス becomes $4011 and 開始アドレス becomes $8011.
                ROMアドレス = ROMADD + (SPADD2 - STADD) + data  'この時点でｱｾﾝﾌﾞﾗ1行を挿入しただけなのでﾘｽﾄとROMでの
                開始アドレス = SPADD2 + data    'アドレスの関連つけを再度行う

                ' ADDRESS2 is the exclusive end of the re-disassembly. With BEFOLD = 16 and the
                ' example above, it is $4021.
                Dim ADDRESS2 As Integer = ROMアドレス + BEFOLD 'BEFOLDはアセンブラ改行１行後を再度逆アセｽﾀｰﾄする為の
                '部分逆アセした最後のアドレス

                list.BeginUpdate()
                ProgressBar1.Value = 0
                ProgressBar1.Minimum = 0
                ProgressBar1.Maximum = BEFOLD - 1
                Application.DoEvents()
                LIX = 0
                ' The Do...Loop body runs at least once. Each pass decodes one instruction,
                ' inserts it after the DB rows and the rows already added, and advances both
                ' cursors by 次アドレス. The loop stops once ROMアドレス reaches ADDRESS2.
                Do
                    逆アセ内部処理(ROMアドレス, ADDRESS2)
                    部分再アセ表示(INDEX + data + LIX)
                    ' The bar advances by each instruction's byte count, which matches a maximum
                    ' of BEFOLD - 1.
                    ProgressBar1.Step = 次アドレス
                    ProgressBar1.PerformStep()
                    Application.DoEvents()
                    LIX = LIX + 1
                Loop While ROMアドレス <= ADDRESS2 - 1
                ProgressBar1.Value = 0
                list.EndUpdate()

                list.Items(INDEX).Selected = True
                list.Select()
                list.EnsureVisible(list.Items.Count - 1)
                list.EnsureVisible(INDEX)

            End If
        End If

    End Sub
    ''' <summary>
    ''' Inserts one decoded row at index `data`. The row uses the current 開始アドレス and the text held
    ''' in ST1 to ST4, which must already be filled for this instruction.
    ''' </summary>
    Public Sub 部分再アセ表示(data As Integer)
        Dim DAT() As String = {Hex(開始アドレス).PadLeft(4, "0"), ST1, ST2, ST3, ST4}

        Dim LIT As New ListViewItem(DAT)
        list.Items.Insert(data, LIT)

        ' Tests the first byte of the instruction just inserted, so this test must come before the
        ' cursors are advanced.
        If ArDataPCE(ROMアドレス) = 201 Then
            list.Items(data).ForeColor = Color.Blue
        End If
        ' Both cursors move together, which keeps the list address and the ROM offset in step for
        ' the next call.
        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス
    End Sub
    '*****************************************
    '↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓↓
    '****  リストマークング1                ****
    '↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑↑
    '*****************************************
    Private Sub ToolStripMenuItem_M1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M1.Click
        Dim iTM As New ListViewItem
        ' リスト is indexed by the tab, so a tab with no selection ends here before SelectedItems(0)
        ' is read.
        If リスト(TabControl1.SelectedIndex).SelectedItems.Count = 0 Then Exit Sub
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.Items.Count <> 0 Then
                iTM = ListView_リスト1_アセンブラ表示.SelectedItems(0)
                TextBox_リスト1_マーキング1.Text = iTM.Text
                ' Appends the address to this list's M1 history at position M_C11. The second
                ' column is set to the placeholder "----".
                M_ADD11(M_C11, 0) = iTM.Text
                M_ADD11(M_C11, 1) = "----"
                RadioButton_リスト1_マーキング1.Checked = True
                M_C11 = M_C11 + 1
                ' When the counter reaches 100, slot 0 gets the address just stored and counting
                ' restarts at 1. Slots 1 to 99 keep their old values until they are overwritten.
                If M_C11 = 100 Then
                    MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                    M_C11 = 1
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            ' Same steps for list 2, using M_ADD21 and M_C21.
            If ListView_リスト2_アセンブラ表示.Items.Count <> 0 Then
                iTM = ListView_リスト2_アセンブラ表示.SelectedItems(0)
                TextBox_リスト2_マーキング1.Text = iTM.Text
                M_ADD21(M_C21, 0) = iTM.Text
                M_ADD21(M_C21, 1) = "----"
                RadioButton_リスト2_マーキング1.Checked = True
                M_C21 = M_C21 + 1
                If M_C21 = 100 Then
                    MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                    M_C21 = 1
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            ' Same steps for list 3, using M_ADD31 and M_C31.
            If ListView_リスト3_アセンブラ表示.Items.Count <> 0 Then
                iTM = ListView_リスト3_アセンブラ表示.SelectedItems(0)
                TextBox_リスト3_マーキング1.Text = iTM.Text
                M_ADD31(M_C31, 0) = iTM.Text
                M_ADD31(M_C31, 1) = "----"
                RadioButton_リスト3_マーキング1.Checked = True
                M_C31 = M_C31 + 1
                If M_C31 = 100 Then
                    MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                    M_C31 = 1
                End If
            End If
        End If
    End Sub
    Private Sub ToolStripMenuItem_M2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_M2.Click
        Dim iTM As New ListViewItem
        ' Same as the M1 handler, but writes the M2 text boxes, radio buttons and the M_ADDx2 and
        ' M_Cx2 histories.
        If リスト(TabControl1.SelectedIndex).SelectedItems.Count = 0 Then Exit Sub
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.Items.Count <> 0 Then
                iTM = ListView_リスト1_アセンブラ表示.SelectedItems(0)
                TextBox_リスト1_マーキング2.Text = iTM.Text
                M_ADD12(M_C12, 0) = iTM.Text
                M_ADD12(M_C12, 1) = "----"
                RadioButton_リスト1_マーキング2.Checked = True
                M_C12 = M_C12 + 1
                ' Wraps at 100 as in M1: slot 0 holds the current address and the counter restarts
                ' at 1.
                If M_C12 = 100 Then
                    MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                    M_C12 = 1
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If ListView_リスト2_アセンブラ表示.Items.Count <> 0 Then
                iTM = ListView_リスト2_アセンブラ表示.SelectedItems(0)
                TextBox_リスト2_マーキング2.Text = iTM.Text
                M_ADD22(M_C22, 0) = iTM.Text
                M_ADD22(M_C22, 1) = "----"
                RadioButton_リスト2_マーキング2.Checked = True
                M_C22 = M_C22 + 1
                ' Same wrap at 100 for the list 2 M2 history.
                If M_C22 = 100 Then
                    MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                    M_C22 = 1
                End If
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If ListView_リスト3_アセンブラ表示.Items.Count <> 0 Then
                iTM = ListView_リスト3_アセンブラ表示.SelectedItems(0)
                TextBox_リスト3_マーキング2.Text = iTM.Text
                M_ADD32(M_C32, 0) = iTM.Text
                M_ADD32(M_C32, 1) = "----"
                RadioButton_リスト3_マーキング2.Checked = True
                M_C32 = M_C32 + 1
                ' Same wrap at 100 for the list 3 M2 history.
                If M_C32 = 100 Then
                    MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, "クリア")
                    M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                    M_C32 = 1
                End If
            End If
        End If
    End Sub
End Class
