''' <summary>
''' What the tool's windows share: the copy commands and patches of the title in hand (コマンドパッチ
''' lists them), and the CRC-32 that identifies an image.
''' </summary>
Module Module1

    ''' <summary>The title's copy commands, one per entry.</summary>
    Public COM() As String
    ''' <summary>The title's patches, one per entry; a single "" entry means none.</summary>
    Public PACH() As String

    ''' <summary>
    ''' The standard CRC-32 (reflected polynomial EDB88320) of data(startIdx) to data(endIdx), both
    ''' included, as 8 upper-case hex digits.
    ''' </summary>
    Public Function CRC計算(data As Byte(), startIdx As Integer, endIdx As Integer) As String
        Dim crc As UInteger = &HFFFFFFFFUI
        For i As Integer = startIdx To endIdx
            crc = crc Xor data(i)
            For bit As Integer = 0 To 7
                If (crc And 1UI) = 1UI Then
                    crc = (crc >> 1) Xor &HEDB88320UI
                Else
                    crc = crc >> 1
                End If
            Next
        Next
        Return Hex(crc Xor &HFFFFFFFFUI).PadLeft(8, "0"c)
    End Function

End Module
