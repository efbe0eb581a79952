Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form



    Private Sub メモリレジスタ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' One row per 16 addresses, so a limit of 256 gives rows 0000, 0010 … 00F0 (16 rows). A
        ' limit of 0 gives no rows. A limit that is not a multiple of 16 still gets a full 16-cell
        ' last row.
        For i = 0 To アドレス上限設定 - 1 Step 16

            ' The first cell is the row's base address in hex, zero-padded to four digits (16
            ' becomes "0010"), followed by sixteen byte cells that all start at "00".
            Dim item() As String = {Hex(i).PadLeft(4, "0"c), "00", "00", "00", "00", "00", "00", "00", "00", "00", "00", "00", "00", "00", "00", "00", "00"}
            ListView_memory.Items.Add(New System.Windows.Forms.ListViewItem(item))

        Next

        ' The "---" entries are ordinary items that group related mnemonics, so the user can
        ' select them.
        ComboBox_メモリ_ニーモック.Items.Add("DATA")
        ComboBox_メモリ_ニーモック.Items.Add("---")
        ComboBox_メモリ_ニーモック.Items.Add("LDA")
        ComboBox_メモリ_ニーモック.Items.Add("LDX")
        ComboBox_メモリ_ニーモック.Items.Add("LDY")
        ComboBox_メモリ_ニーモック.Items.Add("---")
        ComboBox_メモリ_ニーモック.Items.Add("STA")
        ComboBox_メモリ_ニーモック.Items.Add("STX")
        ComboBox_メモリ_ニーモック.Items.Add("STY")
        ComboBox_メモリ_ニーモック.Items.Add("---")
        ComboBox_メモリ_ニーモック.Items.Add("INC")
        ComboBox_メモリ_ニーモック.Items.Add("DEC")
        ComboBox_メモリ_ニーモック.Items.Add("---")
        ComboBox_メモリ_ニーモック.Items.Add("ADC")
        ComboBox_メモリ_ニーモック.Items.Add("SBC")
        ComboBox_メモリ_ニーモック.Items.Add("---")
        ComboBox_メモリ_ニーモック.Items.Add("AND")
        ComboBox_メモリ_ニーモック.Items.Add("ORA")
        ComboBox_メモリ_ニーモック.Items.Add("EOR")
        ComboBox_メモリ_ニーモック.Items.Add("---")
        ComboBox_メモリ_ニーモック.Items.Add("ASL")
        ComboBox_メモリ_ニーモック.Items.Add("LSR")
        ComboBox_メモリ_ニーモック.Items.Add("ROL")
        ComboBox_メモリ_ニーモック.Items.Add("ROR")
        ComboBox_メモリ_ニーモック.Items.Add("---")
        ComboBox_メモリ_ニーモック.Items.Add("CMP")
        ComboBox_メモリ_ニーモック.Items.Add("CPX")
        ComboBox_メモリ_ニーモック.Items.Add("CPY")
        ComboBox_メモリ_ニーモック.Items.Add("BIT")
        ComboBox_メモリ_ニーモック.SelectedIndex = 0

        ComboBox_A.Items.Add("-")
        ComboBox_A.Items.Add("TAX")
        ComboBox_A.Items.Add("TAY")
        ComboBox_A.Items.Add("ASL")
        ComboBox_A.Items.Add("LSR")
        ComboBox_A.Items.Add("ROL")
        ComboBox_A.Items.Add("ROR")
        ComboBox_A.SelectedIndex = 0

        ComboBox_X.Items.Add("-")
        ComboBox_X.Items.Add("INX")
        ComboBox_X.Items.Add("DEX")
        ComboBox_X.Items.Add("TXA")
        ComboBox_X.Items.Add("TXS")
        ComboBox_X.SelectedIndex = 0

        ComboBox_Y.Items.Add("-")
        ComboBox_Y.Items.Add("INY")
        ComboBox_Y.Items.Add("DEY")
        ComboBox_Y.Items.Add("TYA")
        ComboBox_Y.SelectedIndex = 0

        ComboBox_スタック.Items.Add("PHA")
        ComboBox_スタック.Items.Add("PHP")
        ComboBox_スタック.Items.Add("JRS")
        ComboBox_スタック.Items.Add("BRK")
        ComboBox_スタック.Items.Add("NMI")
        ComboBox_スタック.Items.Add("IRQ")
        ComboBox_スタック.Items.Add("PLA")
        ComboBox_スタック.Items.Add("PLP")
        ComboBox_スタック.Items.Add("RST")
        ComboBox_スタック.Items.Add("BRK-RTI")
        ComboBox_スタック.Items.Add("NMI-RTI")
        ComboBox_スタック.Items.Add("IRQ-RTI")
        ComboBox_スタック.SelectedIndex = 0

        ' The array order N, V, R, B, D, I, Z, C fixes the indices used just below.
        Dim CBox_flag_array() As ComboBox = {CBox_N_flag, CBox_V_flag, CBox_R_flag, CBox_B_flag, CBox_D_flag, CBox_I_flag, CBox_Z_flag, CBox_C_flag}

        For i = 0 To 7
            CBox_flag_array(i).Items.Add("0")
            CBox_flag_array(i).Items.Add("1")
            CBox_flag_array(i).SelectedIndex = 0
        Next
        CBox_flag_array(2).SelectedIndex = 1
        CBox_flag_array(5).SelectedIndex = 1

        ComboBox_デバッグ.Items.Add("-")
        ComboBox_デバッグ.Items.Add("RST")
        ComboBox_デバッグ.SelectedIndex = 0

        ComboBox_割込み.Items.Add("-")
        ComboBox_割込み.Items.Add("NMI")
        ComboBox_割込み.Items.Add("IRQ")
        ComboBox_割込み.SelectedIndex = 0


        テキストチェンジ = True
        ' Both flags are set only after every SelectedIndex assignment above has run.
        Pテキストチェンジ = True

    End Sub


    Private Sub ListView1_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView_memory.ColumnWidthChanging
        ' Resetting the new width to the current width and cancelling keeps every memory column at
        ' its designed width.
        e.NewWidth = ListView_memory.Columns.Item(e.ColumnIndex).Width
        e.Cancel = True
    End Sub

End Class
