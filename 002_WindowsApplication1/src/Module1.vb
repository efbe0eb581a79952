Module Module1

    ''' <summary>
    ''' Shows in ニーモニック詳細 what the opcode table (code65816, OPC_SMC) holds for the opcode of
    ''' the selected row: mnemonic, text before and after the operand, length and flag.
    ''' </summary>
    Sub オペコード詳細()

        Dim List As ListView = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If List.Items.Count = 0 Then Exit Sub

        Dim CheckItem As ListViewItem = List.SelectedItems(0)
        Dim CODE As String = CheckItem.SubItems(1).Text
        Dim OPCODE As Integer = Convert.ToInt32(CODE.Substring(0, 2), 16)

        Dim MSG As String = "■" & CheckItem.SubItems(2).Text & " " & CheckItem.SubItems(3).Text & vbCrLf
        MSG &= vbCrLf
        MSG &= "オペコード：" & CODE.Substring(0, 2) & vbCrLf
        MSG &= "ニーモニック：" & Form1.OPC_SMC(OPCODE, 0) & vbCrLf
        MSG &= "オペランド前：" & Form1.OPC_SMC(OPCODE, 1) & vbCrLf
        MSG &= "オペランド後：" & Form1.OPC_SMC(OPCODE, 2) & vbCrLf
        MSG &= "バイト数：" & Form1.OPC_SMC(OPCODE, 3) & vbCrLf
        MSG &= "フラグ：" & Form1.OPC_SMC(OPCODE, 4) & vbCrLf

        ニーモニック詳細.Txt_ニーモニック詳細.Text = MSG
        ニーモニック詳細.Text = "ニーモニック詳細 (CODE/RAND：" & CODE & ")"
        ニーモニック詳細.Btn_閉じる.Focus()
        ニーモニック詳細.Show()

    End Sub

End Module
