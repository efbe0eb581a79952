' Computes a table-driven CRC-32 of ROM_DATA into the CRC field as eight hex digits, filling
' CRC32Table first if its entry 1 is still zero.
Partial Public Class Form1
    Inherits Form


    ''ファイルデータの格納


    ''高速なCRC計算
    Public Sub CRC計算()
        'CRC初期化
        Dim CRC As Integer
        Dim tmp As Integer
        Dim str_Renamed As String
        Dim i As Integer

        If CRC32Table(1) = 0 Then SetCRC32Table()

        CRC = -1
        For i = 0 To ROM_DATA.Length - 1
            tmp = (ROM_DATA(i) Xor CRC And &HFFS)
            ' Clearing the low byte, dividing by 256 and keeping 24 bits shifts the signed value
            ' right by 8 without sign fill.
            CRC = ((CRC And &HFFFFFF00) \ 256 And &HFFFFFF) Xor CRC32Table(tmp)
        Next
        CRC = CRC Xor -1
        str_Renamed = Hex(CRC)
        'CRCが短い場合、0で補う
        If Len(str_Renamed) < 8 Then
            ' For example, Hex gives "1A2B3C", which becomes "001A2B3C".
            str_Renamed = New String("0"c, 8 - Len(str_Renamed)) & str_Renamed
        End If
        'ファイルが0バイトの時、CRCも000で返す
        If ROM_DATA.Length = 0 Then
            Me.CRC = "00000000"
        Else
            Me.CRC = str_Renamed
        End If
    End Sub
End Class
