Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form

#Region "データに対するインダイレクトインデックスY"
    ''' <summary>
    ''' Follows a zero-page style pointer: reads the low byte at アドレス_HEX and the high byte at the
    ''' next address, joins them high-then-low into a four-digit address, adds the Y register, and
    ''' then carries out the operation chosen by コンボボックスNo on that final address before writing one
    ''' log row.
    ''' </summary>
    Sub インダイレクトY_70(ByVal コンボボックスNo As String, ByVal アドレス_HEX As String, _
                           ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)

        カラー = False
        ' Both flags are reset per call: カラー is only raised by ROM空間_データ転送禁止 and PPU2002 only by
        ' ステータス, so stale values from an earlier step would otherwise colour or suppress this one.
        PPU2002 = False


        Dim データ上位_HEX, 上位_HEX As String
        Dim データ下位_HEX As String
        Dim アドレス全体_HEX As String
        Dim アドレス全体_INT As Integer

        Dim 値_hex As String
        Dim M_MAPdata10 As String



        データ上位_HEX = メモリリード(計算HEXプラス(アドレス_HEX, "1", "0", 1))
        データ下位_HEX = メモリリード(アドレス_HEX)
        上位_HEX = データ上位_HEX & データ下位_HEX 'メモリのインダイレクトのアドレス
        アドレス全体_HEX = 計算HEXプラス(上位_HEX, TextBox_Y_reg.Text, "0", 2) '4 ←ポイントアドレスにY_REGを加算
        アドレス全体_INT = 変換16_10進(アドレス全体_HEX)


        '図の計算 10進
        M_MAPdata10 = Form1.M_MAP(アドレス全体_INT) '←画像の番号
        '画像15_16進
        値_hex = Hex(M_MAPdata10).PadLeft(2, "0"c)

        ' At or above アドレス上限設定 (&H6000) the byte comes straight from Form1.M_MAP and the operation
        ' is computed here; below it the work goes through the memory-input controls instead. Hex
        ' turns the decimal string from M_MAP into hex, and PadLeft keeps two digits, so "10"
        ' becomes "0A".
        If アドレス全体_INT >= アドレス上限設定 Then

            ' コンボボックスNo arrives as a string, so CDbl converts it before each comparison. Any
            ' number other than 2, 6, 13, 14, 16, 17, 18 or 25 sets neither ログ行数 nor ROG_NEM2
            ' here, yet デバッグログ still runs with whatever they already held.
            If CDbl(コンボボックスNo) = 2 Then 'LDA
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = 値_hex
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & 値_hex & " -> A"

            ElseIf CDbl(コンボボックスNo) = 6 Then 'SDA  $77 = $A1  ;= $73   右クリックの「挿入/編集」
                ' A store into this range is never written; the warning routine logs the attempt
                ' and marks the row for colouring.
                ROM空間_データ転送禁止(アドレス全体_HEX, TextBox_A_reg.Text)

            ElseIf CDbl(コンボボックスNo) = 13 Then 'ADC
                Dim ADC As String = 計算ADC(TextBox_A_reg.Text, 値_hex, CBox_C_flag.SelectedIndex, False, True, False, True)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = ADC
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & ADC & " -> A"

            ElseIf CDbl(コンボボックスNo) = 14 Then 'SBC
                Dim SBC As String = 計算SBC(TextBox_A_reg.Text, 値_hex, CBox_C_flag.SelectedIndex, False, True, False, True)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = SBC
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & SBC & " -> A"

            ElseIf CDbl(コンボボックスNo) = 16 Then 'AND
                Dim ANDX As String = 計算AND(TextBox_A_reg.Text, 値_hex, False, False)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = ANDX
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & ANDX & " -> A"

            ElseIf CDbl(コンボボックスNo) = 17 Then 'ORA
                Dim ORAX As String = 計算ORA(TextBox_A_reg.Text, 値_hex, False, False)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = ORAX
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & ORAX & " -> A"

            ElseIf CDbl(コンボボックスNo) = 18 Then 'EOR
                Dim EORX As String = 計算EOR(TextBox_A_reg.Text, 値_hex, False, False)
                TextBox_A_reg.Text = ""
                TextBox_A_reg.Text = EORX
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & EORX & " -> A"

            ElseIf CDbl(コンボボックスNo) = 25 Then  'CMP
                計算_CMPXY(TextBox_A_reg.Text, 値_hex)
                ログ行数 = 1
                ' The log shows the N, Z and C combo-box indexes as they stand after 計算_CMPXY
                ' returns.
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex
            End If

        Else
            ' Selecting the mnemonic and address and then clicking the input button runs that
            ' button's click handler synchronously, so the A register text read by the log lines
            ' below already holds the result.
            ComboBox_メモリ_ニーモック.SelectedIndex = コンボボックスNo
            TextBox_adrres1.Text = アドレス全体_HEX
            Button_データ入力.PerformClick()

            ' PPU2002 can only become True when this menu item is checked and the final address is
            ' exactly $2002; リラティブ_80 then refuses the next branch.
            If ToolStripMenuItem_PPU2002.Checked = True Then
                ステータス(アドレス全体_INT)
            End If

            If CDbl(コンボボックスNo) = 2 Then 'LDA
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & TextBox_A_reg.Text & " -> A"

            ElseIf CDbl(コンボボックスNo) = 6 Then 'SDA  $77 = $A1  ;= $73   右クリックの「挿入/編集」
                IO2000_4000(アドレス全体_HEX, TextBox_A_reg.Text)
                ' When IO_CNT is True no log text is prepared here, although デバッグログ below is still
                ' called.
                If IO_CNT = False Then
                    ログ行数 = 1
                    ROG_NEM2(0) = "$" & TextBox_A_reg.Text & " -> $" & アドレス全体_HEX
                End If

            ElseIf CDbl(コンボボックスNo) = 13 Then 'ADC
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & TextBox_A_reg.Text & " -> A"

            ElseIf CDbl(コンボボックスNo) = 14 Then 'SBC
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & TextBox_A_reg.Text & " -> A"

            ElseIf CDbl(コンボボックスNo) = 16 Then 'AND
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & TextBox_A_reg.Text & " -> A"

            ElseIf CDbl(コンボボックスNo) = 17 Then 'ORA
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & TextBox_A_reg.Text & " -> A"

            ElseIf CDbl(コンボボックスNo) = 18 Then 'EOR
                ログ行数 = 1
                ROG_NEM2(0) = "$" & アドレス全体_HEX & ":" & "$" & TextBox_A_reg.Text & " -> A"

            ElseIf CDbl(コンボボックスNo) = 25 Then  'CMP
                ログ行数 = 1
                ROG_NEM2(0) = "N=" & CBox_N_flag.SelectedIndex & " Z=" & CBox_Z_flag.SelectedIndex & " C=" & CBox_C_flag.SelectedIndex
            End If
        End If

        デバッグログ(ROG_ADDR, ROG_NEM1)
        ' Only the newest log row is coloured, across subitems 0 to 7, so that row must hold at
        ' least eight subitems. UseItemStyleForSubItems has to be False first or the per-subitem
        ' BackColor is ignored.
        If カラー = True Then
            With ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1)
                .UseItemStyleForSubItems = False
                For COO = 0 To 7
                    ListView_デバッグログ.Items(ListView_デバッグログ.Items.Count - 1).SubItems(COO).BackColor = Color.PapayaWhip
                Next COO
            End With
        End If
    End Sub
#End Region

#Region "IO空間_データ転送禁止_16行目"
    ''' <summary>
    ''' Besides the warning box, the refused transfer is still logged, and メインエラー and カラー are raised
    ''' so the caller and the log colouring can react.
    ''' </summary>
    Sub ROM空間_データ転送禁止(ByVal アドレス_HEX As String, ByVal データ_HEX As String)
        MsgBox("データを転送することはできません。" & vbCrLf & _
                "右クリックの「挿入/編集」で編集して下さい。" & vbCrLf & _
               "アドレス：" & "$" & アドレス_HEX & " ← データ： " & "$" & データ_HEX, MsgBoxStyle.Exclamation, "転送エラー")
        ログ行数 = 1
        ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
        メインエラー = True
        カラー = True
    End Sub
#End Region

#Region "ステータスレジスタ_θ"
    ''' <summary>
    ''' Only ever sets PPU2002 to True; clearing it is left to the callers that reset it at their
    ''' start.
    ''' </summary>
    Sub ステータス(ByVal アドレス_INT As Integer)

        If アドレス_INT = &H2002 Then
            PPU2002 = True
        End If
    End Sub
#End Region

#Region "リラティブ"
    Private Function リラティブ_80(ByVal コンボボックス名 As String, _
                                   ByVal フラグ値_HEX As String, _
                                   ByVal ROG_ADDR As String, _
                                   ByVal ログ_NEM1 As String, _
                                   ByVal ログ_NEM2 As String)
        ' The name is parsed as a decimal index into the eight-entry flag array below, ordered N,
        ' V, R, B, D, I, Z, C, so "6" selects Z; a value outside 0 to 7 throws.
        Dim コンボボックス As Integer = Convert.ToInt32(コンボボックス名)
        ' Despite the _HEX suffix this overload parses decimal text; the result is compared with a
        ' flag box's SelectedIndex.
        Dim フラグ値 As Integer = Convert.ToInt32(フラグ値_HEX)
        Dim フラグ() As ComboBox = {CBox_N_flag, CBox_V_flag, CBox_R_flag, _
                                    CBox_B_flag, CBox_D_flag, CBox_I_flag, _
                                    CBox_Z_flag, CBox_C_flag}
        Dim フラグ名 As String() = {"N", "V", "R", "B", "D", "I", "Z", "C"}

        Dim ジャンプする As Boolean
        ' The branch is taken when the chosen flag box's index equals the wanted value; with "6"
        ' and "1", a Z box at index 1 gives True.
        If フラグ(コンボボックス).SelectedIndex = フラグ値 Then
            ジャンプする = True
        Else
            ジャンプする = False
        End If

        ' While PPU2002 is set the branch is forced off, nothing is logged, and the skip button is
        ' clicked instead.
        If PPU2002 = False Then
            ログ行数 = 1
            ROG_NEM2(0) = フラグ名(コンボボックス) & "=" & フラグ値 & " " & "-> JMP" & " " & ログ_NEM2
            デバッグログ(ROG_ADDR, ログ_NEM1)
        Else
            ジャンプする = False
            Button_スキップ.PerformClick()
        End If

        Return ジャンプする

    End Function
#End Region

#Region "プッシュ$90"
    'ポイント関数使わない
    Sub プッシュ_90(ByVal レジスタ名 As String, ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String)
        ' Any register name other than "P" is handled as A. The log text is built before the stack
        ' button is clicked, so it records the stack pointer and data boxes as they were before
        ' the push.
        If レジスタ名 = "P" Then
            ComboBox_スタック.SelectedIndex = 1
            ログ行数 = 1
            ROG_NEM2(0) = "P($" & TextBox_STACK_DATA.Text & ") -> S($01" & TextBox_STACK.Text & ")"
        Else
            ComboBox_スタック.SelectedIndex = 0
            ログ行数 = 1
            ROG_NEM2(0) = "A($" & TextBox_STACK_DATA.Text & ") -> S($01" & TextBox_STACK.Text & ")"
        End If
        Button_スタック入力.PerformClick()
        デバッグログ(ROG_ADDR, ROG_NEM1)
    End Sub
#End Region

#Region "プル$68"
    Sub プル_90(ByVal レジスタ名 As String, ByVal ログ_ADDR As String, ByVal ログ_NEM1 As String)
        ' Resetting to 0 before the real index makes the later assignment a genuine change, so
        ' SelectedIndexChanged is raised even if 7 or 6 was already selected.
        ComboBox_スタック.SelectedIndex = 0
        If レジスタ名 = "P" Then
            ComboBox_スタック.SelectedIndex = 7
            ログ行数 = 1
            ROG_NEM2(0) = "S($01" & TextBox_STACK.Text & "):$" & TextBox_STACK_DATA.Text & " -> P"
        Else
            ComboBox_スタック.SelectedIndex = 6
            ログ行数 = 1
            ROG_NEM2(0) = "S($01" & TextBox_STACK.Text & "):$" & TextBox_STACK_DATA.Text & " -> A"
        End If
        Button_スタック入力.PerformClick()
        デバッグログ(ログ_ADDR, ログ_NEM1)
    End Sub
#End Region

#Region "プッシュJSR $20"


    Sub プッシュJSR_90(ByVal アドレス_HEX As String, ByVal ジャンプ先_HEX As String, ByVal ROG_ADDR As String, _
                       ByVal ROG_NEM1 As String, ByVal ログ_NEM2 As String)
        ComboBox_スタック.SelectedIndex = 0

        ' The push is only performed and logged when リストアドレス移動 found or re-disassembled the
        ' target, reported through JSR_JMP; otherwise the stack stays untouched.
        ComboBox_スタック.SelectedIndex = 2
        リストアドレス移動(ジャンプ先_HEX, "")
        If JSR_JMP = True Then '計算が出来ているからOK
            Button_スタック入力.PerformClick()
            ログ行数 = 1
            ROG_NEM2(0) = ログ_NEM2
            デバッグログ(ROG_ADDR, ROG_NEM1)
        End If
    End Sub
#End Region

#Region "プッシュBRK$90"

    ''' <summary>
    ''' Same flow as the JSR push with stack index 3; 割込み is set to "BRK" before the click so the
    ''' stack input handling can read it.
    ''' </summary>
    Sub プッシュBRK_97(ByVal アドレス_HEX As String, ByVal ジャンプ先_HEX As String, _
                       ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String, ByVal ログ_NEM2 As String)

        PPU2002 = False
        ComboBox_スタック.SelectedIndex = 0
        ComboBox_スタック.SelectedIndex = 3
        リストアドレス移動(ジャンプ先_HEX, "")
        If JSR_JMP = True Then '計算が出来ているからOK
            割込み = "BRK"
            Button_スタック入力.PerformClick()
            ログ行数 = 1
            ROG_NEM2(0) = ログ_NEM2
            デバッグログ(ROG_ADDR, ROG_NEM1)
        End If
    End Sub
#End Region

#Region "プッシュNMI$90"
    ''' <summary>
    ''' Like the BRK push but with stack index 4 and 割込み "NMI"; PPU2002 is cleared first.
    ''' </summary>
    Sub プッシュNMI_98(ByVal アドレス_HEX As String, ByVal ジャンプ先_HEX As String, _
                       ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String, ByVal ログ_NEM2 As String)
        PPU2002 = False
        ComboBox_スタック.SelectedIndex = 0
        ComboBox_スタック.SelectedIndex = 4
        リストアドレス移動(ジャンプ先_HEX, "")
        If JSR_JMP = True Then '計算が出来ているからOK
            割込み = "NMI"
            Button_スタック入力.PerformClick()
            ログ行数 = 1
            ROG_NEM2(0) = ログ_NEM2
            デバッグログ(ROG_ADDR, ROG_NEM1)
        End If
    End Sub
#End Region

#Region "プッシュIRQ$90"
    ''' <summary>
    ''' Like the BRK push but with stack index 5 and 割込み "IRQ".
    ''' </summary>
    Sub プッシュIRQ_99(ByVal アドレス_HEX As String, ByVal ジャンプ先_HEX As String, _
                      ByVal ROG_ADDR As String, ByVal ROG_NEM1 As String, ByVal ログ_NEM2 As String)
        PPU2002 = False
        ComboBox_スタック.SelectedIndex = 0
        ComboBox_スタック.SelectedIndex = 5
        リストアドレス移動(ジャンプ先_HEX, "")
        If JSR_JMP = True Then '計算が出来ているからOK
            割込み = "IRQ"
            Button_スタック入力.PerformClick()
            ログ行数 = 1
            ROG_NEM2(0) = ログ_NEM2
            デバッグログ(ROG_ADDR, ROG_NEM1)
        End If
    End Sub
#End Region

#Region "再逆アセリストアドレス移動"
    Sub リストアドレス移動(ByVal アドレス_HEX As String, ByVal コメント As String)
        ' Form1.リスト holds one disassembly list per tab, and its index matches the tab index used
        ' below.
        Dim リスト() As ListView = Form1.リスト

        JSR_JMP = False
        For COO As Integer = 0 To リスト.Length - 1
            If リスト(COO).Items.Count <> 0 Then

                ' JSR_JMP is checked at the top of the next non-empty list, so the loop stops
                ' after the first list that contains the address.
                If JSR_JMP = True Then
                    Exit For
                End If

                ' Prefix search on item text only (not subitems), starting at row 0, so the first
                ' row whose address text begins with アドレス_HEX wins.
                Dim FoundItem As ListViewItem = リスト(COO).FindItemWithText(アドレス_HEX, False, 0, True)
                If FoundItem IsNot Nothing Then
                    JSR_JMP = True
                    Form1.TabControl1.SelectedIndex = COO
                    リスト(COO).Items(FoundItem.Index).Selected = True
                    リスト(COO).Select()

                    Dim ジャンプ行 As Integer = FoundItem.Index
                    リスト(COO).EnsureVisible(リスト(COO).Items.Count - 1) '最後の行に合わせる

                    ' Scrolling to the last row first makes the next EnsureVisible scroll upward.
                    ' With 100 rows: target 70 exceeds 59, so row 60 is shown; target 5 shows row
                    ' 0; target 30 shows row 20, placing the target about ten rows down.
                    If リスト(COO).Items.Count - 41 < ジャンプ行 Then
                        リスト(COO).EnsureVisible(Math.Max(0, リスト(COO).Items.Count - 40))
                    ElseIf ジャンプ行 < 10 Then
                        リスト(COO).EnsureVisible(0) '一番上に移動
                    Else
                        リスト(COO).EnsureVisible(ジャンプ行 - 10)
                    End If

                End If

            End If

        Next COO
        ' An address that no list contains falls back to re-disassembly, which may still set
        ' JSR_JMP to True.
        If JSR_JMP = False Then
            デバッグ_再逆アセ_設定(アドレス_HEX, コメント)
        End If
    End Sub
#End Region

#Region "デバッグ_再逆アセ_設定"
    ''' <summary>
    ''' The current tab is saved so it can be restored when no place for the jump target is found.
    ''' </summary>
    Sub デバッグ_再逆アセ_設定(ByVal ジャンプ_ADDR_HEX As String, ByVal コメント As String)
        Dim タブNo As Integer = Form1.TabControl1.SelectedIndex
        Dim リスト() As System.Windows.Forms.ListView = Form1.リスト

        Dim ジャンプ_ADDR_INT As Integer = 変換16_10進(ジャンプ_ADDR_HEX)
        Dim FIND_TABNO As Integer

        For COO As Integer = 0 To リスト.Length - 1 'アドレスを含むリスト
            ' Picks the list whose start-plus-length range holds the target; if none match
            ' FIND_TABNO keeps its default 0, and if several match the last one wins.
            If Form1.開始アドレス_リスト別(COO) <= ジャンプ_ADDR_INT AndAlso ジャンプ_ADDR_INT < Form1.開始アドレス_リスト別(COO) + Form1.レングス_リスト別(COO) Then FIND_TABNO = COO
        Next

        If リスト(FIND_TABNO).Items.Count = 0 Then
            MsgBox(コメント & "の「$" & ジャンプ_ADDR_HEX & "」が見つかりません。", MsgBoxStyle.Exclamation, "エラー")
            メインエラー = True
            Exit Sub
        ElseIf 2032 <= ジャンプ_ADDR_INT AndAlso ジャンプ_ADDR_INT <= 24575 Then 'SRAM
            MsgBox(コメント & "の「$" & ジャンプ_ADDR_HEX & "」が見つかりません。", MsgBoxStyle.Exclamation, "エラー")
            メインエラー = True
            Exit Sub
        ElseIf 57328 <= ジャンプ_ADDR_INT AndAlso ジャンプ_ADDR_INT <= 57343 Then 'モードレジスタ(ベクタの始まり)
            MsgBox(コメント & "の「$" & ジャンプ_ADDR_HEX & "」が見つかりません。", MsgBoxStyle.Exclamation, "エラー")
            メインエラー = True
            Exit Sub
        ElseIf 65520 <= ジャンプ_ADDR_INT Then 'ベクタ部分($FFF0-$FFFF)
            MsgBox(コメント & "の「$" & ジャンプ_ADDR_HEX & "」が見つかりません。", MsgBoxStyle.Exclamation, "エラー")
            メインエラー = True
            Exit Sub
        End If


        Dim 検索有無 As Boolean = False


        ' First assumes the target is the third byte of a three-byte row: if the row two bytes
        ' earlier exists and its byte text is 8 characters ("20 68 64"), it is re-disassembled
        ' from that row with offset 2.
        Dim JMP_DiASM_OK As Boolean = False
        検索有無 = ADDR検索有無(FIND_TABNO, ジャンプ_ADDR_INT - 2)

        If 検索有無 Then

            Dim リストアイテム As New ListViewItem
            Dim 逆アセ As String
            'ジャンプする場所が一致した場合


            リストアイテム = リスト(FIND_TABNO).SelectedItems(0)
            逆アセ = リストアイテム.SubItems(1).Text
            ' ニーモックのアドレスニーモックの2バイトのJSR $6468
            If 逆アセ.Length = 8 Then
                JMP_DiASM_OK = True
                JSR_JMP = True
                デバッグ再逆アセ(FIND_TABNO, 5, 2, ジャンプ_ADDR_INT)
                Exit Sub
            End If

        End If


        ' Otherwise assumes the target is the second byte of the row one byte earlier; any row
        ' length is accepted here.
        If JMP_DiASM_OK = False Then
            検索有無 = ADDR検索有無(FIND_TABNO, ジャンプ_ADDR_INT - 1)
            If 検索有無 = True Then
                JMP_DiASM_OK = True

                JSR_JMP = True
                デバッグ再逆アセ(FIND_TABNO, 5, 1, ジャンプ_ADDR_INT)
                Exit Sub
            End If
        End If

        ' Reached only when both attempts failed; the saved tab is reselected before the error is
        ' flagged.
        If 検索有無 = False OrElse JMP_DiASM_OK = False Then
            MsgBox(コメント & "の「$" & ジャンプ_ADDR_HEX & "」が見つかりません。", MsgBoxStyle.Exclamation, "エラー")
            Form1.TabControl1.SelectedIndex = タブNo
            メインエラー = True
        End If

    End Sub
#End Region

#Region "検索アドレスの有無_再逆アセ"
    ''' <summary>
    ''' Converts the address to four uppercase hex digits (2032 becomes "07F0") and, when found,
    ''' switches to that tab and selects the row, which the callers then read through
    ''' SelectedItems(0).
    ''' </summary>
    Function ADDR検索有無(ByVal タブNo As Integer, ByVal 検索アドレス_INT As Integer)
        Dim リスト() As System.Windows.Forms.ListView = Form1.リスト

        Dim 検索アドレス_HEX As String
        Dim FoundItem As System.Windows.Forms.ListViewItem = Nothing

        Dim 検索有り_無し As Boolean = False

        検索アドレス_HEX = Hex(検索アドレス_INT).PadLeft(4, "0"c)
        FoundItem = リスト(タブNo).FindItemWithText(検索アドレス_HEX, False, 0, True)

        If FoundItem IsNot Nothing Then
            検索有り_無し = True
            Form1.TabControl1.SelectedIndex = タブNo
            リスト(タブNo).Items(FoundItem.Index).Selected = True
            リスト(タブNo).Select()
        End If

        Return 検索有り_無し
    End Function
#End Region

#Region "デバッグ再逆アセ"
    ''' <summary>
    ''' Expects the row to start from to be selected in the given list; that selection is where the
    ''' re-disassembly begins.
    ''' </summary>
    Sub デバッグ再逆アセ(ByVal タブNo As Integer, ByVal 逆アセ行数 As Integer, _
                         ByVal オフセット As Integer, ByVal ジャンプ_ADDR_INT As Integer)

        Dim リスト() As System.Windows.Forms.ListView = Form1.リスト

        Dim 逆アセブンル_HEX As String = リスト(タブNo).SelectedItems(0).SubItems(1).Text

        Dim 選択Index As Integer
        Dim 部分表示最後 As Integer

        選択Index = リスト(タブNo).SelectedItems(0).Index

        部分表示最後 = 選択Index + (逆アセ行数 - 1)
        リスト(タブNo).Items(部分表示最後).Selected = True
        リスト(タブNo).Select()

        Dim リストアイテム As System.Windows.Forms.ListViewItem
        Dim アドレス_HEX, 逆アセンブラ As String
        Dim バイト数 As Integer = 0

        Dim ADDR_HEX As Integer


        リストアイテム = New System.Windows.Forms.ListViewItem

        リストアイテム = リスト(タブNo).SelectedItems(0)
        アドレス_HEX = リストアイテム.Text '4b52
        逆アセンブラ = リストアイテム.SubItems(1).Text
        ' Byte text is two hex digits per byte joined by spaces, so length 3n-1 means n bytes and
        ' バイト数 is n-1, the offset of the row's last byte.
        If 逆アセンブラ.Length = 2 Then
            バイト数 = 0
        ElseIf 逆アセンブラ.Length = 5 Then
            バイト数 = 1
        ElseIf 逆アセンブラ.Length = 8 Then
            バイト数 = 2
        ElseIf 逆アセンブラ.Length = 11 Then
            バイト数 = 3
        ElseIf 逆アセンブラ.Length = 14 Then
            バイト数 = 4
        End If
        ' For row "6000" with "20 68 64", バイト数 is 2 and the end address is &H6002.
        ADDR_HEX = Convert.ToInt32(アドレス_HEX, 16) + バイト数

        リスト(タブNo).Items(選択Index).Selected = True
        リスト(タブNo).Select()
        ' Form1 reads the start (jump target), end and row count from these shared fields, so they
        ' must be set before 逆アセ再部分表示 is called.
        Form1.S_BADD_I = ジャンプ_ADDR_INT
        Form1.E_BADD_I = ADDR_HEX
        Form1.行数 = 逆アセ行数 '部分表示時 部分の行数


        Form1.逆アセ再部分表示(オフセット, "Debug")

        ' After re-disassembly the row offset lines below the original selection is selected,
        ' which should now begin at the jump target.
        If オフセット = 2 Then
            下行選択(リスト(タブNo), 選択Index + 2)
        ElseIf オフセット = 1 Then
            下行選択(リスト(タブNo), 選択Index + 1)
        End If
    End Sub
#End Region

End Class
