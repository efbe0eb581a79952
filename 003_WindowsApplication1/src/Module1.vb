Module Module1

    'オペコード詳細()
    ''' <summary>
    ''' Shows the snes_spc700op entry of the selected row's opcode (its first byte) in the
    ''' instruction-details window: the row's mnemonic, the entry's 内容, flags, length and cycles.
    ''' </summary>
    Sub オペコード詳細()

        'ヘッダが一件も無い時は処理を中止
        If Form1.リスト(Form1.TabControl1.SelectedIndex).Items.Count = 0 Then Exit Sub

        Dim CheckItem As ListViewItem = Form1.リスト(Form1.TabControl1.SelectedIndex).SelectedItems.Item(0)
        Dim CODE As String = CheckItem.SubItems.Item(1).Text
        Dim MSG As String = ""
        Dim op() As String

        ' The text has the 参考資料 layout: a header line, then OC, OR1, OR2, mnem1, mnem2, 内容,
        ' N V P B H I Z C, Byte, Cyc and Sort.
        Dim sr As New System.IO.StringReader(My.Resources.snes_spc700op)
        Dim lt As String = sr.ReadLine
        lt = sr.ReadLine
        Do While Not IsNothing(lt)
            op = lt.Split(",")
            If op(0) = CODE.Substring(0, 2) Then
                MSG = "■" & CheckItem.SubItems.Item(2).Text & " " & CheckItem.SubItems.Item(3).Text & vbCrLf
                MSG &= op(5) & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "N：V：P：B：H：I：Z：C：" & vbCrLf
                MSG &= String.Join("：", op, 6, 8) & "：" & vbCrLf
                MSG &= "(*：結果により変化、0：クリア、1：セット、.：変化なし)" & vbCrLf
                MSG &= vbCrLf
                MSG &= "■" & op(3) & " " & op(4) & vbCrLf
                MSG &= op(14) & "バイト、" & op(15) & "サイクル" & vbCrLf
            End If
            lt = sr.ReadLine
        Loop
        sr.Close()

        'フォーム請求
        ニーモニック詳細.Txt_ニーモニック詳細.Text = MSG
        ニーモニック詳細.Text = "ニーモニック詳細 (CODE/RAND：" & CODE & ")"
        ニーモニック詳細.Btn_閉じる.Focus()
        ニーモニック詳細.Show()

    End Sub

End Module
