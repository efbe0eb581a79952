''' <summary>
''' Shows the 128-entry DSP register image held in Form1.SPC_DSP_ROM as four tables when the form
''' loads. S_Total labels each address, and each register cell is shown as two hex digits followed
''' by its eight binary digits in brackets. Addresses whose low nibble is 0 to 9 fill one grid, with
''' one row per low nibble and eight columns stepping through the address in 16-byte blocks. Low
''' nibbles C, D and F each get a single-column list of eight addresses.
''' </summary>
Public Class DSPレジスタ

    Private Sub DSPレジスタ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'each other
        Dim S_Total(127) As String
        S_Total(0) = "Vol L"
        S_Total(1) = "Vol H"
        S_Total(2) = "Pitch L"
        S_Total(3) = "Pitch H"
        S_Total(4) = "SRCN"
        S_Total(5) = "ADSR 1"
        S_Total(6) = "ADSR 2"
        S_Total(7) = "GAIN"
        S_Total(8) = "ENVX"
        S_Total(9) = "OUTX"

        S_Total(12) = "MVOL-L"
        S_Total(28) = "MVOL-R"
        S_Total(44) = "EVAL-L"
        S_Total(60) = "EVAL-R"

        S_Total(76) = "KOL"
        S_Total(92) = "KOK"
        S_Total(108) = "FLG"
        S_Total(124) = "ENDX"

        S_Total(13) = "EFB"
        S_Total(29) = "-"
        S_Total(45) = "PMON"
        S_Total(61) = "NON"
        S_Total(77) = "EON"
        S_Total(93) = "DIR"
        S_Total(109) = "ESA"
        S_Total(125) = "EDL"

        S_Total(15) = "FIR C0"
        S_Total(31) = "FIR C1"
        S_Total(47) = "FIR C2"
        S_Total(63) = "FIR C3"
        S_Total(79) = "FIR C4"
        S_Total(95) = "FIR C5"
        S_Total(111) = "FIR C6"
        S_Total(127) = "FIR C7"

        'each other 2
        Dim S_Data1(10) As String

        Dim Address1 As Integer = 0

        'ファンクションレジスタ

        Dim S_Data_1 As String
        Dim S_Item_1() As String


        For i1 As Integer = 0 To 9

            S_Data1(0) = "x" & i1
            S_Data1(1) = S_Total(i1)

            For i2 As Integer = 0 To 7
                ' Address is the row's low nibble plus 16 per column, so row 2, column 3 reads
                ' SPC_DSP_ROM(&H32); a value of 5 shows as 05[00000101].
                S_Data_1 = Convert.ToString(Form1.SPC_DSP_ROM(i1 + Address1), 2).PadLeft(8, "0"c)
                S_Data1(2 + i2) = Hex(Form1.SPC_DSP_ROM(i1 + Address1)).PadLeft(2, "0"c) & "[" & S_Data_1 & "]"
                Address1 += &H10
            Next
            S_Item_1 = New String() {S_Data1(0), S_Data1(1), S_Data1(2), S_Data1(3), S_Data1(4), S_Data1(5), S_Data1(6), S_Data1(7), S_Data1(8), S_Data1(9)}
            ListView_DSP_x0_x9.Items.Add(New ListViewItem(S_Item_1))

            ' The inner loop has moved the offset to &H80, so it must restart at 0 before the next
            ' row or reads would run past index 127.
            Address1 = 0

        Next

        Dim S_Data2(2) As String
        Dim S_Item2() As String


        ' Steps through &H0C, &H1C and on to &H7C, giving eight rows; the D and F loops below
        ' follow the same pattern from their own start nibble.
        Dim xC_1 As Integer = &HC
        Do

            S_Data2(0) = Hex(xC_1).PadLeft(2, "0"c)
            S_Data2(1) = S_Total(xC_1)

            Dim yC_1 As String = Convert.ToString(Form1.SPC_DSP_ROM(xC_1), 2).PadLeft(8, "0"c)
            S_Data2(2) = Hex(Form1.SPC_DSP_ROM(xC_1)).PadLeft(2, "0"c) & "[" & yC_1 & "]"

            S_Item2 = New String() {S_Data2(0), S_Data2(1), S_Data2(2)}
            ListView_DSP_xC.Items.Add(New ListViewItem(S_Item2))

            xC_1 += &H10

        Loop While (xC_1) <= &H7C


        Dim S_Data3(2) As String
        Dim S_Item3() As String
        Dim xD_1 As Integer = &HD

        Do
            S_Data3(0) = Hex(xD_1).PadLeft(2, "0"c)
            S_Data3(1) = S_Total(xD_1)
            Dim yD_1 As String = Convert.ToString(Form1.SPC_DSP_ROM(xD_1), 2).PadLeft(8, "0"c)
            S_Data3(2) = Hex(Form1.SPC_DSP_ROM(xD_1)).PadLeft(2, "0"c) & "[" & yD_1 & "]"

            S_Item3 = New String() {S_Data3(0), S_Data3(1), S_Data3(2)}
            ListView_DSP_xD.Items.Add(New ListViewItem(S_Item3))
            xD_1 += &H10

        Loop While (xD_1) <= &H7D

        Dim S_Data4(2) As String
        Dim S_Item4() As String
        ' This column ends at &H7F, the top of the 128-entry table, so S_Total(127) labels the
        ' final row.
        Dim xF_1 As Integer = &HF

        Do

            S_Data4(0) = Hex(xF_1).PadLeft(2, "0"c)
            S_Data4(1) = S_Total(xF_1)
            Dim yF_1 As String = Convert.ToString(Form1.SPC_DSP_ROM(xF_1), 2).PadLeft(8, "0"c)
            S_Data4(2) = Hex(Form1.SPC_DSP_ROM(xF_1)).PadLeft(2, "0"c) & "[" & yF_1 & "]"

            S_Item4 = New String() {S_Data4(0), S_Data4(1), S_Data4(2)}
            ListView_DSP_xF.Items.Add(New ListViewItem(S_Item4))
            xF_1 += &H10

        Loop While (xF_1) <= &H7F

    End Sub

End Class
