''' <summary>
''' Looks up the opcode of the selected listing row in the NES_6502OP CSV resource. It shows that
''' opcode's mnemonic, operation, flags and addressing mode in the ニーモニック詳細 window, or a fallback
''' text when no line matches.
''' </summary>
Module Module1

    ''' <summary>
    ''' Shows the NES_6502OP entry of the selected row's opcode (sub-item 1, first byte) in
    ''' ニーモニック詳細: mnemonic and operand form, operation, flags and addressing mode.
    ''' </summary>
    Sub オペコード詳細()

        Dim List As ListView = Form1.リスト(Form1.TabControl1.SelectedIndex)

        If List.SelectedItems.Count = 0 Then Exit Sub

        ' The first two characters of the bytes column are the opcode, so "A9 00" gives "A9".
        Dim CODE As String = List.SelectedItems(0).SubItems(1).Text.Substring(0, 2)
        Dim MSG As String = "■DB $" & CODE & vbCrLf & "未定義のオペコードです。"
        Dim linedata() As String

        Dim sr As New System.IO.StringReader(My.Resources.NES_6502OP)
        Dim strLine As String = sr.ReadLine()

        '1行目は見出し
        strLine = sr.ReadLine()
        Do While IsNothing(strLine) = False
            linedata = strLine.Split(",")
            ' Padding lets a one-digit code in the resource, such as "A", match "0A"; the
            ' comparison is case-sensitive.
            If linedata(0).PadLeft(2, "0") = CODE Then
                MSG = "■" & linedata(3) & " " & linedata(4) & vbCrLf
                MSG &= linedata(5) & vbCrLf
                MSG &= vbCrLf
                MSG &= "■フラグレジスタ" & vbCrLf
                MSG &= "N：V：R：B：D：I：Z：C：" & vbCrLf
                ' Columns 6 to 13 fill the eight flag slots in the header order N V R B D I Z C.
                For i As Integer = 6 To 13
                    MSG &= linedata(i) & "："
                Next
                MSG &= vbCrLf & vbCrLf
                MSG &= "■アドレッシングモード" & vbCrLf
                MSG &= linedata(14)
                Exit Do
            End If
            strLine = sr.ReadLine()
        Loop
        sr.Close()

        ニーモニック詳細.Txt_ニーモニック詳細.Text = MSG
        ニーモニック詳細.Text = "ニーモニック詳細 (CODE：" & CODE & ")"
        ニーモニック詳細.Btn_閉じる.Focus()
        ニーモニック詳細.Show()

    End Sub

End Module
