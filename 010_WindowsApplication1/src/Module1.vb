''' <summary>
''' The HuC6280 opcode details for ニーモニック詳細: the pce_6280op entry of the selected row's opcode.
''' </summary>
Module Module1

    ''' <summary>
    ''' Shows the selected row, then its opcode's entry from pce_6280op. A DB row matches no entry,
    ''' because the mnemonic must match as well as the opcode byte.
    ''' </summary>
    Sub オペコード詳細()

        Dim List As ListView = Form1.リスト(Form1.TabControl1.SelectedIndex)
        If List.Items.Count = 0 Then Exit Sub

        Dim CheckItem As ListViewItem = List.SelectedItems(0)
        Dim CODE As String = CheckItem.SubItems(1).Text
        Dim MSG As String = CheckItem.Text & " :  " & CODE & "  " & CheckItem.SubItems(2).Text & " " & CheckItem.SubItems(3).Text & vbCrLf & vbCrLf

        Dim sr As New IO.StringReader(My.Resources.pce_6280op)
        Dim head() As String = sr.ReadLine().Split(","c)
        Dim Buf As String = sr.ReadLine()
        Do While Not IsNothing(Buf)
            Dim s() As String = Buf.Split(","c)
            If s(0) = CODE.Substring(0, 2) AndAlso s(7) = CheckItem.SubItems(2).Text.ToUpper Then
                For i As Integer = 0 To 9
                    If s(i) <> "" Then MSG = MSG & head(i) & " : " & s(i) & vbCrLf
                Next
                MSG = MSG & String.Join(" ", head, 10, 8) & " : " & String.Join(" ", s, 10, 8) & vbCrLf
                MSG = MSG & head(18) & " : " & s(18) & vbCrLf
            End If
            Buf = sr.ReadLine()
        Loop
        sr.Close()

        ニーモニック詳細.Txt_ニーモニック詳細.Text = MSG
        ニーモニック詳細.Text = "ニーモニック詳細 (CODE：" & CODE & ")"
        ニーモニック詳細.Show()

    End Sub

End Module
