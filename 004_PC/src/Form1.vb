' Turns a dropped ROM image into an HES music file, or rewrites the track-to-song table of an
' existing HES file, on two tabs of one form. A drop stores the path in FullFileName, and 拡張子判定
' reads the whole file into READ_FILE. ファイル確認 then sends it one of two ways. A ROM goes to the
' creation tab: its CRC is looked up in a tab-separated resource table, which fills the header
' strings, the command list COM and the patch list PACH. An HES file goes to the edit tab: its
' song table is listed. The create button builds HES_CREATE_FILE in a fixed order (copy commands,
' patches, header, IRQ block, reset block) and saves it. The edit button checks the typed song
' numbers, writes them over the song table and saves. The create button depends on データベース_PCE2
' having run for the current ROM, because that call sets HES_SIZE, COM and PACH.
Imports System.IO
Imports System.Management

Public Class Form1

    ''' <summary>
    ''' Full path of the last dropped file; 拡張子判定, ファイル読込 and ファイル確認 all read it in that order.
    ''' </summary>
    Dim FullFileName As String
    ''' <summary>
    ''' Raw bytes of the dropped file. After they are copied into ROM_FILE or HES_EDIT_FILE, this
    ''' array is shrunk to one element.
    ''' </summary>
    Dim READ_FILE() As Byte
    ''' <summary>
    ''' CRC text of the whole ROM; データベース_PCE2 compares it as a string against both CRC columns of
    ''' the table.
    ''' </summary>
    Dim CRC As String

    ''' <summary>
    ''' Song count from the table's hex 曲数 column; HESヘッダ作成 writes it to both header bytes 30 and
    ''' 31.
    ''' </summary>
    Dim 最大曲No As Byte
    Dim HES_Creat_Name As String
    ''' <summary>
    ''' Copy of the source ROM. It is the only data source for "C" copy commands.
    ''' </summary>
    Dim ROM_FILE() As Byte
    ''' <summary>
    ''' Output image sized from HES_SIZE(0); ReDim leaves every byte zero until commands, patches
    ''' and the header fill it.
    ''' </summary>
    Dim HES_CREATE_FILE() As Byte
    ''' <summary>
    ''' Reset-code templates from resources. HESヘッダ作成 picks one by RST_TYPE(0), then patches a clone
    ''' of it.
    ''' </summary>
    Dim RST_3F() As Byte
    Dim RST_2F() As Byte

    Dim HES_Edit_Name As String
    ''' <summary>
    ''' Bytes of the HES file being edited. The edit button changes them in place before saving.
    ''' </summary>
    Dim HES_EDIT_FILE() As Byte
    ''' <summary>
    ''' Zero-based song numbers read from the file's track table, one per track; the copy button
    ''' turns them back into the 1-based text the user edits.
    ''' </summary>
    Dim HES_現在_SNo(0 To 255) As Byte
    ''' <summary>
    ''' Header byte 30 of the edited file; it is the upper bound the edit button accepts for a typed
    ''' song number.
    ''' </summary>
    Dim MAX_SONG_No As Byte
    ''' <summary>
    ''' Offset of the 256-byte track table, read big-endian from header bytes 28 and 29.
    ''' </summary>
    Dim SONG_ADDR As Integer
    ''' <summary>
    ''' Header byte 31 of the edited file; it is the number of tracks listed and copied.
    ''' </summary>
    Dim 現在曲数 As Byte

    ''' <summary>
    ''' Hex text taken from the matching table row. Every read and write of these two-element arrays
    ''' in this class uses index 0.
    ''' </summary>
    Dim VER_04(0 To 1) As String
    Dim SSTART_05(0 To 1) As String
    Dim INIT_0607(0 To 1) As String
    Dim MPR0_08(0 To 1) As String
    Dim MPR1_09(0 To 1) As String
    Dim MPR2_0A(0 To 1) As String
    Dim MPR3_0B(0 To 1) As String
    Dim MPR4_0C(0 To 1) As String
    Dim MPR5_0D(0 To 1) As String
    Dim MPR6_0E(0 To 1) As String
    Dim MPR7_0F(0 To 1) As String
    Dim LOADSIZE_1417(0 To 1) As String
    Dim LOADADDR_181B(0 To 1) As String
    Dim SOUND_ADDR2(0 To 1) As String
    ''' <summary>
    ''' Offsets parsed from hex at lookup time, so HESヘッダ作成 can index the output buffer directly.
    ''' </summary>
    Dim IRQ_ADDR(0 To 1) As Integer
    Dim IRQ_DATA(0 To 1) As String
    Dim TIRQ_DATA(0 To 1) As String
    Dim RST_DATA(0 To 1) As String
    Dim RST_ADDR(0 To 1) As Integer
    Dim RST_TYPE(0 To 1) As String
    Dim TIRQ_ADDR(0 To 1) As Integer
    Dim HES_SIZE(0 To 1) As Integer

    ''' <summary>
    ''' Set True once a matching title has filled the creation tab's text boxes; 初期化_HES_CREAT
    ''' clears it.
    ''' </summary>
    Dim テキスト表示 As Boolean = False

    ''' <summary>
    ''' Asks WMI for the OSLanguage property of Win32_OperatingSystem and ends the whole application
    ''' with End unless the value is 1041. It then sets the compact size used by the creation tab.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'OSの言語を調査する
        Dim omgtObject As New Management.ManagementClass("Win32_OperatingSystem")
        Dim omgcObjects As Management.ManagementObjectCollection = omgtObject.GetInstances()
        Dim OSLanguage As String = ""
        For Each objItem As ManagementObject In omgcObjects
            ' The property value is assigned to a String by implicit conversion; with several
            ' instances, the last one wins.
            OSLanguage = objItem.Item("OSLanguage")
            objItem.Dispose()
        Next
        omgcObjects.Dispose()
        omgtObject.Dispose()
        ' The compare is on text, so the value must be exactly "1041".
        If OSLanguage <> "1041" Then '1033:英語 1041:日本語
            MsgBox("I'm sorry. This tool is only Japan.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "no support")
            End
        End If
        Dim AREA As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
        ' Same size as tab 0 in TAB, so the form opens matching the creation tab.
        Me.Size = New Size(402, 290)
    End Sub

    ''' <summary>
    ''' Resizes the form on each tab switch: 402x290 for the creation tab (index 0), 402x500 for any
    ''' other tab so the edit list and text box fit.
    ''' </summary>
    Private Sub TAB(sender As Object, e As EventArgs) Handles TabControl1.Selected
        If TabControl1.SelectedIndex = 0 Then
            Dim AREA As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
            Me.Size = New Size(402, 290)
        Else
            Dim AREA As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea
            Me.Size = New Size(402, 500)
        End If
    End Sub

    ''' <summary>
    ''' Handles drops on the form itself. Only the first of several dropped files is used. Any
    ''' exception from reading, table parsing or short files ends here as ERR11, with fields
    ''' possibly half updated.
    ''' </summary>
    Private Sub TextBox_ファイル名_DragDrop(sender As Object, _
    e As DragEventArgs) Handles Me.DragDrop
        Try
            ' GetData returns Object; indexing it with (0) relies on late binding to reach the
            ' string array of paths.
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)
            拡張子判定()
        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "エラー")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the Copy cursor only for file drops; other data keeps the default effect, so no
    ''' DragDrop event follows.
    ''' </summary>
    Private Sub TextBox_ファイル名_DragEnter(sender As Object, _
    e As DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' Accepts only the exact spellings .PCE, .pce, .HES and .hes, because the compare is
    ''' case-sensitive; a mixed-case name such as ".Pce" is ignored with no message.
    ''' </summary>
    Public Sub 拡張子判定()
        If Path.GetExtension(FullFileName) = ".PCE" _
            Or Path.GetExtension(FullFileName) = ".pce" _
            Or Path.GetExtension(FullFileName) = ".HES" _
            Or Path.GetExtension(FullFileName) = ".hes" Then
            ファイル読込()
            ファイル確認()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Loads the whole file in one Read call into an array sized to the stream length; a
    ''' zero-length file gives ReDim 0 To -1, an empty array.
    ''' </summary>
    Public Sub ファイル読込()
        Dim fs As System.IO.FileStream = New System.IO.FileStream(FullFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        ReDim READ_FILE(0 To fs.Length - 1)     '配列のサイズ設定
        Dim br As System.IO.BinaryReader = New System.IO.BinaryReader(fs)
        br.Read(READ_FILE, 0, READ_FILE.Length) 'ファイル読み込み
        br.Close()
        fs.Close()
    End Sub

    ''' <summary>
    ''' Classifies the file by extension and magic bytes, then fills either the creation tab or the
    ''' edit tab.
    ''' </summary>
    Public Sub ファイル確認()
        Dim ファイル種類 As String = ""
        If Path.GetExtension(FullFileName) = ".PCE" _
           Or Path.GetExtension(FullFileName) = ".pce" Then
            ' A .pce file that begins with "HESM" is treated as HES; the creation flow can save
            ' HES data under a .pce name. A file shorter than four bytes throws here, which the
            ' drop handler catches.
            If READ_FILE(0) = Asc("H") AndAlso READ_FILE(1) = Asc("E") AndAlso READ_FILE(2) = Asc("S") AndAlso READ_FILE(3) = Asc("M") Then
                ファイル種類 = "HES"
            Else
                ファイル種類 = "PCE"
            End If
        ElseIf Path.GetExtension(FullFileName) = ".HES" _
           Or Path.GetExtension(FullFileName) = ".hes" Then
            ファイル種類 = "HES"
        End If

        If ファイル種類 = "PCE" Then
            TabControl1.SelectedIndex = 0
            HES_Creat_Name = FullFileName
            TextBox_ROMファイル.Text = Path.GetFileName(HES_Creat_Name)
            ' CRC must be set before データベース_PCE2, since the lookup compares against it.
            CRC = CRC計算(READ_FILE, 0, READ_FILE.Length - 1)

            データベース_PCE2()

            ' Clone returns Object, stored back as a byte array by implicit conversion; the copy
            ' keeps the ROM after READ_FILE is shrunk.
            ROM_FILE = READ_FILE.Clone
            ReDim READ_FILE(0 To 0)

            ' Loaded fresh for each ROM; HESヘッダ作成 clones them before patching, so these arrays
            ' stay unmodified.
            RST_3F = My.Resources.RST3F
            RST_2F = My.Resources.RST2F

        ElseIf ファイル種類 = "HES" Then
            TabControl1.SelectedIndex = 1
            ' Files with the .hes extension reach this magic check without the earlier test.
            If READ_FILE(0) <> Asc("H") OrElse READ_FILE(1) <> Asc("E") OrElse READ_FILE(2) <> Asc("S") OrElse READ_FILE(3) <> Asc("M") Then
                MsgBox("ファイル：" & Path.GetFileName(FullFileName) & vbCrLf & vbCrLf & "このファイルはHESファイルではありません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "HESファイルエラー[1]")
                初期化_HES_EDIT()
                Exit Sub
            End If
            ' Shift binds tighter than And, so this takes the high nibble of byte 4. For example,
            ' 0x81 >> 4 gives 8 and is accepted, while 0x01 gives 0 and is rejected.
            If (READ_FILE(4) >> 4 And 15) <> 8 Then
                MsgBox("ファイル：" & Path.GetFileName(FullFileName) & vbCrLf & vbCrLf & "このHESファイルは「PCエンジン音楽」で作成したものではないため" & vbCrLf & "曲順変更はできません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "HESファイルエラー[3]")
                初期化_HES_EDIT()
                Exit Sub
            End If

            初期化_HES_EDIT()

            HES_Edit_Name = FullFileName
            TextBox_HES_E_ファイル.Text = Path.GetFileName(HES_Edit_Name)

            HES_EDIT_FILE = READ_FILE.Clone
            ReDim READ_FILE(0 To 0)

            現在曲数 = HES_EDIT_FILE(31)
            Label_現在トラック数.Text = "トラック数：" & 現在曲数

            Dim DATA1 As Integer = HES_EDIT_FILE(28)
            Dim DATA2 As Integer = HES_EDIT_FILE(29)
            ' Byte 28 is the high byte. For example, bytes 0x12 and 0x34 give 0x1234 = 4660. This
            ' matches the order HESヘッダ作成 writes SOUND_ADDR2 into bytes 28 and 29.
            SONG_ADDR = (DATA1 << 8) + DATA2
            ' The edit button clears and writes 256 entries from SONG_ADDR, so the file must hold
            ' all of them.
            If HES_EDIT_FILE.Length < SONG_ADDR + 256 Then
                MsgBox("ファイル：" & Path.GetFileName(FullFileName) & vbCrLf & vbCrLf & "ソングデータの領域確保ができません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "HESファイルエラー[4]")
                初期化_HES_EDIT()
                Exit Sub
            End If

            MAX_SONG_No = HES_EDIT_FILE(30)
            Label_HES_E_使用できる曲No.Text = "1 - " & MAX_SONG_No

            Dim トラック_NO As Integer
            Dim S_NO As Integer
            ' When 現在曲数 is 0 the loop does not run. Stored numbers are zero-based and shown plus
            ' one, so a stored 0 appears as song 1.
            For I = 0 To 現在曲数 - 1
                トラック_NO = I + 1
                S_NO = HES_EDIT_FILE(SONG_ADDR + I)
                HES_現在_SNo(I) = S_NO
                S_NO = S_NO + 1

                ' The array initializer converts both integers to strings for the two ListView
                ' columns.
                Dim items() As String = {トラック_NO, S_NO}
                ListView_HES_E.Items.Add(New ListViewItem(items))
            Next
            Button_HES_E_編集.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Scans the tab-separated title table line by line for the first row marked "〇" whose either
    ''' CRC column equals CRC. Each line needs at least 45 fields, or the index throws. A match with
    ''' no chain number is a single-row title. Otherwise that row and the rows after it form a chain
    ''' numbered 1, 2, 3 and so on; header values come from the first row, while commands and
    ''' patches accumulate from every chained row. With no match, the tab is cleared and a red
    ''' message is shown.
    ''' </summary>
    Public Sub データベース_PCE2()
        Dim reader As New System.IO.StringReader((My.Resources.PCEHES2emu))

        Dim line As String
        line = reader.ReadLine()
        ' COM and PACH restart as one empty element each, so the create button's COM(0) and
        ' PACH(0) tests see "no entries" when a title adds none.
        ReDim COM(0 To 0)
        ReDim PACH(0 To 0)
        テキスト表示 = False
        Do Until line Is Nothing
            Dim ary() As String = line.Split(vbTab)
            Dim 種別 As String = ary(0)
            Dim 選択 As String = ary(1)
            Dim 対応CRC As String = ary(2)
            Dim 対応CRC_1 As String = ary(3)
            Dim タイトル_5 As String = ary(4)
            Dim XVER_6 As String = ary(5)
            Dim 著作権者_7 As String = ary(6)
            Dim 著作権者_8 As String = ary(7)
            Dim 権利者_9 As String = ary(8)
            Dim ROM_サイズ As String = ary(9)
            Dim 繰り返し数 As String = ary(10)
            Dim 繰り返し始点 As String = ary(11)
            Dim 内蔵RAM As String = ary(12)
            Dim 種類 As String = ary(13)
            Dim ESTART As String = ary(14)
            Dim 予備_15 As String = ary(15)
            Dim 予備_16 As String = ary(16)
            Dim 予備_17 As String = ary(17)
            Dim 連結番号 As String = ary(18)
            Dim D_VER_04 As String = ary(19)
            Dim D_SSTART_05 As String = ary(20)
            Dim D_INIT_0607 As String = ary(21)
            Dim D_MPR0_08 As String = ary(22)
            Dim D_MPR1_09 As String = ary(23)
            Dim D_MPR2_0A As String = ary(24)
            Dim D_MPR3_0B As String = ary(25)
            Dim D_MPR4_0C As String = ary(26)
            Dim D_MPR5_0D As String = ary(27)
            Dim D_MPR6_0E As String = ary(28)
            Dim D_MPR7_0F As String = ary(29)
            Dim D_LOADSIZE_1417 As String = ary(30)
            Dim D_LOADADDR_181B As String = ary(31)
            Dim D_SOUND_ADDR2 As String = ary(32)
            Dim 曲数 As String = ary(33)
            Dim BGM数 As String = ary(34)
            Dim SE数 As String = ary(35)
            Dim IRQ2_ADDR As String = ary(36)
            Dim IRQ2_DATA As String = ary(37)
            Dim D_TIRQ_DATA As String = ary(38)
            Dim D_RST_DATA As String = ary(39)
            Dim D_RST_ADDR As String = ary(40)
            Dim D_RST_TYPE As String = ary(41)
            Dim HES_最大SIZE As String = ary(42)
            Dim コマンド As String = ary(43)
            Dim パッチ As String = ary(44)

            If 選択 = "〇" Then
                ' Either CRC column can match; the first matching selected row ends the scan.
                If 対応CRC = CRC OrElse 対応CRC_1 = CRC Then
                    If 連結番号 = "" Then
                        VER_04(0) = D_VER_04
                        SSTART_05(0) = D_SSTART_05
                        INIT_0607(0) = D_INIT_0607
                        MPR0_08(0) = D_MPR0_08
                        MPR1_09(0) = D_MPR1_09
                        MPR2_0A(0) = D_MPR2_0A
                        MPR3_0B(0) = D_MPR3_0B
                        MPR4_0C(0) = D_MPR4_0C
                        MPR5_0D(0) = D_MPR5_0D
                        MPR6_0E(0) = D_MPR6_0E
                        MPR7_0F(0) = D_MPR7_0F
                        LOADSIZE_1417(0) = D_LOADSIZE_1417
                        LOADADDR_181B(0) = D_LOADADDR_181B
                        ' Hex text; for example "40000" becomes 262144 bytes for the output
                        ' buffer.
                        If HES_最大SIZE = "" Then
                            HES_SIZE(0) = 0
                        Else
                            HES_SIZE(0) = Convert.ToInt32(HES_最大SIZE, 16)
                        End If

                        ' An empty sound address becomes "0000", which later puts zero in header
                        ' bytes 28 and 29.
                        If D_SOUND_ADDR2 = "" Then
                            SOUND_ADDR2(0) = "0000"
                        Else
                            SOUND_ADDR2(0) = D_SOUND_ADDR2
                        End If
                        IRQ_ADDR(0) = Convert.ToInt32(IRQ2_ADDR, 16)
                        IRQ_DATA(0) = IRQ2_DATA
                        TIRQ_DATA(0) = D_TIRQ_DATA
                        RST_DATA(0) = D_RST_DATA
                        RST_ADDR(0) = Convert.ToInt32(D_RST_ADDR, 16)
                        RST_TYPE(0) = D_RST_TYPE
                        TextBox_タイトル.Text = タイトル_5
                        TextBox_コピーライト.Text = 権利者_9 & " " & 著作権者_7
                        TextBox_その他.Text = "種類 : " & 種類

                        ' Counts are stored in hex and shown in decimal; for example "1A" is shown
                        ' as 26.
                        Dim Sp1 As Integer = Convert.ToInt32(曲数, 16)
                        Dim Sp2 As Integer = Convert.ToInt32(BGM数, 16)
                        Dim Sp3 As Integer = Convert.ToInt32(SE数, 16)

                        TextBox_曲数.Text = Sp1
                        TextBox_BGM.Text = Sp2
                        TextBox_SE.Text = Sp3

                        最大曲No = Sp1
                        TextBox_LOAD.Text = D_INIT_0607
                        TextBox_MPR0.Text = D_MPR0_08
                        TextBox_MPR1.Text = D_MPR1_09
                        TextBox_MPR2.Text = D_MPR2_0A
                        TextBox_MPR3.Text = D_MPR3_0B
                        TextBox_MPR4.Text = D_MPR4_0C
                        TextBox_MPR5.Text = D_MPR5_0D
                        TextBox_MPR6.Text = D_MPR6_0E
                        TextBox_MPR7.Text = D_MPR7_0F
                        テキスト表示 = True
                        ' A single-row title has at most one patch, kept in slot 0.
                        If パッチ <> "" Then
                            ReDim Preserve PACH(0 To 0)
                            PACH(0) = パッチ
                        End If

                        ' Splits the command text on a C or X letter framed by half-width or
                        ' full-width spaces on both sides. Each match ends the previous command at
                        ' the space before the letter, and the next command starts at the letter.
                        ' Example: "C 100,200,10 C 300,400,20" (25 chars) matches at i=12, giving
                        ' "C 100,200,10". At i=22 the rest from index 13 gives "C 300,400,20". The
                        ' first command needs no leading separator. Text under three characters
                        ' yields no command, so COM stays as one empty entry.
                        Dim str_len As Integer = コマンド.Length
                        Dim 開始Index As Integer = 0
                        Dim コマンド数 As Integer = 0
                        For i As Integer = 0 To str_len - 3
                            If コマンド.Substring(i, 3) = " C " Or コマンド.Substring(i, 3) = "　C　" Or コマンド.Substring(i, 3) = "　C " Or コマンド.Substring(i, 3) = " C　" Or コマンド.Substring(i, 3) = " X " Or コマンド.Substring(i, 3) = "　X　" Or コマンド.Substring(i, 3) = "　X " Or コマンド.Substring(i, 3) = " X　" Then
                                ReDim Preserve COM(0 To コマンド数)
                                COM(コマンド数) = Trim(コマンド.Substring(開始Index, i - 開始Index + 1))
                                コマンド数 = コマンド数 + 1
                                開始Index = i + 1
                            End If
                            ' The last window position takes everything from 開始Index to the end,
                            ' including the final two characters the three-character window never
                            ' passes.
                            If (str_len - 3 = i) Then
                                ReDim Preserve COM(0 To コマンド数)
                                COM(コマンド数) = Trim(コマンド.Substring(開始Index, i - 開始Index + 3))
                            End If
                        Next

                        reader.Close()

                        Button_HES作成.Enabled = True
                        TextBox_コメント.ForeColor = Color.Blue
                        TextBox_コメント.Text = "[HES作成]をクリックしてください。"
                        Exit Sub
                    Else

                        ' Chained title: the header values come from this first row only; rows
                        ' after it add only commands and patches.
                        VER_04(0) = D_VER_04
                        SSTART_05(0) = D_SSTART_05
                        INIT_0607(0) = D_INIT_0607
                        MPR0_08(0) = D_MPR0_08
                        MPR1_09(0) = D_MPR1_09
                        MPR2_0A(0) = D_MPR2_0A
                        MPR3_0B(0) = D_MPR3_0B
                        MPR4_0C(0) = D_MPR4_0C
                        MPR5_0D(0) = D_MPR5_0D
                        MPR6_0E(0) = D_MPR6_0E
                        MPR7_0F(0) = D_MPR7_0F
                        LOADSIZE_1417(0) = D_LOADSIZE_1417
                        LOADADDR_181B(0) = D_LOADADDR_181B
                        If HES_最大SIZE = "" Then
                            HES_SIZE(0) = 0
                        Else
                            HES_SIZE(0) = Convert.ToInt32(HES_最大SIZE, 16)
                        End If
                        If D_SOUND_ADDR2 = "" Then
                            SOUND_ADDR2(0) = "0000"
                        Else
                            SOUND_ADDR2(0) = D_SOUND_ADDR2
                        End If
                        IRQ_ADDR(0) = Convert.ToInt32(IRQ2_ADDR, 16)
                        IRQ_DATA(0) = IRQ2_DATA
                        TIRQ_DATA(0) = D_TIRQ_DATA
                        RST_DATA(0) = D_RST_DATA
                        RST_ADDR(0) = Convert.ToInt32(D_RST_ADDR, 16)
                        RST_TYPE(0) = D_RST_TYPE
                        TextBox_タイトル.Text = タイトル_5
                        TextBox_コピーライト.Text = 権利者_9 & " " & 著作権者_7
                        TextBox_その他.Text = "種類 : " & 種類

                        Dim 曲数int = Convert.ToInt32(曲数, 16)
                        Dim BGM数int = Convert.ToInt32(BGM数, 16)
                        Dim SE数int = Convert.ToInt32(SE数, 16)

                        TextBox_曲数.Text = 曲数int
                        TextBox_BGM.Text = BGM数int
                        TextBox_SE.Text = SE数int

                        最大曲No = 曲数int
                        TextBox_LOAD.Text = D_INIT_0607
                        TextBox_MPR0.Text = D_MPR0_08
                        TextBox_MPR1.Text = D_MPR1_09
                        TextBox_MPR2.Text = D_MPR2_0A
                        TextBox_MPR3.Text = D_MPR3_0B
                        TextBox_MPR4.Text = D_MPR4_0C
                        TextBox_MPR5.Text = D_MPR5_0D
                        TextBox_MPR6.Text = D_MPR6_0E
                        TextBox_MPR7.Text = D_MPR7_0F

                        テキスト表示 = True

                        ' i is the chain number the next row must carry, starting at 1. k and P
                        ' are shared indexes into COM and PACH, so each row appends after the
                        ' previous row's entries.
                        Dim i As Integer = 1
                        Dim k As Integer = 0
                        Dim P As Integer = 0

                        Do
                            ' An empty chain number becomes "0", which cannot equal i (at least
                            ' 1), so the chain ends there.
                            If 連結番号 = "" Then
                                連結番号 = 0
                            End If
                            ' The String is compared as a number with i. A row continues the chain
                            ' only when its number is exactly the next expected value; the first
                            ' mismatch finishes the lookup as a success.
                            If i <> 連結番号 Then
                                Button_HES作成.Enabled = True
                                TextBox_コメント.ForeColor = Color.Blue
                                TextBox_コメント.Text = "[HES作成]をクリックしてください。"
                                reader.Close()
                                Exit Sub
                            End If

                            Dim str_len As Integer = コマンド.Length
                            Dim 開始Index As Integer = 0
                            ' A chained row with empty command text adds no entry to COM.
                            If コマンド.Length <> 0 Then
                                For j As Integer = 0 To str_len - 3
                                    If コマンド.Substring(j, 3) = " C " Or コマンド.Substring(j, 3) = "　C　" Or コマンド.Substring(j, 3) = "　C " Or コマンド.Substring(j, 3) = " C　" Or コマンド.Substring(j, 3) = " X " Or コマンド.Substring(j, 3) = "　X　" Or コマンド.Substring(j, 3) = "　X " Or コマンド.Substring(j, 3) = " X　" Then
                                        ReDim Preserve COM(0 To k)
                                        COM(k) = Trim(コマンド.Substring(開始Index, j - 開始Index + 1))
                                        k = k + 1
                                        開始Index = j + 1
                                    End If
                                    ' Unlike the single-row path, k advances after the last
                                    ' command too, so the next row's commands follow rather than
                                    ' overwrite it.
                                    If (str_len - 3 = j) Then
                                        ReDim Preserve COM(0 To k)
                                        COM(k) = Trim(コマンド.Substring(開始Index, j - 開始Index + 3))
                                        k = k + 1
                                    End If
                                Next
                            End If
                            If パッチ <> "" Then
                                ReDim Preserve PACH(0 To P)
                                PACH(P) = パッチ
                                P = P + 1
                            End If

                            i = i + 1
                            ' The rows after the first are taken by chain number alone; their
                            ' selection and CRC columns are read but not tested. Running out of
                            ' lines also finishes the chain as a success.
                            line = reader.ReadLine()
                            If IsNothing(line) Then
                                Button_HES作成.Enabled = True
                                TextBox_コメント.ForeColor = Color.Blue
                                TextBox_コメント.Text = "[HES作成]をクリックしてください。"
                                reader.Close()
                                Exit Sub
                            End If

                            ary = line.Split(vbTab)
                            種別 = ary(0)
                            選択 = ary(1)
                            対応CRC = ary(2)
                            対応CRC_1 = ary(3)
                            タイトル_5 = ary(4)
                            XVER_6 = ary(5)
                            著作権者_7 = ary(6)
                            著作権者_8 = ary(7)
                            権利者_9 = ary(8)
                            ROM_サイズ = ary(9)
                            繰り返し数 = ary(10)
                            繰り返し始点 = ary(11)
                            内蔵RAM = ary(12)
                            種類 = ary(13)
                            ESTART = ary(14)
                            予備_15 = ary(15)
                            予備_16 = ary(16)
                            予備_17 = ary(17)
                            連結番号 = ary(18)
                            D_VER_04 = ary(19)
                            D_SSTART_05 = ary(20)
                            D_INIT_0607 = ary(21)
                            D_MPR0_08 = ary(22)
                            D_MPR1_09 = ary(23)
                            D_MPR2_0A = ary(24)
                            D_MPR3_0B = ary(25)
                            D_MPR4_0C = ary(26)
                            D_MPR5_0D = ary(27)
                            D_MPR6_0E = ary(28)
                            D_MPR7_0F = ary(29)
                            D_LOADSIZE_1417 = ary(30)
                            D_LOADADDR_181B = ary(31)
                            D_SOUND_ADDR2 = ary(32)
                            曲数 = ary(33)
                            BGM数 = ary(34)
                            SE数 = ary(35)
                            IRQ2_ADDR = ary(36)
                            IRQ2_DATA = ary(37)
                            D_TIRQ_DATA = ary(38)
                            D_RST_DATA = ary(39)
                            D_RST_ADDR = ary(40)
                            D_RST_TYPE = ary(41)
                            HES_最大SIZE = ary(42)
                            コマンド = ary(43)
                            パッチ = ary(44)

                        Loop
                    End If
                End If
            End If
            ' Reached only for rows that do not match; a match always leaves through Exit Sub.
            line = reader.ReadLine()
        Loop
        reader.Close()

        初期化_HES_CREAT()
        TextBox_コメント.ForeColor = Color.Red
        TextBox_コメント.Text = "このROMファイルは対応していません。"

    End Sub

    ''' <summary>
    ''' Clears every creation-tab field and disables the create button. COM, PACH, HES_SIZE and
    ''' ROM_FILE keep their old values, but the disabled button keeps them from being used.
    ''' </summary>
    Public Sub 初期化_HES_CREAT()
        TextBox_LOAD.Text = ""
        TextBox_MPR0.Text = ""
        TextBox_MPR1.Text = ""
        TextBox_MPR2.Text = ""
        TextBox_MPR3.Text = ""
        TextBox_MPR4.Text = ""
        TextBox_MPR5.Text = ""
        TextBox_MPR6.Text = ""
        TextBox_MPR7.Text = ""
        TextBox_タイトル.Text = ""
        TextBox_コピーライト.Text = ""
        TextBox_その他.Text = ""
        TextBox_曲数.Text = ""
        TextBox_BGM.Text = ""
        TextBox_SE.Text = ""
        TextBox_コメント.ForeColor = Color.Black
        TextBox_コメント.Text = ""
        Button_HES作成.Enabled = False
        テキスト表示 = False
    End Sub

    ''' <summary>
    ''' Resets the edit tab's controls and disables the edit button. HES_EDIT_FILE and the
    ''' song-table fields are left as they were.
    ''' </summary>
    Public Sub 初期化_HES_EDIT()
        TextBox_HES_E_ファイル.Text = ""
        ListView_HES_E.Items.Clear()
        RichTextBox_HES_E.Clear()
        Label_HES_E_TRACK数.Text = "0"
        Label_HES_E_使用できる曲No.Text = "0 - 0"
        Label_HES_E_トラック表示.Text = "トラック : -"
        Label_SONG_NO表示.Text = "S-No : -"
        Button_HES_E_編集.Enabled = False
    End Sub

    Private Sub Button_クリア_Click(sender As Object, e As EventArgs) Handles Button_HES_E_クリア.Click
        RichTextBox_HES_E.Clear()
        ' The Integer 0 is converted to the text "0".
        Label_HES_E_TRACK数.Text = 0
        Label_HES_E_トラック表示.Text = "トラック : -"
        Label_SONG_NO表示.Text = "S-No : -"
    End Sub

    Private Sub Button_NSF作成_Click(sender As Object, e As EventArgs) Handles Button_HES作成.Click
        ' ReDim yields a zero-filled buffer with indexes 0 to HES_SIZE(0) - 1; for example "40000"
        ' gives 262144 bytes.
        ReDim HES_CREATE_FILE(0 To HES_SIZE(0) - 1)

        ' Commands run first, then patches, then the header, so header, IRQ and RST bytes written
        ' last overwrite anything a copy or patch put at the same offsets.
        ' A title without commands leaves COM(0) empty, as PACH below.
        If COM(0) <> "" Then
            For I = 0 To COM.Length - 1
                コマンド実行(COM(I))
            Next
        End If
        ' Patches run in table order, so a later patch overwrites an earlier one at the same
        ' offset.
        Dim P_LEN As Integer = PACH.Length
        If PACH(0) <> "" Then
            For I = 0 To P_LEN - 1
                パッチ実行(PACH(I))
            Next
        End If

        HESヘッダ作成()

        Dim HESファイル名 As String
        ' The file name comes from either the source ROM's name or the title text box, depending
        ' on this setting.
        If My.Settings.ファイル名設定 = True Then
            HESファイル名 = Path.GetFileNameWithoutExtension(HES_Creat_Name)
        Else
            HESファイル名 = TextBox_タイトル.Text
        End If

        ' The extra suffix is added only for PCE output and only when that setting is on.
        If RadioButton_形式PCE.Checked = True AndAlso My.Settings.PCEフォーマット名語尾選択 = True Then
            HESファイル名 = HESファイル名 & My.Settings.PCEフォーマット語尾名
        End If

        ' With folder selection on, the user picks the path. Otherwise the file goes straight into
        ' the stored folder, and FileMode.Create replaces any file of the same name without
        ' asking.
        If My.Settings.保存フォルダ選択 = True Then
            SaveFileDialog1.FileName = HESファイル名
            SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
            SaveFileDialog1.AddExtension = True
            If RadioButton_形式HES.Checked = True Then
                SaveFileDialog1.Filter = "hesファイル(*.hes)|*.hes"
            Else
                SaveFileDialog1.Filter = "pceファイル(*.pce)|*.pce"
            End If

            If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim Saved_FileName As String = SaveFileDialog1.FileName

                Dim fs As New System.IO.FileStream( _
                    Saved_FileName, _
                    System.IO.FileMode.Create, _
                    System.IO.FileAccess.Write)
                fs.Write(HES_CREATE_FILE, 0, HES_CREATE_FILE.Length)
                fs.Close()

                TextBox_コメント.Text = "HESファイルを作成しました。"
                TextBox_コメント.ForeColor = Color.Blue
            End If
        Else
            ' The title is required only when it is the source of the file name.
            If My.Settings.ファイル名設定 = False AndAlso TextBox_タイトル.Text = "" Then
                MsgBox("曲名を入力してください。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "曲名エラー")
                Exit Sub
            End If
            If Directory.Exists(My.Settings.保存フォルダ名) Then

                Dim 拡張子 As String
                If RadioButton_形式HES.Checked = True Then
                    拡張子 = ".hes"
                Else
                    拡張子 = ".pce"
                End If

                ' The name is joined to the folder as it is, with no character filtering.
                Dim DefaultPATH As String = My.Settings.保存フォルダ名 & "\" & HESファイル名 & 拡張子

                Dim fs As New System.IO.FileStream( _
                    DefaultPATH, _
                    System.IO.FileMode.Create, _
                System.IO.FileAccess.Write)
                fs.Write(HES_CREATE_FILE, 0, HES_CREATE_FILE.Length)
                fs.Close()

                TextBox_コメント.Text = "HESファイルを作成しました。"
                TextBox_コメント.ForeColor = Color.Blue
            Else
                MsgBox("保存フォルダ：「" & My.Settings.保存フォルダ名 & "」" & vbCrLf & vbCrLf & "保存フォルダが存在しません。" & vbCrLf & "「保存設定」で保存フォルダを再設定してください。", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "保存フォルダエラー")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Parses a command of the form letter, space, then three hex numbers separated by commas:
    ''' source, destination and length. Only "C" copies, from ROM_FILE to HES_CREATE_FILE; any other
    ''' letter is parsed and then ignored. Example: "C 100,200,10" has commas at 5 and 9. That gives
    ''' source 0x100 = 256, destination 0x200 = 512 and length 0x10 = 16, so ROM bytes 256 to 271
    ''' land at 512 to 527.
    ''' </summary>
    Private Sub コマンド実行(ByVal コマンド文字列 As String)
        Dim Commander As String = コマンド文字列.Substring(0, 1)
        Dim str_len As Integer = コマンド文字列.Length
        ' Room for two comma positions only; a third comma makes the index overflow, and fewer
        ' than two leaves zeros that produce negative substring lengths.
        Dim Index(0 To 1) As Integer
        Dim ストレージ As Integer = 0
        For i As Integer = 0 To str_len - 1
            If コマンド文字列.Substring(i, 1) = "," Then
                Index(ストレージ) = i
                ストレージ = ストレージ + 1
            End If
        Next

        ' The first number starts at index 2, just after the letter and its space.
        Dim Convert1 As Integer = Convert.ToInt32(コマンド文字列.Substring(2, Index(0) - 2), 16)
        Dim Convert2 As Integer = Convert.ToInt32(コマンド文字列.Substring(Index(0) + 1, Index(1) - Index(0) - 1), 16)
        Dim Convert3 As Integer = Convert.ToInt32(コマンド文字列.Substring(Index(1) + 1, str_len - Index(1) - 1), 16)

        If Commander = "C" Then
            For i = 0 To Convert3 - 1
                HES_CREATE_FILE(Convert2 + i) = ROM_FILE(Convert1 + i)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Applies a patch written as "START-END[bytes" or "ADDR[bytes", with hex addresses and two hex
    ''' digits per byte, each byte followed by one separator character. Example: "1F0-1F2[12 34 56]"
    ''' finds '-' at 3 and '[' at 7. That writes 0x12, 0x34 and 0x56 to offsets 496, 497 and 498.
    ''' "200[FF]" writes one byte at 512.
    ''' </summary>
    Private Sub パッチ実行(ByVal パッチ文字列 As String)
        Dim パッチIndex As String = パッチ文字列.Length
        Dim パッチフラグ As Boolean = False
        Dim パッチ開始 As Integer
        Dim パッチ終了 As Integer
        Dim パッチSTART As Integer
        Dim パッチEND As Integer
        Dim パッチ数値SET As Integer
        Dim PTII As Integer
        Dim パッチ実 As Integer
        Dim パッチデータ(0 To 0) As Byte

        ' Looks for the first '-' anywhere in the string; without one, the patch is a single
        ' address.
        For i = 0 To パッチIndex - 1
            If パッチ文字列.Substring(i, 1) = "-" Then
                パッチ開始 = i
                パッチフラグ = True
                Exit For
            End If
        Next

        For i = 0 To パッチIndex - 1
            If パッチ文字列.Substring(i, 1) = "[" Then
                パッチ終了 = i
                パッチ数値SET = i + 1
                Exit For
            End If
        Next

        If パッチフラグ = True Then
            パッチSTART = Convert.ToInt32(パッチ文字列.Substring(0, パッチ開始), 16)
            パッチEND = Convert.ToInt32(パッチ文字列.Substring(パッチ開始 + 1, パッチ終了 - パッチ開始 - 1), 16)
            パッチ実 = パッチEND - パッチSTART + 1
        Else
            パッチSTART = Convert.ToInt32(パッチ文字列.Substring(0, パッチ終了), 16)
            パッチEND = パッチSTART
            パッチ実 = 1
        End If

        ' The byte count comes from the address range, not from how many values follow '['; data
        ' shorter than the range makes Substring throw.
        ReDim パッチデータ(0 To パッチ実 - 1)

        For i = 0 To パッチ実 - 1
            パッチデータ(i) = Convert.ToInt32(パッチ文字列.Substring(パッチ数値SET, 2), 16)
            パッチ数値SET = パッチ数値SET + 3
        Next

        PTII = 0
        ' Inclusive range; END equal to START writes exactly one byte.
        For i = パッチSTART To パッチEND
            HES_CREATE_FILE(i) = パッチデータ(PTII)
            PTII = PTII + 1
        Next

    End Sub

    ''' <summary>
    ''' Writes the header fields and two fixed blocks into HES_CREATE_FILE. It runs after commands
    ''' and patches, so its bytes win at any shared offset.
    ''' </summary>
    Private Sub HESヘッダ作成()
        HES_CREATE_FILE(0) = Asc("H")
        HES_CREATE_FILE(1) = Asc("E")
        HES_CREATE_FILE(2) = Asc("S")
        HES_CREATE_FILE(3) = Asc("M")
        ' ST2_INT1 with (0, 2) takes the first two hex characters of a one-byte field.
        HES_CREATE_FILE(4) = ST2_INT1(VER_04(0), 0, 2)
        HES_CREATE_FILE(5) = ST2_INT1(SSTART_05(0), 0, 2)
        ' Four hex characters stored low byte first. For example, "E000" puts 0x00 in byte 6 and
        ' 0xE0 in byte 7.
        HES_CREATE_FILE(6) = ST2_INT1(INIT_0607(0), 2, 2)
        HES_CREATE_FILE(7) = ST2_INT1(INIT_0607(0), 0, 2)
        HES_CREATE_FILE(8) = ST2_INT1(MPR0_08(0), 0, 2)
        HES_CREATE_FILE(9) = ST2_INT1(MPR1_09(0), 0, 2)
        HES_CREATE_FILE(10) = ST2_INT1(MPR2_0A(0), 0, 2)
        HES_CREATE_FILE(11) = ST2_INT1(MPR3_0B(0), 0, 2)
        HES_CREATE_FILE(12) = ST2_INT1(MPR4_0C(0), 0, 2)
        HES_CREATE_FILE(13) = ST2_INT1(MPR5_0D(0), 0, 2)
        HES_CREATE_FILE(14) = ST2_INT1(MPR6_0E(0), 0, 2)
        HES_CREATE_FILE(15) = ST2_INT1(MPR7_0F(0), 0, 2)
        HES_CREATE_FILE(16) = Asc("D")
        HES_CREATE_FILE(17) = Asc("A")
        HES_CREATE_FILE(18) = Asc("T")
        HES_CREATE_FILE(19) = Asc("A")
        ' Eight hex characters reversed into four little-endian bytes. For example, "00012345"
        ' gives bytes 20 to 23 as 45 23 01 00.
        HES_CREATE_FILE(20) = ST2_INT1(LOADSIZE_1417(0), 6, 2)
        HES_CREATE_FILE(21) = ST2_INT1(LOADSIZE_1417(0), 4, 2)
        HES_CREATE_FILE(22) = ST2_INT1(LOADSIZE_1417(0), 2, 2)
        HES_CREATE_FILE(23) = ST2_INT1(LOADSIZE_1417(0), 0, 2)
        HES_CREATE_FILE(24) = ST2_INT1(LOADADDR_181B(0), 6, 2)
        HES_CREATE_FILE(25) = ST2_INT1(LOADADDR_181B(0), 4, 2)
        HES_CREATE_FILE(26) = ST2_INT1(LOADADDR_181B(0), 2, 2)
        HES_CREATE_FILE(27) = ST2_INT1(LOADADDR_181B(0), 0, 2)
        ' Unlike the other multibyte fields, this one is stored high byte first; ファイル確認 reads
        ' bytes 28 and 29 in the same order to find the song table.
        HES_CREATE_FILE(28) = ST2_INT1(SOUND_ADDR2(0), 0, 2)
        HES_CREATE_FILE(29) = ST2_INT1(SOUND_ADDR2(0), 2, 2)
        ' Both header bytes 30 and 31 get the song count; the edit tab reads byte 30 as the
        ' highest usable song number and byte 31 as the track count.
        HES_CREATE_FILE(30) = 最大曲No
        HES_CREATE_FILE(31) = 最大曲No

        'IRQ2
        HES_CREATE_FILE(IRQ_ADDR(0) + 0) = &H40
        ' The 16-byte block at IRQ_ADDR mixes fixed bytes with the IRQ, TIRQ and RST addresses,
        ' each stored low byte first.
        HES_CREATE_FILE(IRQ_ADDR(0) + 1) = &HFF
        HES_CREATE_FILE(IRQ_ADDR(0) + 2) = &HFF
        HES_CREATE_FILE(IRQ_ADDR(0) + 3) = &HFF
        HES_CREATE_FILE(IRQ_ADDR(0) + 4) = &HFF
        HES_CREATE_FILE(IRQ_ADDR(0) + 5) = &HFF
        HES_CREATE_FILE(IRQ_ADDR(0) + 6) = &HF0
        HES_CREATE_FILE(IRQ_ADDR(0) + 7) = &HFF
        HES_CREATE_FILE(IRQ_ADDR(0) + 8) = ST2_INT1(IRQ_DATA(0), 2, 2)
        HES_CREATE_FILE(IRQ_ADDR(0) + 9) = ST2_INT1(IRQ_DATA(0), 0, 2)
        HES_CREATE_FILE(IRQ_ADDR(0) + 10) = ST2_INT1(TIRQ_DATA(0), 2, 2)
        HES_CREATE_FILE(IRQ_ADDR(0) + 11) = ST2_INT1(TIRQ_DATA(0), 0, 2)
        HES_CREATE_FILE(IRQ_ADDR(0) + 12) = &HF0
        HES_CREATE_FILE(IRQ_ADDR(0) + 13) = &HFF
        HES_CREATE_FILE(IRQ_ADDR(0) + 14) = ST2_INT1(RST_DATA(0), 2, 2)
        HES_CREATE_FILE(IRQ_ADDR(0) + 15) = ST2_INT1(RST_DATA(0), 0, 2)

        'RST
        Dim RST_DATA_ As Byte()
        If RST_TYPE(0) = "3F" Then
            ' Clone keeps the patches below from changing the resource arrays, so a second build
            ' starts from the unmodified template.
            RST_DATA_ = RST_3F.Clone
        Else
            RST_DATA_ = RST_2F.Clone
        End If

        ' Fixed offsets inside the template receive MPR2 to MPR6 and the INIT address, low byte at
        ' 138 and high byte at 139; the template must therefore hold at least 140 bytes.
        RST_DATA_(10) = ST2_INT1(MPR2_0A(0), 0, 2)
        RST_DATA_(14) = ST2_INT1(MPR3_0B(0), 0, 2)
        RST_DATA_(18) = ST2_INT1(MPR4_0C(0), 0, 2)
        RST_DATA_(22) = ST2_INT1(MPR5_0D(0), 0, 2)
        RST_DATA_(26) = ST2_INT1(MPR6_0E(0), 0, 2)
        RST_DATA_(138) = ST2_INT1(INIT_0607(0), 2, 2)
        RST_DATA_(139) = ST2_INT1(INIT_0607(0), 0, 2)

        ' Copies the whole patched template into the output at RST_ADDR(0); it must fit inside
        ' HES_SIZE(0).
        For i = 0 To RST_DATA_.Length - 1
            HES_CREATE_FILE(RST_ADDR(0) + i) = RST_DATA_(i)
        Next

    End Sub


    ''' <summary>
    ''' Parses a substring as hex. For example, ("E000", 2, 2) reads "00" and returns 0, and
    ''' ("E000", 0, 2) returns 224. A string too short for the requested slice throws.
    ''' </summary>
    Public Function ST2_INT1(ByVal 文字列 As String, ByVal 抜き取り1 As Integer, 抜き取り2 As Integer) As Integer
        Dim ST16 As Integer = Convert.ToInt32(文字列.Substring(抜き取り1, 抜き取り2), 16)
        Return ST16
    End Function

    ''' <summary>
    ''' Checks each line of the text box as a 1-based song number, then writes the track count to
    ''' byte 31 and the zero-based numbers into the 256-byte table at SONG_ADDR. Then it saves a
    ''' copy through the dialog.
    ''' </summary>
    Private Sub Button_NSF編集_Click(sender As Object, e As EventArgs) Handles Button_HES_E_編集.Click
        Dim MAX_SETA As Integer = RichTextBox_HES_E.Lines.Length
        If MAX_SETA = 0 Then
            MsgBox("入力されていません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "入力エラー")
            Exit Sub
        End If
        ' With 256 lines the last one must be empty, so at most 255 non-empty tracks pass; this
        ' fits the byte stored in header byte 31.
        If MAX_SETA = 256 Then
            If RichTextBox_HES_E.Lines(255).Length <> 0 Then
                MsgBox("トラック数が256以上は編集できません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "トラック数エラー1")
                Exit Sub
            End If
        ElseIf MAX_SETA >= 257 Then
            MsgBox("トラック数が256以上は編集できません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "トラック数エラー2")
            Exit Sub
        End If

        Dim エラーフラグ As Boolean = False
        Dim トラックNo(0 To 255) As Byte
        For I As Integer = 0 To MAX_SETA - 1
            Dim 入力値 As String = RichTextBox_HES_E.Lines(I)
            If IsNumeric(入力値) = True Then
                ' The text is compared as a number. Values must be 1 to MAX_SONG_No; for example,
                ' with a maximum of 20, "5" is stored as 4 and "21" is rejected.
                If 入力値 > MAX_SONG_No OrElse 入力値 = 0 Then
                    エラーフラグ = True
                    MsgBox("トラック" & I + 1 & "が使用可能[S-No]ではありません。(1-" & MAX_SONG_No & "まで)", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "S-Noエラー")
                    文字検索フォーカス移動(入力値)
                    Exit For
                End If
                入力値 = 入力値 - 1
                トラックNo(I) = 入力値
            Else
                ' Only a trailing empty line is dropped from the count; an empty line anywhere
                ' else is an error.
                If 入力値.Length = 0 Then
                    If I = MAX_SETA - 1 Then
                        MAX_SETA = MAX_SETA - 1
                        Exit For
                    End If
                    エラーフラグ = True
                    MsgBox("トラック" & I + 1 & "が入力されていません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "入力エラー")
                    文字検索フォーカス移動(入力値)
                    Exit For
                Else
                    エラーフラグ = True
                    MsgBox("トラック" & I + 1 & "が数値ではありません。", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "数値エラー")
                    文字検索フォーカス移動(入力値)
                    Exit For
                End If
            End If
        Next

        If エラーフラグ = True Then
            ReDim トラックNo(0 To 255)
            Exit Sub
        End If

        ' MAX_SETA is at most 255 here. The table is fully cleared before the new numbers go in,
        ' so entries beyond the new track count read as zero.
        HES_EDIT_FILE(31) = MAX_SETA
        For I As Integer = 0 To 255
            ' HES_EDIT_FILE is changed before the dialog opens, so cancelling still leaves these
            ' edits in memory for the next save.
            HES_EDIT_FILE(SONG_ADDR + I) = 0
        Next

        For I As Integer = 0 To MAX_SETA - 1
            HES_EDIT_FILE(SONG_ADDR + I) = トラックNo(I)
        Next

        SaveFileDialog1.FileName = Path.GetFileNameWithoutExtension(HES_Edit_Name) & " (S-No編集)"
        SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
        SaveFileDialog1.AddExtension = True

        ' The output keeps the input's extension family, .pce or .hes.
        If Path.GetExtension(HES_Edit_Name) = ".PCE" OrElse _
            Path.GetExtension(HES_Edit_Name) = ".pce" Then
            SaveFileDialog1.Filter = "pceファイル(*.pce)|*.pce"
        Else
            SaveFileDialog1.Filter = "hesファイル(*.hes)|*.hes"
        End If

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim Saved_FileName As String = SaveFileDialog1.FileName

            Dim fs As New System.IO.FileStream( _
                Saved_FileName, _
                System.IO.FileMode.Create, _
                System.IO.FileAccess.Write)
            fs.Write(HES_EDIT_FILE, 0, HES_EDIT_FILE.Length)
            fs.Close()

            MsgBox("出力先：" & SaveFileDialog1.FileName & vbCrLf & vbCrLf & _
                   "曲順を編集しました。", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "完了")
        End If

    End Sub


    ''' <summary>
    ''' Selects the first place the bad text occurs anywhere in the box, which may be inside another
    ''' line. For example, searching "1" can stop inside "12". It then updates the position labels.
    ''' </summary>
    Public Sub 文字検索フォーカス移動(ByVal 検索文字 As String)
        Dim I As Integer = -1
        ' An empty line has nothing to select (and Mono's Find throws on an empty string).
        If 検索文字 <> "" Then I = RichTextBox_HES_E.Find(検索文字)
        If I > -1 Then
            RichTextBox_HES_E.Select(I, 検索文字.Length)
            RichTextBox_HES_E.Focus()
        End If
        トラック表示()
    End Sub

    Private Sub Button_曲Noコピー_Click(sender As Object, e As EventArgs) Handles Button_HES_E_曲Noコピー.Click
        ' With OrElse, the confirmation box appears only when the box already holds text; any
        ' answer other than No replaces the contents.
        If RichTextBox_HES_E.Text = "" OrElse MsgBox("編集中のデータが削除されますがよろしいですか？", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "現在の[S-No]全コピー") <> MsgBoxResult.No Then
            RichTextBox_HES_E.Clear()
            If ListView_HES_E.Items.Count = 0 Then
                Exit Sub
            End If
            ' Writes each current song number plus one on its own line, with a trailing line
            ' break; the edit button accepts the empty last line that leaves.
            For I As Integer = 0 To 現在曲数 - 1
                Dim 曲No As Byte = HES_現在_SNo(I) + 1
                RichTextBox_HES_E.AppendText(曲No & vbCrLf)
            Next
            RichTextBox_HES_E.Select(0, 0)
            RichTextBox_HES_E.Focus()
            トラック表示()
        End If
    End Sub

    ''' <summary>
    ''' Counts lines, leaving out a final empty one. For example, "3", "5" and a trailing break give
    ''' 2 tracks.
    ''' </summary>
    Private Sub RichTextBox_EDIT_TextChanged(sender As Object, e As EventArgs) Handles RichTextBox_HES_E.TextChanged
        Dim MAX_SETA As Integer = RichTextBox_HES_E.Lines.Length
        If MAX_SETA = 0 Then
            Exit Sub
        End If
        Dim トラック数 As Integer = 0
        For I As Integer = 0 To MAX_SETA - 1
            If RichTextBox_HES_E.Lines(I).Length = 0 AndAlso I = MAX_SETA - 1 Then
                Exit For
            End If
            トラック数 = トラック数 + 1
        Next
        Label_HES_E_TRACK数.Text = トラック数
        トラック表示()
    End Sub
    ''' <summary>
    ''' Caret moves by click or key also refresh the track and song labels.
    ''' </summary>
    Private Sub RichTextBox_EDIT_TextChanged2(sender As Object, e As EventArgs) Handles RichTextBox_HES_E.Click, RichTextBox_HES_E.KeyUp, RichTextBox_HES_E.KeyDown
        トラック表示()
    End Sub

    ''' <summary>
    ''' Finds the caret's line by counting line-feed characters before SelectionStart, then shows
    ''' that line number and its text. Example: in "3", LF, "5", LF, "7" with the caret at 4, the
    ''' line feeds at 1 and 3 both lie before it, so cnt is 3 and the label shows 7. An empty
    ''' current line shows "-".
    ''' </summary>
    Public Sub トラック表示()
        If RichTextBox_HES_E.Text <> "" Then

            Dim 本文 As String = RichTextBox_HES_E.Text
            Dim pos As Integer = RichTextBox_HES_E.SelectionStart
            Dim cnt As Integer = 1
            Dim prev_pos As Integer = 0
            Dim cr_pos As Integer
            Do
                cr_pos = 本文.IndexOf(vbLf, prev_pos)
                If cr_pos < 0 Or cr_pos >= pos Then
                    Exit Do
                End If
                prev_pos = cr_pos + 1
                cnt += 1
            Loop

            Dim 曲数表示 As String = "-"
            If RichTextBox_HES_E.Lines(cnt - 1).Length = 0 Then
                曲数表示 = "-"
            Else
                曲数表示 = RichTextBox_HES_E.Lines(cnt - 1)
            End If
            Label_HES_E_トラック表示.Text = "トラック : " & cnt
            Label_SONG_NO表示.Text = "S-No : " & 曲数表示
        End If

    End Sub

    Private Sub コピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles コピーToolStripMenuItem.Click
        ' Copy and cut act only when something is selected.
        If RichTextBox_HES_E.SelectionLength > 0 Then
            RichTextBox_HES_E.Copy()
        End If

    End Sub

    Private Sub ペーストToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ペーストToolStripMenuItem.Click
        Dim idat As IDataObject
        idat = Clipboard.GetDataObject()
        ' Pastes only when the clipboard holds text; pasted text still goes through the edit
        ' button's line checks.
        If Not (idat Is Nothing) Then
            If idat.GetDataPresent(DataFormats.Text) Then
                RichTextBox_HES_E.Paste()
            End If
        End If
    End Sub

    Private Sub 切り取りToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 切り取りToolStripMenuItem.Click
        If RichTextBox_HES_E.SelectionLength > 0 Then
            RichTextBox_HES_E.Cut()
        End If
    End Sub

    Private Sub 元に戻すToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 元に戻すToolStripMenuItem.Click
        If RichTextBox_HES_E.CanUndo Then
            RichTextBox_HES_E.Undo()
            ' Clearing the undo buffer right after undoing leaves one level of undo at a time.
            RichTextBox_HES_E.ClearUndo()
        End If
    End Sub

    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RichTextBox_HES_E.KeyPress
        ' Only digits, backspace and Enter (one song number a line) get through typing. Pasted text
        ' skips this check, which is why the edit button checks every line again.
        If (e.KeyChar < "0"c Or e.KeyChar > "9"c) And e.KeyChar <> vbBack And e.KeyChar <> vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub コマンドパッチ表示ToolStripMenuItem_Click(sender As Object, e As EventArgs)
        コマンドパッチ.Show()
    End Sub

    Private Sub 対応タイトルToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 対応タイトルToolStripMenuItem1.Click
        対応タイトル.Show()
    End Sub

    ''' <summary>
    ''' Opens the settings dialog modally, with this form as owner.
    ''' </summary>
    Private Sub 保存設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存設定ToolStripMenuItem1.Click
        Dim 保存設定 As New 保存設定
        保存設定.ShowDialog(Me)
    End Sub

    Private Sub がんばれゴエモンToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim がんばれゴエモン As New メドレーゴエモン
        がんばれゴエモン.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Shows the help form without blocking this one.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        曲順編集方法.Show()
    End Sub
End Class
