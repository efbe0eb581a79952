' Adds the context-menu actions of the form's three disassembly lists: reverse searches for JSR,
' JMP and relative-branch rows that reach the selected address plus a shared offset, a search for
' operands inside the current list's range, re-disassembly from a shifted start, marker slots, and
' line insert, delete and copy. Each action calls リスト判定 first and only then reads list and リスト表示,
' so the current list is known before any row is touched. Search hits go into ListView_ROMアドレス検索
' after 検索毎クリア empties it, and 検索ボタン is called only when something was found. Re-disassembly
' replaces rows in place and shares 開始アドレス, ROMアドレス, 次アドレス, ST1–ST4 and 行数 with the disassembler
' routines.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "JSR元検索"
    ''' <summary>
    ''' Matches a row only when its mnemonic column reads JSR, its first byte is 32 ($20) and the
    ''' next two bytes, low byte first, equal the target. For example, selected row C000 with offset
    ''' 1 gives LIN $C001, LN $01 and LA $C0, so a row with bytes "20 01 C0" matches.
    ''' </summary>
    Public Sub JSR検索()
        Call リスト判定()
        If リスト表示 = False Then Return

        Dim LA, LN As Integer
        Dim ND_FLG As Boolean
        Dim ADD_ST As String       'アドレス変換テンポラリ
        Dim NITEM As New ListViewItem       '表示アイテム
        Dim LVIT As ListViewItem
        Dim LVS() As ListView
        Dim LIN As Integer
        Dim LTEXT As String

        NITEM = list.SelectedItems.Item(0)
        ' The selected row's address text is parsed as hex and moved by offset, which the menu
        ' handlers set to 0, 1 or 2 before the search runs.
        LIN = Convert.ToInt32(NITEM.Text, &H10) + offset
        ' Targets above $FFFF cannot be written as the four-digit text that the byte split below
        ' relies on.
        If LIN > &HFFFF Then
            Call MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, Title:="JSR元検索")
            Exit Sub
        End If
        LTEXT = Hex(LIN).PadLeft(4, "0")
        ' LN takes the last two hex digits and LA the first two, for comparison with the operand
        ' bytes.
        LN = Convert.ToInt32(LTEXT.Substring(2, 2), &H10)
        LA = Convert.ToInt32(LTEXT.Substring(0, 2), &H10)

        ND_FLG = False
        Call 検索毎クリア()
        ' All three lists are scanned whatever tab is open, and C + 1 becomes the L1–L3 label of
        ' each hit.
        ReDim LVS(2)
        LVS(0) = ListView_リスト1_アセンブラ表示
        LVS(1) = ListView_リスト2_アセンブラ表示
        LVS(2) = ListView_リスト3_アセンブラ表示
        For C = 0 To 2
            Dim ADD, asm_D As String
            Dim ASMM As String
            For Each LVIT In LVS(C).Items
                ADD = LVIT.SubItems(0).Text
                ASMM = LVIT.SubItems(1).Text
                asm_D = LVIT.SubItems(2).Text
                If asm_D = "JSR" OrElse asm_D = "jsr" Then
                    Dim J_OP, J_LN, J_LA As Integer
                    ' The byte column is read as two-digit fields separated by one character, at
                    ' positions 0, 3 and 6.
                    J_OP = Convert.ToInt32(ASMM.Substring(0, 2), &H10)
                    J_LN = Convert.ToInt32(ASMM.Substring(3, 2), &H10)
                    J_LA = Convert.ToInt32(ASMM.Substring(6, 2), &H10)

                    If J_OP = 32 Then
                        If J_LN = LN Then
                            If J_LA = LA Then
                                ND_FLG = True
                                ' ADD_ST rebuilds the address high byte first, so for any hit it
                                ' equals LTEXT.
                                ADD_ST = Hex(J_LA).PadLeft(2, "0") + Hex(J_LN).PadLeft(2, "0")   'アドレス生成(全体)
                                Dim ss(1) As String
                                ss(0) = ADD
                                ss(1) = "L" & C + 1 & ":JSR:" & ADD_ST
                                Dim ROMad As New ListViewItem(ss)
                                Me.ListView_ROMアドレス検索.Items.Add(ROMad)
                            End If
                        End If
                    End If
                End If
            Next
        Next
        ' A hit ends the search here with the results shown, so the message below appears only
        ' when nothing matched.
        If ND_FLG Then
            Call 検索ボタン()
            Exit Sub
        End If
        Call MsgBox("「$" & LTEXT & "」のJSR元はありません。", MsgBoxStyle.Exclamation, Title:="JSR元検索")
    End Sub

#End Region

#Region "JMP元検索"
    ''' <summary>
    ''' Each of the three menu entries sets the shared offset first, so the search targets the
    ''' selected address or one of the two bytes after it.
    ''' </summary>
    Private Sub ToolStripMenuItem_JMP_1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_JMP_1.Click
        offset = 0
        Call JMP検索()
    End Sub

    Private Sub ToolStripMenuItem_JMP_2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_JMP_2.Click
        offset = 1
        Call JMP検索()
    End Sub

    Private Sub ToolStripMenuItem_JMP_3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_JMP_3.Click
        offset = 2
        Call JMP検索()
    End Sub
    ''' <summary>
    ''' Unlike the JSR search, rows are chosen by a byte column of exactly eight characters (three
    ''' bytes) rather than by mnemonic, and then by a first byte of 76.
    ''' </summary>
    Public Sub JMP検索()
        Call リスト判定()
        If リスト表示 = False Then Return

        Dim LA, LN As Integer
        Dim ND_FLG As Boolean
        Dim ADD_ST As String       'アドレス変換テンポラリ
        Dim NITEM As New ListViewItem       '表示アイテム
        Dim LVIT As ListViewItem
        Dim LVS() As ListView
        Dim LIN As Integer
        Dim LTEXT As String

        NITEM = list.SelectedItems.Item(0)
        LIN = Convert.ToInt32(NITEM.Text, &H10) + offset
        If LIN > &HFFFF Then
            Call MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, Title:="JMP元検索")
            Exit Sub
        End If
        LTEXT = Hex(LIN).PadLeft(4, "0")
        LN = Convert.ToInt32(LTEXT.Substring(2, 2), &H10)
        LA = Convert.ToInt32(LTEXT.Substring(0, 2), &H10)

        ND_FLG = False
        Call 検索毎クリア()
        ReDim LVS(2)
        LVS(0) = ListView_リスト1_アセンブラ表示
        LVS(1) = ListView_リスト2_アセンブラ表示
        LVS(2) = ListView_リスト3_アセンブラ表示
        For C = 0 To 2
            Dim ADD As String
            Dim ASMM As String
            For Each LVIT In LVS(C).Items
                ADD = LVIT.SubItems(0).Text
                ASMM = LVIT.SubItems(1).Text
                ' Shorter byte texts would make the Substring calls at positions 3 and 6 throw,
                ' and this length test keeps them from running.
                If ASMM.Length = 8 Then
                    Dim J_OP, J_LN, J_LA As Integer
                    J_OP = Convert.ToInt32(ASMM.Substring(0, 2), &H10)
                    J_LN = Convert.ToInt32(ASMM.Substring(3, 2), &H10)
                    J_LA = Convert.ToInt32(ASMM.Substring(6, 2), &H10)
                    If J_OP = 76 Then    '76 = &H4C
                        If J_LN = LN Then
                            If J_LA = LA Then
                                ND_FLG = True
                                ADD_ST = Hex(J_LA).PadLeft(2, "0") + Hex(J_LN).PadLeft(2, "0")   'アドレス生成(全体)
                                Dim ss(1) As String
                                ss(0) = ADD
                                ss(1) = "L" & C + 1 & ":JMP:" & ADD_ST
                                Dim ROMad As New ListViewItem(ss)
                                Me.ListView_ROMアドレス検索.Items.Add(ROMad)
                            End If
                        End If
                    End If
                End If
            Next
        Next
        If ND_FLG Then
            Call 検索ボタン()
            Exit Sub
        End If
        Call MsgBox("「$" & LTEXT & "」のJMP元はありません。", MsgBoxStyle.Exclamation, Title:="JMP元検索")
    End Sub

#End Region

#Region "分岐命令元検索"

    Private Sub ToolStripMenuItem_分岐_1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_分岐_1.Click
        offset = 0
        Call 分岐検索()
    End Sub

    Private Sub ToolStripMenuItem_分岐_2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_分岐_2.Click
        offset = 1
        Call 分岐検索()
    End Sub

    Private Sub ToolStripMenuItem_分岐_3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_分岐_3.Click
        offset = 2
        Call 分岐検索()
    End Sub

    ''' <summary>
    ''' Finds two-byte rows whose first byte is one of eight values and whose relative operand,
    ''' added to the row's own address plus 2, lands on the target. The whole run is wrapped so that
    ''' any parse failure shows a single error message.
    ''' </summary>
    Public Sub 分岐検索()
        Try
            Call リスト判定()
            If リスト表示 = False Then Return

            Dim ND_FLG As Boolean
            Dim NITEM As New ListViewItem       '表示アイテム
            Dim LVIT As ListViewItem
            Dim LVS() As ListView
            Dim LIN As Integer
            Dim LTEXT As String

            NITEM = list.SelectedItems.Item(0)
            LIN = Convert.ToInt32(NITEM.Text, &H10) + offset
            If LIN > &HFFFF Then
                Call MsgBox("$FFFF以上は検索できません。", MsgBoxStyle.Exclamation, Title:="分岐元検索")
                Exit Sub
            End If
            LTEXT = Hex(LIN).PadLeft(4, "0")

            ND_FLG = False
            Call 検索毎クリア()
            ReDim LVS(2)
            LVS(0) = ListView_リスト1_アセンブラ表示
            LVS(1) = ListView_リスト2_アセンブラ表示
            LVS(2) = ListView_リスト3_アセンブラ表示
            For C = 0 To 2
                Dim ADD_T, ASMM_T As String
                Dim ADD, JP_adr, J_LA, J_LN As Integer
                For Each LVIT In LVS(C).Items
                    ADD_T = LVIT.SubItems(0).Text
                    ASMM_T = LVIT.SubItems(1).Text
                    ' Only rows whose byte text is exactly five characters long, two bytes, are
                    ' considered.
                    If ASMM_T.Length = 5 Then
                        ADD = Convert.ToInt32(ADD_T, &H10)
                        J_LA = Convert.ToInt32(ASMM_T.Substring(0, 2), &H10)
                        J_LN = Convert.ToInt32(ASMM_T.Substring(3, 2), &H10)

                        '16, 48, 80, 112, 144, 176, 208, 240
                        Select Case J_LA
                            ' The listed values are 16 plus multiples of 32. Any other first byte
                            ' jumps to the JMP label and on to the next row.
                            Case 16, 48, 80, 112, 144, 176, 208, 240
                            Case Else
                                GoTo JMP
                        End Select

                        ' An operand of 128 or more counts as backward: ADD - (255 - J_LN) + 1
                        ' equals ADD + 2 + J_LN - 256. At $C010, an operand of $FE gives $C010 and
                        ' an operand of $80 gives $BF92.
                        If J_LN >= 128 Then 'FF前方
                            JP_adr = ADD - (255 - J_LN) + 1
                        Else 'FF以外
                            ' This is the forward case: at $C010, an operand of $05 targets $C017.
                            JP_adr = ADD + J_LN + 2
                        End If
                        If JP_adr = LIN Then
                            ND_FLG = True
                            Dim ss(1) As String
                            ss(0) = ADD_T
                            ' Unlike the JSR and JMP results, the label carries the target text
                            ' LTEXT, because the row holds only a relative offset.
                            ss(1) = "L" & C + 1 & ":分岐:" & LTEXT
                            Dim ROMad As New ListViewItem(ss)
                            Me.ListView_ROMアドレス検索.Items.Add(ROMad)
                        End If
                    End If
' The skip path and the normal path both arrive here before the next row.
JMP:
                Next
            Next
            If ND_FLG Then
                Call 検索ボタン()
                Exit Sub
            End If
            Call MsgBox("「$" & LTEXT & "」の分岐元はありません。", MsgBoxStyle.Exclamation, Title:="分岐元検索")
        Catch ex As Exception
            Call MsgBox("エラーが発生したため現在の作業を中止します。[ERR50]", MsgBoxStyle.Critical, Title:="エラー")
        End Try
    End Sub

#End Region

#Region "選択リストのデータアドレス検索"
    ''' <summary>
    ''' Collects rows of the current list whose first byte is in the listed set and whose operand
    ''' names an address inside that list's own range. The hits are then shown sorted by that
    ''' address.
    ''' </summary>
    Private Sub 選択リストデータアドレスを検索ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Call リスト判定()
        If リスト表示 = False Then Return

        Dim LADD, EADD As Integer
        Dim AD As String
        Dim ND_FLG As Boolean
        Dim T As Integer
        Dim T_LR As Integer
        Dim D_ID As String

        ' The accepted range runs from LADD up to, but not including, LADD + EADD.
        LADD = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        EADD = レングス_リスト別(TabControl1.SelectedIndex)

        ND_FLG = False
        T = 0
        Call 検索毎クリア()
        Dim IT As ListViewItem
        Dim S3(0), ST As String  'S3=テンポラリ配列変数,ST=テンポラリ変数
        Dim Z As Integer
        For Each IT In list.Items
            Z = Convert.ToInt32(IT.SubItems(1).Text.Substring(0, 2), &H10)
            ' Rows whose first byte matches any value in these tests go to NEXT_O. Every other row
            ' jumps past it to NEXT_O2.
            If Z = &HD OrElse Z = &HE OrElse Z = &H19 OrElse Z = &H1D Then
                GoTo NEXT_O
            End If
            If Z = &H1E OrElse Z = &H2C OrElse Z = &H2D OrElse Z = &H2E Then
                GoTo NEXT_O
            End If
            If Z = &H39 OrElse Z = &H3D OrElse Z = &H3E OrElse Z = &H4D OrElse Z = &H4E Then
                GoTo NEXT_O
            End If
            If Z = &H59 OrElse Z = &H5D OrElse Z = &H5E OrElse Z = &H6D OrElse Z = &H6E Then
                GoTo NEXT_O
            End If
            If Z = &H79 OrElse Z = &H7D OrElse Z = &H7E OrElse Z = &H8C OrElse Z = &H8D Then
                GoTo NEXT_O
            End If
            If Z = &H8E OrElse Z = &H99 OrElse Z = &H9D OrElse Z = &HAC OrElse Z = &HAD Then
                GoTo NEXT_O
            End If
            If Z = &HAE OrElse Z = &HB9 OrElse Z = &HBC OrElse Z = &HBD OrElse Z = &HBE Then
                GoTo NEXT_O
            End If
            If Z = &HCC OrElse Z = &HCD OrElse Z = &HCE OrElse Z = &HD9 OrElse Z = &HDD Then
                GoTo NEXT_O
            End If
            If Z = &HDE OrElse Z = &HEC OrElse Z = &HED OrElse Z = &HEE OrElse Z = &HF9 Then
                GoTo NEXT_O
            End If
            If Z = &HFD OrElse Z = &HFE Then
                GoTo NEXT_O
            End If
            GoTo NEXT_O2
NEXT_O:
            AD = IT.SubItems(0).Text    'デバッグ用
            ST = IT.SubItems(3).Text
            If ST.Length >= 5 Then
                ' The operand's first character is skipped and the next four are read as hex.
                ' Operand texts shorter than five characters are ignored.
                T_LR = Convert.ToInt32(ST.Substring(1, 4), &H10)
                If T_LR >= LADD AndAlso T_LR < (LADD + EADD) Then
                    ND_FLG = True
                    ' Each hit is stored as target, dash, source text, for example "0300-$C123",
                    ' so sorting the strings groups and orders hits by the four-digit target.
                    D_ID = Hex(T_LR).PadLeft(4, "0") & "-" & "$" & AD
                    S3(T) = D_ID
                    T = T + 1
                    ' S3 always keeps one empty slot after the last hit, ready for the next one.
                    ReDim Preserve S3(T)
                End If
            End If
NEXT_O2:
        Next
        'リストの格納
        If ND_FLG = True Then
            ' T counted one past the last hit, so stepping it back and resizing drops the spare
            ' empty slot before sorting.
            T = T - 1
            ReDim Preserve S3(T)
            Array.Sort(S3)
            Dim S4 As Integer
            Dim ADC, STT As String
            For S4 = 0 To T
                ' The stored text is split back apart: five characters from index 5 give the
                ' source "$AAAA", and the first four give the target. This relies on row addresses
                ' being four characters long.
                ADC = S3(S4).Substring(5, 5)
                STT = S3(S4).Substring(0, 4)
                Dim ss(1) As String
                ss(0) = STT
                ss(1) = ADC
                Dim ROMad As New ListViewItem(ss)
                Me.ListView_ROMアドレス検索.Items.Add(ROMad)
            Next
            Call 検索ボタン()
        Else
            Call MsgBox("データアドレスはありません。", MsgBoxStyle.Exclamation, Title:="DATA検索")
        End If
    End Sub
#End Region

#Region "リスト内検索"
    ''' <summary>
    ''' Show does not block, so the main form stays usable while the リスト内検索 form is open.
    ''' </summary>
    Private Sub TSMenuItem_リスト内検索_Click(sender As System.Object, e As System.EventArgs) Handles TSM_リスト内検索.Click
        リスト内検索.Show()
    End Sub

#End Region

#Region "逆アセ再表示"

    ''' <summary>
    ''' The number passed is how many leading bytes of the selected row become DB rows.
    ''' </summary>
    Private Sub ToolStripMenuItem_再逆アセ1_Click(sender As System.Object, e As System.EventArgs)
        Call 逆アセ再表示(1)
    End Sub

    Private Sub ToolStripMenuItem_再逆アセ2_Click(sender As System.Object, e As System.EventArgs)
        Call 逆アセ再表示(2)
    End Sub

    ''' <summary>
    ''' Turns the first 1 or 2 bytes of the selected row into DB rows and drops every row from the
    ''' selection to the end. Disassembly then restarts right after those bytes and runs through the
    ''' end of the list's range.
    ''' </summary>
    Public Sub 逆アセ再表示(ByVal data As Integer)
        Call リスト判定()
        If リスト表示 = False Then Return

        Dim STR_X, LAD_X As String
        Dim NITEM As New ListViewItem
        Dim LADD, RADD, LENX, RLEN, ROMADD, ROMLEN As Integer
        Dim SCTEXT As String
        Dim HD_STR, MID_STR, LST_STR() As String
        Dim I, CNT, SEL_ID, ITM_CNT As Integer
        NITEM = list.SelectedItems.Item(0)
        SCTEXT = NITEM.Text
        LADD = Convert.ToInt32(SCTEXT, &H10)
        ' The selected row's byte text is kept now because the row itself is removed below.
        LAD_X = NITEM.SubItems(1).Text
        STR_X = LAD_X

        RADD = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        LENX = ROMアドレス_リスト別(TabControl1.SelectedIndex)
        RLEN = レングス_リスト別(TabControl1.SelectedIndex)

        ' ROMADD maps the selected address to its ROM position, and ROMLEN is what remains of the
        ' list from there. For example, list start $C000 at ROM position $10 with length $100 and
        ' selected $C005 give ROMADD $15 and ROMLEN $FB.
        ROMADD = LENX + (LADD - RADD)
        ROMLEN = RLEN - (LADD - RADD)


        SEL_ID = list.SelectedItems.Item(0).Index
        ITM_CNT = list.Items.Count
        CNT = ITM_CNT - SEL_ID

        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = CNT
        Application.DoEvents()

        list.BeginUpdate()
        For I = 0 To CNT - 1
            ' Removing at the same index each time works because later rows shift up. CNT counts
            ' the selected row and every row after it.
            list.Items.RemoveAt(SEL_ID)
            ProgressBar1.Step = 1
            ProgressBar1.PerformStep()
        Next I

        ProgressBar1.Value = 0
        list.EndUpdate()

        ' Each DB row gets the address LADD + Z and one two-digit byte taken from positions 0 and
        ' 3 of the saved byte text.
        If data = 2 Then
            HD_STR = STR_X.Substring(0, 2)   '上位ビット取り出し
            MID_STR = STR_X.Substring(3, 2) '中位ビット取り出し
            ReDim LST_STR(1)
            LST_STR(0) = HD_STR   '上位部戻し
            LST_STR(1) = MID_STR   '中位部戻し
            Dim Z As Integer

            For Z = 0 To 1
                Dim ss(4) As String
                ss(0) = Hex(LADD + Z).PadLeft(4, "0")
                ss(1) = LST_STR(Z)
                ss(2) = "DB"
                ss(3) = ""
                ss(4) = ""
                Dim ROMad As New ListViewItem(ss)

                list.Items.Insert(SEL_ID + Z, ROMad)
            Next
        ElseIf data = 1 Then
            Dim ss(4) As String
            ss(0) = Hex(LADD).PadLeft(4, "0")
            ss(1) = STR_X.Substring(0, 2)   '上位ビット取り出し
            ss(2) = "DB"
            ss(3) = ""
            ss(4) = ""
            Dim ROMad As ListViewItem
            ROMad = New ListViewItem(ss)
            list.Items.Insert(SEL_ID, ROMad)
        End If

        開始アドレス = LADD + data
        ROMアドレス = ROMADD + data
        ' ROMADD + ROMLEN - 1 always equals the ROM position of the list's last byte, whichever
        ' row was chosen.
        Call 逆アセ開始(ROMLEN - 1, ROMADD + ROMLEN - 1)
        list.Items(SEL_ID).Selected = True   'フォーカスを一番上に移す
        list.Select()
        ' Scrolling to the last item first and then back to SEL_ID brings the reselected row
        ' toward the top of the view.
        list.EnsureVisible(list.Items.Count - 1)
        Call list.EnsureVisible(SEL_ID)

    End Sub

#Region "逆アセ部分再表示"

    Private Sub TSMenu_部分_1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_再逆アセ1.Click
        Call 逆アセ再部分表示(1, "Normal")
    End Sub

    Private Sub TSMenu_部分_2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_再逆アセ2.Click
        Call 逆アセ再部分表示(2, "Normal")
    End Sub
    ''' <summary>
    ''' Works like 逆アセ再表示 but replaces only 行数 rows from the selection. It turns 1 to 3 leading
    ''' bytes into DB rows and disassembles a span of S_BADDS bytes into the gap. With ND other than
    ''' "Normal", the 再逆アセ dialog is skipped and the current 行数 and span fields are used as they
    ''' stand.
    ''' </summary>
    Public Sub 逆アセ再部分表示(ByVal data As Integer, ByVal ND As String)
        Dim SENTAKU As String
        Dim LADD, RADD, LENX As Integer
        Dim NITEM As New ListViewItem
        Dim LSELID, LOOPCNT, I, C As Integer
        Dim S_BADDS As Integer

        ' OFF_SET is set before the list check, so it changes even when the call returns early.
        OFF_SET = data  '現在の逆アセ開始位置-オフセットを求める
        '選択行情報取得
        Call リスト判定()
        If リスト表示 = False Then Return
        初期 = True   '初期の逆アセイネーブル条件処理  再逆アセ時の逆アセ中に必要

        If ND = "Normal" Then
            '再逆アセ設定
            Dim 再逆アセ As New 再逆アセ
            Call 再逆アセ.ShowDialog(Me)   '再逆アセ
        End If
        ' A 行数 of 0, including one left by the dialog, cancels the call before any row is touched.
        If 行数 = 0 Then Return

        NITEM = list.SelectedItems.Item(0)
        SENTAKU = NITEM.Text
        Dim STR_X As String
        STR_X = NITEM.SubItems(1).Text
        LADD = Convert.ToInt32(SENTAKU, &H10)
        RADD = 開始アドレス_リスト別(TabControl1.SelectedIndex)
        LENX = ROMアドレス_リスト別(TabControl1.SelectedIndex)

        ' The span includes both ends: S_BADD_I 5 and E_BADD_I 14 give 10 bytes.
        S_BADDS = E_BADD_I - S_BADD_I + 1
        '選択行数
        LSELID = list.SelectedItems.Item(0).Index

        '選択行から1オフセット分を削除
        For I = 0 To 行数 - 1
            ' Removal stays at LSELID because the following rows shift up after each removal.
            list.Items.RemoveAt(LSELID)
        Next

        '選択行の上段に1オフセット分挿入
        If data = 3 Then
            Dim HD_STR, MID_STR, LST_STR() As String
            HD_STR = STR_X.Substring(0, 2)   '上位ビット取り出し
            MID_STR = STR_X.Substring(3, 2) '中位ビット取り出し
            Dim B_STR As String
            B_STR = STR_X.Substring(6, 2)
            ReDim LST_STR(2)
            LST_STR(0) = HD_STR   '上位部戻し
            LST_STR(1) = MID_STR   '中位部戻し
            LST_STR(2) = B_STR
            Dim Z As Integer

            For Z = 0 To 2
                Dim ss(4) As String
                ss(0) = Hex(LADD + Z).PadLeft(4, "0")
                ss(1) = LST_STR(Z)
                ss(2) = "DB"
                ss(3) = ""
                ss(4) = ""
                Dim ROMad As New ListViewItem(ss)
                list.Items.Insert(LSELID + Z, ROMad)
            Next
        ElseIf data = 2 Then
            Dim HD_STR, LST_STR() As String
            ReDim LST_STR(1)
            HD_STR = STR_X.Substring(0, 2)   '上位ビット取り出し
            LST_STR(0) = HD_STR   '上位部戻し
            LST_STR(1) = STR_X.Substring(3, 2)
            Dim Z As Integer

            For Z = 0 To 1
                Dim ss(4) As String
                ss(0) = Hex(LADD + Z).PadLeft(4, "0")
                ss(1) = LST_STR(Z)
                ss(2) = "DB"
                ss(3) = ""
                ss(4) = ""
                Dim ROMad As New ListViewItem(ss)
                list.Items.Insert(LSELID + Z, ROMad)
            Next
        ElseIf data = 1 Then
            Dim ss(4) As String
            ss(0) = Hex(LADD).PadLeft(4, "0")
            ss(1) = NITEM.SubItems(1).Text.Substring(0, 2)   '上位ビット取り出し
            ss(2) = "DB"
            ss(3) = ""
            ss(4) = ""
            Dim ROMad As ListViewItem

            ROMad = New ListViewItem(ss)
            list.Items.Insert(LSELID, ROMad)
        End If

        ' The ROM mapping is the same as in 逆アセ再表示, then stepped past the bytes now shown as DB
        ' rows.
        ROMアドレス = LENX + (LADD - RADD) + data
        開始アドレス = LADD + data
        '逆アセ再表示 
        LOOPCNT = ROMアドレス + S_BADDS
        list.BeginUpdate()
        ProgressBar1.Value = 0
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = S_BADDS - 1   '1オフセット分を加算
        Application.DoEvents()
        C = 0
        ' The loop runs at least once. 逆アセ内部処理 comes before 部分再アセ表示, which reads ST1–ST4 and 次アドレス
        ' as they were left and then advances both addresses. Rows go in after the DB rows, at
        ' LSELID + data + C.
        Do
            Call 逆アセ内部処理(ROMアドレス, LOOPCNT)
            Call 部分再アセ表示(LSELID + data + C)
            ' The bar advances by the byte length of each instruction, matching the byte-based
            ' maximum.
            ProgressBar1.Step = 次アドレス
            ProgressBar1.PerformStep()
            Application.DoEvents()
            C = C + 1
        Loop While ROMアドレス <= LOOPCNT - 1

        ProgressBar1.Value = 0
        list.EndUpdate()
        list.Items(LSELID).Selected = True   'フォーカスを一番上に移す
        list.Select()
        list.EnsureVisible(list.Items.Count - 1)
        list.EnsureVisible(LSELID)

    End Sub

    ''' <summary>
    ''' Inserts one row at index data, built from 開始アドレス and the shared ST1–ST4 texts. It then
    ''' advances 開始アドレス and ROMアドレス by 次アドレス, so repeated calls lay down consecutive instructions.
    ''' </summary>
    Public Sub 部分再アセ表示(ByVal data As Integer)

        Dim ss(4) As String
        ss(0) = Hex(開始アドレス).PadLeft(4, "0")
        ss(1) = ST1
        ss(2) = ST2
        ss(3) = ST3
        ss(4) = ST4
        Dim ROMad As New ListViewItem(ss)

        list.Items.Insert(data, ROMad)
        ' M_MAP is read at the row's own ROM position, before the advance below. An entry of &H40
        ' or &H60 shows the row in blue.
        If M_MAP(ROMアドレス) = &H40 OrElse M_MAP(ROMアドレス) = &H60 Then list.Items(data).ForeColor = Color.Blue
        ROMアドレス = ROMアドレス + 次アドレス
        開始アドレス = 開始アドレス + 次アドレス

    End Sub
#End Region
#End Region

#Region "マーキングM1 M2 設定"

    ''' <summary>
    ''' Records the selected row's address in the current tab's M1 slot array, with "----" in the
    ''' second column, and selects that tab's M1 radio button.
    ''' </summary>
    Private Sub ToolStripMenuItem_M1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_M1.Click
        Dim NITEM As New ListViewItem
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.Items.Count = 0 Then Exit Sub
            NITEM = ListView_リスト1_アセンブラ表示.SelectedItems.Item(0)
            TextBox_リスト1_マーキング1.Text = NITEM.Text
            M_ADD11(M_C11, 0) = NITEM.Text
            M_ADD11(M_C11, 1) = "----"
            RadioButton_リスト1_マーキング1.Checked = True
            M_C11 = M_C11 + 1
            ' When the counter reaches 100 it wraps. Slot 0 is overwritten with the address just
            ' recorded and counting resumes at 1, so the next mark goes to slot 1.
            If M_C11 = 100 Then
                MsgBox("「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, Title:="クリア")
                M_ADD11(0, 0) = TextBox_リスト1_マーキング1.Text
                M_C11 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If ListView_リスト2_アセンブラ表示.Items.Count = 0 Then Exit Sub
            NITEM = ListView_リスト2_アセンブラ表示.SelectedItems.Item(0)
            TextBox_リスト2_マーキング1.Text = NITEM.Text
            M_ADD21(M_C21, 0) = NITEM.Text
            M_ADD21(M_C21, 1) = "----"
            RadioButton_リスト2_マーキング1.Checked = True
            M_C21 = M_C21 + 1
            If M_C21 = 100 Then
                MsgBox("「リスト2」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, Title:="クリア")
                M_ADD21(0, 0) = TextBox_リスト2_マーキング1.Text
                M_C21 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If ListView_リスト3_アセンブラ表示.Items.Count = 0 Then Exit Sub
            NITEM = ListView_リスト3_アセンブラ表示.SelectedItems.Item(0)
            TextBox_リスト3_マーキング1.Text = NITEM.Text
            M_ADD31(M_C31, 0) = NITEM.Text
            M_ADD31(M_C31, 1) = "----"
            RadioButton_リスト3_マーキング1.Checked = True
            M_C31 = M_C31 + 1
            If M_C31 = 100 Then
                MsgBox("「リスト3」の「メモリー(M1)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, Title:="クリア")
                M_ADD31(0, 0) = TextBox_リスト3_マーキング1.Text
                M_C31 = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the M1 handler, but uses each tab's M2 text box, array, counter and
    ''' radio button.
    ''' </summary>
    Private Sub ToolStripMenuItem_M2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_M2.Click
        Dim NITEM As New ListViewItem
        If TabControl1.SelectedIndex = 0 Then
            If ListView_リスト1_アセンブラ表示.Items.Count = 0 Then Exit Sub
            NITEM = ListView_リスト1_アセンブラ表示.SelectedItems.Item(0)
            TextBox_リスト1_マーキング2.Text = NITEM.Text
            M_ADD12(M_C12, 0) = NITEM.Text
            M_ADD12(M_C12, 1) = "----"
            RadioButton_リスト1_マーキング2.Checked = True
            M_C12 = M_C12 + 1
            If M_C12 = 100 Then
                MsgBox("「リスト1」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, Title:="クリア")
                M_ADD12(0, 0) = TextBox_リスト1_マーキング2.Text
                M_C12 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If ListView_リスト2_アセンブラ表示.Items.Count = 0 Then Exit Sub
            NITEM = ListView_リスト2_アセンブラ表示.SelectedItems.Item(0)
            TextBox_リスト2_マーキング2.Text = NITEM.Text
            M_ADD22(M_C22, 0) = NITEM.Text
            M_ADD22(M_C22, 1) = "----"
            RadioButton_リスト2_マーキング2.Checked = True
            M_C22 = M_C22 + 1
            If M_C22 = 100 Then
                MsgBox("「リスト2」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, Title:="クリア")
                M_ADD22(0, 0) = TextBox_リスト2_マーキング2.Text
                M_C22 = 1
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If ListView_リスト3_アセンブラ表示.Items.Count = 0 Then Exit Sub
            NITEM = ListView_リスト3_アセンブラ表示.SelectedItems.Item(0)
            TextBox_リスト3_マーキング2.Text = NITEM.Text
            M_ADD32(M_C32, 0) = NITEM.Text
            M_ADD32(M_C32, 1) = "----"
            RadioButton_リスト3_マーキング2.Checked = True
            M_C32 = M_C32 + 1
            If M_C32 = 100 Then
                MsgBox("「リスト3」の「メモリー(M2)」が100になりましたのでクリアします。", MsgBoxStyle.Exclamation, Title:="クリア")
                M_ADD32(0, 0) = TextBox_リスト3_マーキング2.Text
                M_C32 = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flips the current tab's radio buttons between M1 and M2. Any state other than M1 checked
    ''' selects M1.
    ''' </summary>
    Private Sub メモリを切り替えるM1ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_M1M2.Click
        If TabControl1.SelectedIndex = 0 Then
            If RadioButton_リスト1_マーキング1.Checked = True Then
                RadioButton_リスト1_マーキング2.Checked = True
            Else
                RadioButton_リスト1_マーキング1.Checked = True
            End If
        ElseIf TabControl1.SelectedIndex = 1 Then
            If RadioButton_リスト2_マーキング1.Checked = True Then
                RadioButton_リスト2_マーキング2.Checked = True
            Else
                RadioButton_リスト2_マーキング1.Checked = True
            End If
        ElseIf TabControl1.SelectedIndex = 2 Then
            If RadioButton_リスト3_マーキング1.Checked = True Then
                RadioButton_リスト3_マーキング2.Checked = True
            Else
                RadioButton_リスト3_マーキング1.Checked = True
            End If
        End If
    End Sub

#End Region

#Region "行挿入"

    Private Sub ToolStripMenuItem_行挿入_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_行挿入.Click
        Call リスト判定()
        If リスト表示 = False Then Return
        Dim 行挿入 As New 行編集
        ' ShowDialog keeps the 行編集 dialog modal until it closes.
        Call 行挿入.ShowDialog(Me)
    End Sub

#End Region

#Region "行削除"

    Private Sub 行削除ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 行削除ToolStripMenuItem.Click
        Call リスト判定()
        If リスト表示 = False Then Return
        Dim NITEM As New ListViewItem
        Dim ME_FLG As Integer
        NITEM = list.SelectedItems.Item(0)
        ' The row is removed only when the answer is Yes.
        ME_FLG = MsgBox("「" & NITEM.Text & "」を削除しますか？", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Title:="行削除")
        If ME_FLG = MsgBoxResult.Yes Then
            Dim SD As Integer
            SD = list.SelectedItems.Item(0).Index
            list.Items.RemoveAt(SD)
            If list.Items.Count > 0 Then
                ' After the last row is removed, SD points past the end, so the new last row is
                ' selected instead. Deleting index 4 of 5 selects index 3.
                If (list.Items.Count - 1) < SD Then
                    list.Items(SD - 1).Selected = True
                Else
                    list.Items(SD).Selected = True
                End If
            End If
            list.Select()
        End If
    End Sub
#End Region

#Region "コピー行数指定"
    Private Sub 行ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 行ToolStripMenuItem.Click
        Call リスト判定()
        If リスト表示 = False Then Return
        行数 = 1

        ' With 行数 set to 1, only the selected row is copied.
        Call Me.コピー行数指定()
    End Sub

    Private Sub 行数指定ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 行数指定ToolStripMenuItem.Click
        Call リスト判定()
        If リスト表示 = False Then Return

        Dim コピー As New コピー行数指定
        Call コピー.ShowDialog(Me)
        ' コピー行数指定 reads 行数 after the modal dialog has closed, and a value of 0 copies nothing.
        Call Me.コピー行数指定()

    End Sub
    ''' <summary>
    ''' Builds tab-separated text of 行数 rows from the selection downwards by moving the selection
    ''' one row at a time. It puts the text on the clipboard and then reselects the starting row.
    ''' </summary>
    Public Sub コピー行数指定()
        If 行数 = 0 Then Exit Sub
        Dim NITEM As New ListViewItem
        Dim C, ZZS As Integer
        Dim AD, TA, TN, TC, TY, CPYD As String
        AD = ""
        TA = ""
        TN = ""
        TC = ""
        TY = ""
        CPYD = ""

        ZZS = list.SelectedItems.Item(0).Index  '戻り地点
        For C = 0 To 行数 - 1
            Dim NO As Integer
            NO = list.SelectedItems.Item(0).Index
            NITEM = list.SelectedItems.Item(0)
            AD = NITEM.SubItems(0).Text.PadLeft(4, "0") & " :" & vbTab
            ' Byte texts shorter than 8 characters get a second tab so the mnemonic column lines
            ' up. Each line holds the address with " :", the bytes, the mnemonic, the operand, and
            ' "; " followed by the comment column.
            If NITEM.SubItems(1).Text.Length >= 8 Then
                TA = NITEM.SubItems(1).Text & vbTab
            Else
                TA = NITEM.SubItems(1).Text & vbTab & vbTab
            End If
            TN = NITEM.SubItems(2).Text & vbTab
            TC = NITEM.SubItems(3).Text & vbTab
            TY = "; " & NITEM.SubItems(4).Text & vbCrLf
            CPYD = CPYD & AD & TA & TN & TC & TY

            ' Copying stops early at the last row, so fewer than 行数 lines may be copied.
            If (list.Items.Count - 2) < NO Then Exit For
            list.Items(NO + 1).Selected = True
            list.Select()
        Next
        Clipboard.SetText(CPYD)
        CPYD = ""

        ' ZZS holds the index saved before the loop, so the starting row is selected again.
        list.Items(ZZS).Selected = True
        list.Select()
    End Sub
#End Region

End Class
