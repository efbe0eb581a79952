' Reads a dropped .nes, .fds or .rom file whole into ROM_FILE, and for .fds files of a recognised
' size computes a CRC with Module1.CRC計算 over each 65500-byte block, showing up to four results.
' Control runs from the DragDrop handler through 拡張子判定 to ファイル読込 and then ファイル確認, which share the
' file name and both byte arrays as fields. Only the .fds branch of ファイル確認 acts, so other
' extensions are read but change nothing on screen.
Imports System.IO
Public Class Form5
    Dim FullFileName As String
    Dim ROM_FILE() As Byte
    Dim NSF_FILE() As Byte
    Private Sub Form5_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    'D&D時のイベント
    Private Sub TextBox_ファイル名_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        Try
            ' Only the first of the dropped files is used; any exception in the chain below ends
            ' in the ERR11 message box.
            FullFileName = e.Data.GetData(DataFormats.FileDrop)(0)  'ドラッグされたファイル名を取得

            拡張子判定()

        Catch ex As Exception
            MsgBox("エラーが発生したため現在の作業を中止します。[ERR11]", MsgBoxStyle.Critical, "エラー")
        End Try

    End Sub


    'ドラッグされているものがファイルならカーソル変更
    Private Sub TextBox_ファイル名_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        ' Only file drops get the Copy effect, so other dragged data cannot be dropped.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary>
    ''' The extension match is case-sensitive, so a mixed-case name such as ".Nes" is ignored.
    ''' </summary>
    Sub 拡張子判定()
        'ファイル名よりROM拡張子判定
        If Path.GetExtension(FullFileName) = ".NES" Or Path.GetExtension(FullFileName) = ".nes" Then
            'ファイル読込
            ファイル読込()

            'ファイルサイズ＆CRC計算
            ファイル確認()

        ElseIf Path.GetExtension(FullFileName) = ".FDS" Or Path.GetExtension(FullFileName) = ".fds" Then
            'ファイル読込
            ファイル読込()

            'ファイルサイズ＆CRC計算
            ファイル確認()

        ElseIf Path.GetExtension(FullFileName) = ".ROM" Or Path.GetExtension(FullFileName) = ".rom" Then
            'ファイル読込
            ファイル読込()

            'ファイルサイズ＆CRC計算
            ファイル確認()

        End If
    End Sub
    Sub ファイル読込()
        Dim F_File As New System.IO.FileStream(FullFileName, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        ' ReDim takes an upper bound, hence Length - 1.
        ReDim ROM_FILE(F_File.Length - 1)
        Dim br As New System.IO.BinaryReader(F_File)
        br.Read(ROM_FILE, 0, ROM_FILE.Length)
        br.Close()
        F_File.Close()
    End Sub
    Sub ファイル確認()
        Dim current_CRC As String
        Dim current_CRC_1B As String
        Dim current_CRC_2A As String
        Dim current_CRC_2B As String

        'FDS
        If Path.GetExtension(FullFileName) = ".FDS" Or Path.GetExtension(FullFileName) = ".fds" Then

            'ファイルサイズ
            Dim file_size As Integer
            ' Accepted sizes are 65500 bytes times 1, 2 or 4, each with or without a 16-byte
            ' header.
            If ROM_FILE.Length = 65516 Or ROM_FILE.Length = 131016 Or ROM_FILE.Length = 262016 Then
                RadioButton_ヘッダあり.Checked = True

                'NSF切り出し
                file_size = ROM_FILE.Length - 16 'ファイルサイズ

                ' For example, 131016 bytes gives file_size 131000 and copies ROM_FILE(16..131015)
                ' into NSF_FILE(0..130999).
                ReDim NSF_FILE(file_size - 1)  'CRC計算する部分のファイルを再定義
                For i = 0 To file_size - 1
                    NSF_FILE(i) = ROM_FILE(i + 16)
                Next

            ElseIf ROM_FILE.Length = 65500 Or ROM_FILE.Length = 131000 Or ROM_FILE.Length = 262000 Then
                RadioButton_ヘッダなし.Checked = True

                'NSF切り出し
                file_size = ROM_FILE.Length

                ReDim NSF_FILE(file_size - 1)  'CRC計算する部分のファイルを再定義
                For i = 0 To file_size - 1
                    NSF_FILE(i) = ROM_FILE(i)
                Next

            End If

            'CRC計算
            If ROM_FILE.Length = 65516 Or ROM_FILE.Length = 65500 Then
                current_CRC = Module1.CRC計算(NSF_FILE, 58, NSF_FILE.Length - 1)
                TextBox_1A.Text = current_CRC
                TextBox_1B.Text = "--------"
                TextBox_2A.Text = "--------"
                TextBox_2B.Text = "--------"

            ElseIf ROM_FILE.Length = 131000 Or ROM_FILE.Length = 131016 Then
                ' Each 65500-byte block is checked from its 59th byte, so the second block starts
                ' at 65500 + 58 = 65558.
                current_CRC = Module1.CRC計算(NSF_FILE, 58, 65499)
                current_CRC_1B = Module1.CRC計算(NSF_FILE, 65558, NSF_FILE.Length - 1)
                TextBox_1A.Text = current_CRC
                TextBox_1B.Text = current_CRC_1B
                TextBox_2A.Text = "--------"
                TextBox_2B.Text = "--------"

            ElseIf ROM_FILE.Length = 262000 Or ROM_FILE.Length = 262016 Then
                current_CRC = Module1.CRC計算(NSF_FILE, 58, 65499)
                current_CRC_1B = Module1.CRC計算(NSF_FILE, 65558, 130999)
                current_CRC_2A = Module1.CRC計算(NSF_FILE, 131058, 196499)
                current_CRC_2B = Module1.CRC計算(NSF_FILE, 196558, NSF_FILE.Length - 1)
                TextBox_1A.Text = current_CRC
                TextBox_1B.Text = current_CRC_1B
                TextBox_2A.Text = current_CRC_2A
                TextBox_2B.Text = current_CRC_2B

            End If

        End If


    End Sub
End Class
