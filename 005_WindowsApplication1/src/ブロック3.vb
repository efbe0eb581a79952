''' <summary>
''' Shows a table of entries held in Form1's parallel arrays and can save that table as text. On
''' load, a cold start number is read from Form1.ArData and shown in a label. Entries on side 1-A
''' whose load number does not exceed it are highlighted. The save handler reads rows back from the
''' ListView rather than from Form1, so it writes exactly what the load handler displayed.
''' </summary>
Public Class ブロック3

    Private Sub ブロック3_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.ListView_ブロック3.Items.Clear()

        Dim SIDE_MAX As Integer
        Dim COLD_NO As Integer     '冷起動コード
        If Form1.FDS_TYPE Then
            ' The cold start number sits at ArData index 41 when FDS_TYPE is true and at index 26
            ' otherwise.
            COLD_NO = Form1.ArData(41)
        Else
            COLD_NO = Form1.ArData(26)
        End If

        Label_COLDSTART.Text = "COLD START : 1-A L_No.00 - " & Hex(COLD_NO).PadLeft(2, "0"c)

        SIDE_MAX = Form1.SIDE.Length     '面の数が入っている

        '1面目～最後から一つ手前（=最後から2番目）まで処理
        For i As Integer = 1 To SIDE_MAX - 2
            ' These arrays hold hex text, and Convert.ToInt32 with base 16 throws on non-hex
            ' input.
            Dim r As Integer = Convert.ToInt32(Form1.L_NO(i), 16)    'ロードナンバー
            Dim ld As Integer = Convert.ToInt32(Form1.LOAD_ADD(i), 16)    'ロードアドレス
            Dim l As Integer = Convert.ToInt32(Form1.LEN_DATA(i), 16)     '容量
            ' Example: load address 6000 and length 2000 give 7FFF.
            Dim LOAD_END As String = Hex(ld + l - 1).PadLeft(4, "0"c)     '終了アドレス = ロードアドレス +容量 - 1        

            Dim it As New System.Windows.Forms.ListViewItem(New String() {Form1.SIDE(i), Form1.NO(i), Form1.L_NO(i), _
                                                                      Form1.F_NAME(i), Form1.LOAD_ADD(i) & " - " & LOAD_END, Form1.LEN_DATA(i), Form1.TYPE_DATA(i)})
            ' Rows are added in order, so the row for index i is Items(i - 1).
            Me.ListView_ブロック3.Items.Add(it)

            If Form1.SIDE(i) = "1-A" AndAlso r <= COLD_NO Then              '１面目の時 (ロードナンバー <= 冷起動コード値）
                ' Per-column BackColor shows only with UseItemStyleForSubItems off; the L_No
                ' column gets PapayaWhip, and PRG or RAM rows get PowderBlue in the other six
                ' columns.
                Me.ListView_ブロック3.Items(i - 1).UseItemStyleForSubItems = False
                If Form1.TYPE_DATA(i) = "PRG" OrElse Form1.TYPE_DATA(i) = "RAM" Then
                    For k As Integer = 0 To 6
                        If k = 2 Then
                            Me.ListView_ブロック3.Items(i - 1).SubItems(k).BackColor = Color.PapayaWhip
                        Else
                            Me.ListView_ブロック3.Items(i - 1).SubItems(k).BackColor = Color.PowderBlue
                        End If
                    Next
                Else
                    Me.ListView_ブロック3.Items(i - 1).SubItems(2).BackColor = Color.PapayaWhip
                End If
            Else                '２面目以降     
                ' Other rows are coloured as a whole.
                Me.ListView_ブロック3.Items(i - 1).UseItemStyleForSubItems = True
                If Form1.TYPE_DATA(i) = "PRG" OrElse Form1.TYPE_DATA(i) = "RAM" Then
                    Me.ListView_ブロック3.Items(i - 1).BackColor = Color.PowderBlue
                Else
                    Me.ListView_ブロック3.Items(i - 1).BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Window)
                End If
            End If
        Next 'i
    End Sub

    Private Sub ToolStripMenuItem_テキスト形式保存_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem_テキスト形式保存.Click
        Me.SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
        Me.SaveFileDialog1.AddExtension = True
        Me.SaveFileDialog1.FileName = "[ブロック03情報] " & System.IO.Path.GetFileNameWithoutExtension(Form1.FileName_TEXT(0))
        Me.SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

            ' Code page 932 is Shift_JIS, and False overwrites an existing file.
            Dim stw As New System.IO.StreamWriter(SaveFileDialog1.FileName, False, System.Text.Encoding.GetEncoding(932))

            stw.WriteLine("================== ブロックコード$03 情報 ==================" & vbTab)
            stw.WriteLine("")

            Dim S_SIDE, S_No, S_L_No, S_NAME, S_L_ADD, S_SIZE, S_TYPE As String
            S_SIDE = "SIDE" & vbTab
            S_No = "No" & vbTab
            S_L_No = "L_No" & vbTab
            ' The header puts two tabs after NAME, while each row puts one.
            S_NAME = "NAME" & vbTab & vbTab
            S_L_ADD = "L_ADD" & vbTab
            S_SIZE = "SIZE" & vbTab
            S_TYPE = "TYPE"
            stw.WriteLine(S_SIDE & S_No & S_L_No & S_NAME & S_L_ADD & S_SIZE & S_TYPE)


            For Each it As ListViewItem In Me.ListView_ブロック3.Items
                S_SIDE = it.SubItems(0).Text & vbTab
                S_No = it.SubItems(1).Text & vbTab
                S_L_No = it.SubItems(2).Text & vbTab
                S_NAME = it.SubItems(3).Text & vbTab
                S_L_ADD = it.SubItems(4).Text & vbTab
                S_SIZE = it.SubItems(5).Text & vbTab
                S_TYPE = it.SubItems(6).Text

                stw.WriteLine(S_SIDE & S_No & S_L_No & S_NAME & S_L_ADD & S_SIZE & S_TYPE)
            Next it

            ' Closing flushes the buffered text to the file.
            stw.Close()

        End If
    End Sub
End Class
