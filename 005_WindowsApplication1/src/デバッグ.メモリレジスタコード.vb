Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills MR_CODE, the table ステップ dispatches on, for every documented 6502 opcode. Column 0
    ''' is the handler group, columns 1 and 2 its arguments (see ステップ). Rows left empty (NOP, DB)
    ''' are only logged.
    ''' </summary>
    Public Sub メモリレジスタコード()
        'フラグ セット/クリア  列1:N V R B D I Z C の番号  列2:値
        MR(&H18, "10", "7", "0") 'CLC
        MR(&H38, "10", "7", "1") 'SEC
        MR(&H58, "10", "5", "0") 'CLI
        MR(&H78, "10", "5", "1") 'SEI
        MR(&HB8, "10", "1", "0") 'CLV
        MR(&HD8, "10", "4", "0") 'CLD
        MR(&HF8, "10", "4", "1") 'SED

        'レジスタ  列1:ComboBox_A/X/Y の番号
        MR(&HAA, "20", "1", "A") 'TAX
        MR(&HA8, "20", "2", "A") 'TAY
        MR(&HA, "20", "3", "A")  'ASL A
        MR(&H4A, "20", "4", "A") 'LSR A
        MR(&H2A, "20", "5", "A") 'ROL A
        MR(&H6A, "20", "6", "A") 'ROR A
        MR(&HE8, "20", "1", "X") 'INX
        MR(&HCA, "20", "2", "X") 'DEX
        MR(&H8A, "20", "3", "X") 'TXA
        MR(&H9A, "20", "4", "X") 'TXS
        MR(&HC8, "20", "1", "Y") 'INY
        MR(&H88, "20", "2", "Y") 'DEY
        MR(&H98, "20", "3", "Y") 'TYA
        MR(&HBA, "20", "0", "S->X") 'TSX

        'イミディエイト
        MR(&H9, "30", "", "OR")
        MR(&H29, "30", "", "AND")
        MR(&H49, "30", "", "XOR")
        MR(&H69, "30", "", "ADC")
        MR(&HE9, "30", "", "SBC")
        MR(&HC9, "31", "", "A") 'CMP
        MR(&HE0, "31", "", "X") 'CPX
        MR(&HC0, "31", "", "Y") 'CPY
        MR(&HA9, "32", "", "A") 'LDA
        MR(&HA2, "32", "", "X") 'LDX
        MR(&HA0, "32", "", "Y") 'LDY

        'ゼロページ(40) / アブソリュート(41)  列1:ComboBox_メモリ_ニーモック の番号
        Dim ZP() As Integer = {&HA5, &HA6, &HA4, &H85, &H86, &H84, &HE6, &HC6, &H65, &HE5, &H25, &H5, &H45, &H6, &H46, &H26, &H66, &HC5, &HE4, &HC4, &H24}
        Dim ABS() As Integer = {&HAD, &HAE, &HAC, &H8D, &H8E, &H8C, &HEE, &HCE, &H6D, &HED, &H2D, &HD, &H4D, &HE, &H4E, &H2E, &H6E, &HCD, &HEC, &HCC, &H2C}
        Dim NEM() As String = {"2", "3", "4", "6", "7", "8", "10", "11", "13", "14", "16", "17", "18", "20", "21", "22", "23", "25", "26", "27", "28"}
        For i As Integer = 0 To NEM.Length - 1
            MR(ZP(i), "40", NEM(i), "")
            MR(ABS(i), "41", NEM(i), "")
        Next

        'ゼロページ,X/Y(50) / アブソリュート,X/Y(51)
        MR(&HB5, "50", "2", "X") : MR(&HB6, "50", "3", "Y") : MR(&HB4, "50", "4", "X")
        MR(&H95, "50", "6", "X") : MR(&H96, "50", "7", "Y") : MR(&H94, "50", "8", "X")
        MR(&HF6, "50", "10", "X") : MR(&HD6, "50", "11", "X")
        MR(&H75, "50", "13", "X") : MR(&HF5, "50", "14", "X")
        MR(&H35, "50", "16", "X") : MR(&H15, "50", "17", "X") : MR(&H55, "50", "18", "X")
        MR(&H16, "50", "20", "X") : MR(&H56, "50", "21", "X") : MR(&H36, "50", "22", "X") : MR(&H76, "50", "23", "X")
        MR(&HD5, "50", "25", "X")
        MR(&HBD, "51", "2", "X") : MR(&HB9, "51", "2", "Y") : MR(&HBE, "51", "3", "Y") : MR(&HBC, "51", "4", "X")
        MR(&H9D, "51", "6", "X") : MR(&H99, "51", "6", "Y")
        MR(&HFE, "51", "10", "X") : MR(&HDE, "51", "11", "X")
        MR(&H7D, "51", "13", "X") : MR(&H79, "51", "13", "Y") : MR(&HFD, "51", "14", "X") : MR(&HF9, "51", "14", "Y")
        MR(&H3D, "51", "16", "X") : MR(&H39, "51", "16", "Y") : MR(&H1D, "51", "17", "X") : MR(&H19, "51", "17", "Y")
        MR(&H5D, "51", "18", "X") : MR(&H59, "51", "18", "Y")
        MR(&H1E, "51", "20", "X") : MR(&H5E, "51", "21", "X") : MR(&H3E, "51", "22", "X") : MR(&H7E, "51", "23", "X")
        MR(&HDD, "51", "25", "X") : MR(&HD9, "51", "25", "Y")

        '(ゼロページ,X)(60) / (ゼロページ),Y(70)
        Dim INX() As Integer = {&HA1, &H81, &H61, &HE1, &H21, &H1, &H41, &HC1}
        Dim INY() As Integer = {&HB1, &H91, &H71, &HF1, &H31, &H11, &H51, &HD1}
        Dim NEM2() As String = {"2", "6", "13", "14", "16", "17", "18", "25"}
        For i As Integer = 0 To NEM2.Length - 1
            MR(INX(i), "60", NEM2(i), "")
            MR(INY(i), "70", NEM2(i), "")
        Next

        '分岐  列1:フラグ番号  列2:分岐する値
        MR(&H10, "80", "0", "0") 'BPL
        MR(&H30, "80", "0", "1") 'BMI
        MR(&H50, "80", "1", "0") 'BVC
        MR(&H70, "80", "1", "1") 'BVS
        MR(&H90, "80", "7", "0") 'BCC
        MR(&HB0, "80", "7", "1") 'BCS
        MR(&HD0, "80", "6", "0") 'BNE
        MR(&HF0, "80", "6", "1") 'BEQ

        'スタック・ジャンプ
        MR(&H48, "90", "", "A") 'PHA
        MR(&H8, "90", "", "P")  'PHP
        MR(&H68, "92", "", "A") 'PLA
        MR(&H28, "92", "", "P") 'PLP
        MR(&H20, "91", "", "")  'JSR
        MR(&H60, "93", "", "")  'RTS
        MR(&H6C, "94", "", "")  'JMP ($nnnn)
        MR(&H4C, "95", "", "")  'JMP $nnnn
        MR(&H40, "96", "", "")  'RTI
        MR(&H0, "97", "", "")   'BRK
    End Sub

    Private Sub MR(ByVal コード As Integer, ByVal 区分 As String, ByVal 列1 As String, ByVal 列2 As String)
        MR_CODE(コード, 0) = 区分
        MR_CODE(コード, 1) = 列1
        MR_CODE(コード, 2) = 列2
    End Sub

End Class
