Imports System.IO

''' <summary>
''' Main window: opens a GB ROM, disassembles bank 0 (0000-3FFF) into list 1 and a chosen bank
''' (4000-7FFF) into list 2, and opens the other windows. The decoder reads the same opcode tables
''' that 参考資料 shows (gb_z80op, gb_z80CBDEop).
''' </summary>
Public Class Form1

#Region "変数"

    ''' <summary>
    ''' The whole ROM image.
    ''' </summary>
    Public ArDataPCE() As Byte
    ''' <summary>
    ''' From the cartridge type at $0147: "MBC1", "MBC2", "MBC3", "MBC5" or "TYPE $xx".
    ''' </summary>
    Public MAP_chip As String = ""
    ''' <summary>
    ''' From the RAM size at $0149, in KB (0 = none).
    ''' </summary>
    Public SRAM_size As Integer
    Public リスト(1) As ListView
    Public ROMアドレス_リスト別(1) As Integer
    Public レングス_リスト別(1) As Integer
    Public 行数 As Integer
    Dim FullFileName As String
    Dim ST1 As String
    Dim ST2 As String
    Dim ST3 As String
    Dim ST4 As String
    Dim 次アドレス As Integer
    ''' <summary>
    ''' Rows of the opcode tables as split: OC, R1, R2, R3, NEM1, NEM2, ... The main table is
    ''' indexed by OC, the CB table by R1.
    ''' </summary>
    Dim opcode(255)() As String
    Dim opcode_CB(255)() As String
    ''' <summary>
    ''' PORT address to ラベル, from gb_io; a range such as FF30-FF3F gives each address its label.
    ''' </summary>
    Dim IOラベル As New Dictionary(Of Integer, String)

#End Region

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'リスト別の配列
        リスト(0) = ListView_リスト1_アセンブラ表示
        リスト(1) = ListView_リスト2_アセンブラ表示

        'アセンブラー表示
        For 試験 = 0 To 1
            リスト(試験).Columns.Add("Add", 42, HorizontalAlignment.Left)
            リスト(試験).Columns.Add("OPC+OPR", 90, HorizontalAlignment.Left)
            リスト(試験).Columns.Add("Mne1", 50, HorizontalAlignment.Left)
            リスト(試験).Columns.Add("Mne2", 110, HorizontalAlignment.Left)
            リスト(試験).Columns.Add("Other", 100, HorizontalAlignment.Left)
        Next

        TextBox_ファイル名.Text = "[ファイルをドラッグ&ドロップしてください]"

        'オペコード表
        Call コード表読込(My.Resources.gb_z80op, opcode, 0)
        Call コード表読込(My.Resources.gb_z80CBDEop, opcode_CB, 1)

        'I/Oポートのラベル
        Dim sr As New StringReader(My.Resources.gb_io)
        Dim sline As String = sr.ReadLine : sline = sr.ReadLine
        Do Until IsNothing(sline)
            Dim s() As String = sline.Split(",")
            Dim 範囲() As String = s(0).Split("-")
            For port As Integer = Convert.ToInt32(範囲(0), 16) To Convert.ToInt32(範囲(範囲.Length - 1), 16)
                IOラベル(port) = s(1)
            Next
            sline = sr.ReadLine
        Loop

        ' Element 1 is the first argument, such as a file dropped on the executable.
        Dim vkomannndo As String() = Environment.GetCommandLineArgs
        If vkomannndo.Length > 1 Then
            FullFileName = vkomannndo(1)
            Call 拡張子判定()
        End If

    End Sub

    ''' <summary>
    ''' Reads one table as 参考資料 does (header line skipped, fields split on ","), keyed by the
    ''' hex code in the given column.
    ''' </summary>
    Sub コード表読込(ByVal 表 As String, ByVal コード()() As String, ByVal 列 As Integer)
        Dim sr As New StringReader(表)
        Dim sline As String = sr.ReadLine : sline = sr.ReadLine
        Do Until IsNothing(sline)
            Dim s() As String = sline.Split(",")
            コード(Convert.ToInt32(s(列), 16)) = s
            sline = sr.ReadLine
        Loop
    End Sub

#Region "表示"

    Private Sub MenuItem_保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_保存.Click
        Dim 保存_form As 保存 = New 保存

        保存_form.ShowDialog(Me)
    End Sub

    Private Sub MenuItem_終了_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_終了.Click
        Me.Close()
    End Sub

    Private Sub MenuItem_オペコード表_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_オペコード表.Click
        参考資料.Show()
    End Sub

    Private Sub MenuItem_論理演算_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_論理演算.Click
        論理演算.Show()
    End Sub

    Private Sub MenuItem_メモリパップ推測_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_メモリパップ推測.Click
        メモリマップ解析.Show()
    End Sub

#End Region

#Region "ファイル"

    Private Sub MenuItem_ファイルを開く_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_ファイルを開く.Click
        Try
            Dim OpenFD As New OpenFileDialog
            OpenFD.Filter = "GB/GBCファイル(*.gb/*.gbc)|*.gb;*.gbc"
            OpenFD.Title = "GB/GBCのROMファイルを選択してください"
            OpenFD.RestoreDirectory = True

            If OpenFD.ShowDialog() = DialogResult.OK Then
                FullFileName = OpenFD.FileName
                Call ファイル読込()
                Call 読込後処理()
            End If

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR10]", MsgBoxStyle.Critical, "エラー")
            Call エラー用クリア()
        End Try
    End Sub

    'ドロップされた時
    Private Sub TextBox_ファイル名_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Try
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)
            Call 拡張子判定()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")
            Call エラー用クリア()
        End Try
    End Sub

    'ドロップされてきたとき
    Private Sub TextBox_ファイル名_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Any other extension is ignored with no message.
    ''' </summary>
    Sub 拡張子判定()
        Dim ex As String = Path.GetExtension(FullFileName).ToLower

        If ex <> ".gb" AndAlso ex <> ".gbc" Then
            Exit Sub
        End If

        Call ファイル読込()
        Call 読込後処理()
    End Sub

    Sub ファイル読込()
        ArDataPCE = File.ReadAllBytes(FullFileName)
    End Sub

    ''' <summary>
    ''' Takes images of whole 16K banks, at least two, and reads the cartridge header.
    ''' </summary>
    Sub 読込後処理()

        If ArDataPCE.Length < &H8000 OrElse ArDataPCE.Length Mod &H4000 <> 0 Then
            MsgBox("このファイルサイズは対応していません。", MsgBoxStyle.Critical, "未対応")
            Call エラー用クリア()
            Exit Sub
        End If

        TextBox_ファイル名.Text = Path.GetFileName(FullFileName)

        'カートリッジタイプ
        Select Case ArDataPCE(&H147)
            Case &H1 To &H3
                MAP_chip = "MBC1"
            Case &H5, &H6
                MAP_chip = "MBC2"
            Case &HF To &H13
                MAP_chip = "MBC3"
            Case &H19 To &H1E
                MAP_chip = "MBC5"
            Case Else
                MAP_chip = "TYPE $" & Hex(ArDataPCE(&H147)).PadLeft(2, "0"c)
        End Select

        'SRAMサイズ(KB)
        Select Case ArDataPCE(&H149)
            Case 1
                SRAM_size = 2
            Case 2
                SRAM_size = 8
            Case 3
                SRAM_size = 32
            Case 4
                SRAM_size = 128
            Case 5
                SRAM_size = 64
            Case Else
                SRAM_size = 0
        End Select

        Label_MAP.Text = "MAP:" & MAP_chip & "  SRAM:" & SRAM_size & "KB"

        ' One entry per 16K bank from bank 1: "02:08000-" is bank 2 at ROM offset 8000.
        CmbBox_リスト2_ROM.Items.Clear()
        For i As Integer = 1 To ArDataPCE.Length / &H4000 - 1
            CmbBox_リスト2_ROM.Items.Add(Hex(i).PadLeft(2, "0"c) & ":" & Hex(i * 4).PadLeft(2, "0"c) & "000-")
        Next
        CmbBox_リスト2_ROM.SelectedIndex = 0

        CmbBox_リスト2_ROM.Enabled = True
        Button_アセンブラ表示.Enabled = True
        MenuItem_メモリパップ推測.Enabled = True

        Call クリア()

    End Sub

#End Region

#Region "クリア"

    Sub クリア()

        'メモリー表示フォーム
        メモリマップ解析.Close()

        MenuItem_保存.Enabled = False

        TabControl1.SelectedIndex = 0
        TabPage_リスト1.Text = "MAP : ---- - ----"
        TabPage_リスト2.Text = "MAP : ---- - ----"
        ListView_リスト1_アセンブラ表示.Items.Clear()
        ListView_リスト2_アセンブラ表示.Items.Clear()

    End Sub

    Sub エラー用クリア()

        CmbBox_リスト2_ROM.Enabled = False
        Button_アセンブラ表示.Enabled = False
        MenuItem_メモリパップ推測.Enabled = False
        TextBox_ファイル名.Text = ""
        Label_MAP.Text = "MAP:----  SRAM:--KB"

        Call クリア()

    End Sub

#End Region

#Region "逆アセ"

    Private Sub Button_アセンブラ表示_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_アセンブラ表示.Click
        Try
            Dim バンク As Integer = CmbBox_リスト2_ROM.SelectedIndex + 1

            ROMアドレス_リスト別(0) = 0
            ROMアドレス_リスト別(1) = バンク * &H4000
            For i = 0 To 1
                レングス_リスト別(i) = &H4000
                逆アセ開始(リスト(i), ROMアドレス_リスト別(i), i * &H4000)
            Next

            TabPage_リスト1.Text = "MAP : 0000 - 3FFF [00]"
            TabPage_リスト2.Text = "MAP : 4000 - 7FFF [" & Hex(バンク).PadLeft(2, "0"c) & "]"
            TabControl1.SelectedIndex = 0

            MenuItem_保存.Enabled = True

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR20]", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the 16K bank at ROMアドレス as addresses from 開始アドレス, one row per instruction.
    ''' </summary>
    Sub 逆アセ開始(ByVal list As ListView, ByVal ROMアドレス As Integer, ByVal 開始アドレス As Integer)
        Dim 逆アセ終了 As Integer = ROMアドレス + &H3FFF

        list.BeginUpdate()
        list.Items.Clear()
        Do
            逆アセ内部処理(ROMアドレス, 逆アセ終了, 開始アドレス)
            list.Items.Add(New ListViewItem(New String() {Hex(開始アドレス).PadLeft(4, "0"c), ST1, ST2, ST3, ST4}))

            ROMアドレス = ROMアドレス + 次アドレス
            開始アドレス = 開始アドレス + 次アドレス
        Loop While ROMアドレス <= 逆アセ終了
        list.EndUpdate()
    End Sub

    ''' <summary>
    ''' Decodes the instruction at ROM_ADD into ST1 (bytes "XX YY ZZ"), ST2 (NEM1), ST3 (NEM2 with
    ''' its operand filled in), ST4 (the I/O port label) and 次アドレス (its length). The length is 1
    ''' plus the filled R1-R3 fields. In NEM2, "，" stands for ",", xx/yy for the operand bytes and
    ''' zz for the signed byte: #$zz is the byte itself, $zz the JR target.
    ''' </summary>
    Sub 逆アセ内部処理(ByVal ROM_ADD As Integer, ByVal END_ROM_ADD As Integer, ByVal 開始アドレス As Integer)
        Dim s() As String = opcode(ArDataPCE(ROM_ADD))

        次アドレス = 1
        For i As Integer = 1 To 3
            If s(i) <> "" Then 次アドレス = 次アドレス + 1
        Next

        'ROMが超えたらそこでＤＢ文としてだす
        If ROM_ADD + 次アドレス - 1 > END_ROM_ADD Then
            ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0"c)
            次アドレス = 1
            ST2 = "DB"
            ST3 = ""
            ST4 = ""
            Exit Sub
        End If

        If ArDataPCE(ROM_ADD) = &HCB Then s = opcode_CB(ArDataPCE(ROM_ADD + 1))

        ST1 = Hex(ArDataPCE(ROM_ADD)).PadLeft(2, "0"c)
        For i As Integer = 1 To 次アドレス - 1
            ST1 = ST1 & " " & Hex(ArDataPCE(ROM_ADD + i)).PadLeft(2, "0"c)
        Next
        ST2 = s(4)

        Dim xx As String = "", yy As String = "", zz As String = ""
        If 次アドレス >= 2 Then
            xx = Hex(ArDataPCE(ROM_ADD + 1)).PadLeft(2, "0"c)
            Dim d As Integer = ArDataPCE(ROM_ADD + 1)
            If d >= 128 Then d = d - 256
            zz = Hex((開始アドレス + 2 + d) And &HFFFF).PadLeft(4, "0"c)
        End If
        If 次アドレス = 3 Then yy = Hex(ArDataPCE(ROM_ADD + 2)).PadLeft(2, "0"c)
        ST3 = s(5).Replace("，", ",").Replace("yyxx", yy & xx).Replace("#$zz", "#$" & xx).Replace("zz", zz).Replace("xx", xx)

        ' A memory operand such as ($FF44) gets its I/O port label.
        ST4 = ""
        Dim k As Integer = ST3.IndexOf("($")
        If k >= 0 AndAlso ST3.IndexOf(")", k) = k + 6 Then
            Dim ポート As Integer = Convert.ToInt32(ST3.Substring(k + 2, 4), 16)
            If IOラベル.ContainsKey(ポート) Then ST4 = IOラベル(ポート)
        End If
    End Sub

#End Region

#Region "作業選択"

    Private Sub 行数指定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 行数指定ToolStripMenuItem.Click
        Dim list As ListView = リスト(TabControl1.SelectedIndex)
        If list.SelectedItems.Count = 0 Then Exit Sub

        ' After the dialog closes, 選択行コピー copies whatever 行数 then holds.
        Dim 外部フォーム As New コピー行数指定()
        外部フォーム.ShowDialog(Me)
        Call 選択行コピー(list)
    End Sub

    ''' <summary>
    ''' Copies 行数 rows from the selected one (fewer at the list's end) to the clipboard, each as
    ''' 保存 writes it; 0 copies nothing.
    ''' </summary>
    Sub 選択行コピー(ByVal list As ListView)
        If 行数 = 0 Then Exit Sub

        Dim 開始 As Integer = list.SelectedItems(0).Index
        Dim Text_ALL As String = ""
        For i As Integer = 開始 To Math.Min(開始 + 行数, list.Items.Count) - 1
            Dim item As ListViewItem = list.Items(i)
            Text_ALL = Text_ALL & item.SubItems(0).Text & " :" & ControlChars.Tab & item.SubItems(1).Text & ControlChars.Tab
            If item.SubItems(1).Text.Length < 8 Then Text_ALL = Text_ALL & ControlChars.Tab
            Text_ALL = Text_ALL & item.SubItems(2).Text & ControlChars.Tab & item.SubItems(3).Text & ControlChars.Tab
            If item.SubItems(3).Text.Length < 8 Then Text_ALL = Text_ALL & ControlChars.Tab
            Text_ALL = Text_ALL & "; " & item.SubItems(4).Text & ControlChars.NewLine
        Next

        Clipboard.SetText(Text_ALL)
    End Sub

    Private Sub ニーモニック詳細ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ニーモニック詳細ToolStripMenuItem.Click
        Try
            Call オペコード詳細()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。", MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

#End Region

End Class
