' Searches the loaded ROM byte array ArDataPCE for a code pattern of one to four bytes, built by
' コードランド from the ROM search combo box and a text box, and lists each hit through the result
' display routines. The SPC7110 routine scans offsets 0x8000 and up in each of the first sixteen
' 64 KiB banks four times. It tags those hits with a bank base from CRAT_INFO plus 0, 0x10, 0x20
' or 0x30, then scans the whole array once more through 検索結果表示_ROM. The special routine splits the
' array into two halves and tags hits with 0x40 or 0x80. Both add a "なし" row carrying the pattern
' label when nothing matched.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "検索"
    ''' <summary>
    ''' Every length branch below has the same shape: four LandIndex passes, sixteen banks per pass,
    ''' and a window from 0x8000 within each bank, followed by one unbanked scan of the whole array.
    ''' </summary>
    Public Sub ROM検索_コードランド_SPC7110() 'Fix、割り込み命令、RTSの命令コード部分をランド
        Dim SelectLAND As Object
        Dim StartAdds, EndAdds, SIKIIN, LandIndex As Integer
        Dim BankCount As Integer
        Dim LAND_N_Flag_B As Boolean = False
        ' Row 0 of CRAT_INFO for the current ROM_MODE gives the first bank value; LandIndex is
        ' added to it for every banked hit.
        StartAdds = CRAT_INFO(ROM_MODE, 0, 0)
        EndAdds = CRAT_INFO(ROM_MODE, 1, 0)
        ' The combo index is shifted down by one, so the first combo item passes -1. Elements 0 to
        ' 3 of the result are the bytes compared, element 4 is the pattern length that picks a
        ' branch, and element 5 is the label shown with each hit.
        SelectLAND = コードランド(ComboBox_OPOR_ROM検索.SelectedIndex - 1, TextBox_RAND_OPCR_9.Text)
        ' S1 is the file offset of the current 64 KiB bank, equal to BankCount * 0x10000 during a
        ' pass.
        Dim S1 As Integer = 0                '最初のランドバンク
        ' A length outside 1 to 4 matches no branch, so no search runs and only the "なし" row is
        ' added.
        If SelectLAND(4) = 4 Then           '4Byte式
            LandIndex = 0
            ' Each pass rescans the same bytes, so one matching offset is reported four times,
            ' with bank values StartAdds, StartAdds+0x10, StartAdds+0x20 and StartAdds+0x30.
            Do
                BankCount = 0
                Do
                    ' The window starts at 0x8000, and its last start is 0xFFFB, so all four bytes
                    ' end by 0xFFFE within the bank. Example: bank 3 with SIKIIN 0x8123 reports
                    ' file offset 0x38123.
                    SIKIIN = &H8000
                    Do '各ランドバンク内検索
                        ' The comparisons are nested, so the first mismatching byte ends the test
                        ' for this start offset.
                        If ArDataPCE(S1 + SIKIIN) = SelectLAND(0) Then
                            If ArDataPCE(S1 + SIKIIN + 1) = SelectLAND(1) Then
                                If ArDataPCE(S1 + SIKIIN + 2) = SelectLAND(2) Then
                                    If ArDataPCE(S1 + SIKIIN + 3) = SelectLAND(3) Then
                                        LAND_N_Flag_B = True
                                        検索結果表示(S1 + SIKIIN, StartAdds + LandIndex, SelectLAND(5))
                                    End If
                                End If
                            End If
                        End If
                        SIKIIN += 1
                    Loop Until SIKIIN > &HFFFB                           '各バンク内最後
                    ' The highest index read is 0xF0000 + 0xFFFE = 0xFFFFE. ArDataPCE must
                    ' therefore hold more than that many bytes, or indexing throws.
                    S1 += &H10000
                    BankCount += 1
                Loop Until BankCount > 15
                ' S1 is reset so the next LandIndex pass starts again from bank 0.
                S1 = 0
                LandIndex += &H10
            Loop Until LandIndex = &H40 'ランドサイズ4Bはバンクルール例外 1

            ' The array is scanned once more from offset 0 with no bank split, and each hit goes
            ' to 検索結果表示_ROM with 0 instead of a bank value. The last start tested is Length-5.
            For SIKIIN = 0 To ArDataPCE.Length - 5
                If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                    If ArDataPCE(SIKIIN + 1) = SelectLAND(1) Then
                        If ArDataPCE(SIKIIN + 2) = SelectLAND(2) Then
                            If ArDataPCE(SIKIIN + 3) = SelectLAND(3) Then
                                LAND_N_Flag_B = True
                                検索結果表示_ROM(SIKIIN, 0, SelectLAND(5))
                            End If
                        End If
                    End If
                End If
            Next
        Else
            ' Same structure for three bytes. The last start within a bank is 0xFFFC, so the match
            ' still ends at 0xFFFE, and the linear scan stops at Length-4.
            If SelectLAND(4) = 3 Then           '3Byte式
                LandIndex = 0
                Do
                    BankCount = 0
                    Do
                        SIKIIN = &H8000
                        Do '各ランドバンク内検索
                            If ArDataPCE(S1 + SIKIIN) = SelectLAND(0) Then
                                If ArDataPCE(S1 + SIKIIN + 1) = SelectLAND(1) Then
                                    If ArDataPCE(S1 + SIKIIN + 2) = SelectLAND(2) Then
                                        LAND_N_Flag_B = True
                                        検索結果表示(S1 + SIKIIN, StartAdds + LandIndex, SelectLAND(5))
                                    End If
                                End If
                            End If
                            SIKIIN += 1
                        Loop Until SIKIIN > &HFFFC
                        S1 += &H10000
                        BankCount += 1
                    Loop Until BankCount > 15
                    S1 = 0
                    LandIndex += &H10
                Loop Until LandIndex = &H40 'ランドサイズ4Bはバンクルール例外 1
                For SIKIIN = 0 To ArDataPCE.Length - 4
                    If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                        If ArDataPCE(SIKIIN + 1) = SelectLAND(1) Then
                            If ArDataPCE(SIKIIN + 2) = SelectLAND(2) Then
                                LAND_N_Flag_B = True
                                検索結果表示_ROM(SIKIIN, 0, SelectLAND(5))
                            End If
                        End If
                    End If
                Next
            Else
                ' Two-byte case. The window ends at start 0xFFFD and the linear scan at Length-3.
                If SelectLAND(4) = 2 Then           '2Byte式
                    LandIndex = 0
                    Do
                        BankCount = 0
                        Do
                            SIKIIN = &H8000
                            Do '各ランドバンク内検索
                                If ArDataPCE(S1 + SIKIIN) = SelectLAND(0) Then
                                    If ArDataPCE(S1 + SIKIIN + 1) = SelectLAND(1) Then
                                        LAND_N_Flag_B = True
                                        検索結果表示(S1 + SIKIIN, StartAdds + LandIndex, SelectLAND(5))
                                    End If
                                End If
                                SIKIIN += 1
                            Loop Until SIKIIN > &HFFFD
                            S1 += &H10000
                            BankCount += 1
                        Loop Until BankCount > 15
                        S1 = 0
                        LandIndex += &H10
                    Loop Until LandIndex = &H40 'ランドサイズ4Bはバンクルール例外 1
                    For SIKIIN = 0 To ArDataPCE.Length - 3
                        If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                            If ArDataPCE(SIKIIN + 1) = SelectLAND(1) Then
                                LAND_N_Flag_B = True
                                検索結果表示_ROM(SIKIIN, 0, SelectLAND(5))
                            End If
                        End If
                    Next
                Else
                    ' One-byte case. The window ends at 0xFFFE and the linear scan at Length-2.
                    If SelectLAND(4) = 1 Then           '1Byte式
                        LandIndex = 0
                        Do
                            BankCount = 0
                            Do
                                SIKIIN = &H8000
                                Do '各ランドバンク内検索
                                    If ArDataPCE(S1 + SIKIIN) = SelectLAND(0) Then
                                        LAND_N_Flag_B = True
                                        検索結果表示(S1 + SIKIIN, StartAdds + LandIndex, SelectLAND(5))
                                    End If
                                    SIKIIN += 1
                                Loop Until SIKIIN > &HFFFE
                                S1 += &H10000
                                BankCount += 1
                            Loop Until BankCount > 15
                            S1 = 0
                            LandIndex += &H10
                        Loop Until LandIndex = &H40 'ランドサイズ4Bはバンクルール例外 1
                        For SIKIIN = 0 To ArDataPCE.Length - 2
                            If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                                LAND_N_Flag_B = True
                                検索結果表示_ROM(SIKIIN, 0, SelectLAND(5))
                            End If
                        Next
                    End If
                End If
            End If
        End If
        ' The flag is set by a hit in either the banked passes or the linear scan, so "なし" appears
        ' only when both found nothing.
        If LAND_N_Flag_B = False Then
            ListView_ROMアドレス検索.Items.Add(New ListViewItem(New String() {"なし", SelectLAND(5)}))
        End If
    End Sub

    ''' <summary>
    ''' Reads the same pattern as the SPC7110 routine but searches without banks. Each half of
    ''' ArDataPCE is scanned on its own, and file offsets are reported with 0x40 for the lower half
    ''' and 0x80 for the upper half.
    ''' </summary>
    Public Sub ROM検索_コードランド_特殊() 'SMC用
        Dim SelectLAND As Object
        Dim LandIndex As Integer = 0
        Dim SIKIIN As Integer
        Dim LAND_N_Flag_B As Boolean = False
        Dim StartAdds, EndAdds As Integer
        StartAdds = CRAT_INFO(ROM_MODE, 0, 0)
        EndAdds = CRAT_INFO(ROM_MODE, 1, 0)
        SelectLAND = コードランド(ComboBox_OPOR_ROM検索.SelectedIndex - 1, TextBox_RAND_OPCR_9.Text)

        ' The lengths 4 to 1 below differ only in how many bytes are compared and how far from
        ' each half's end the scan stops.
        If SelectLAND(4) = 4 Then           '4Byte式
            ' The "/" operator yields a Double, which is converted to Integer for the loop bound;
            ' an odd length gives x.5, which rounds to the nearest even number. Example for length
            ' 0x200000: this loop covers starts 0 to 0xFFFFB, tagged 0x40.
            For SIKIIN = 0 To ((ArDataPCE.Length / 2) - 5)
                If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                    If ArDataPCE(SIKIIN + 1) = SelectLAND(1) Then
                        If ArDataPCE(SIKIIN + 2) = SelectLAND(2) Then
                            If ArDataPCE(SIKIIN + 3) = SelectLAND(3) Then
                                LAND_N_Flag_B = True
                                検索結果表示(SIKIIN, &H40, SelectLAND(5))
                            End If
                        End If
                    End If
                End If
            Next
            ' The upper half starts exactly at Length/2. For length 0x200000 it covers starts
            ' 0x100000 to 0x1FFFFB, tagged 0x80.
            For SIKIIN = (ArDataPCE.Length / 2) To ArDataPCE.Length - 5
                If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                    If ArDataPCE(SIKIIN + 1) = SelectLAND(1) Then
                        If ArDataPCE(SIKIIN + 2) = SelectLAND(2) Then
                            If ArDataPCE(SIKIIN + 3) = SelectLAND(3) Then
                                LAND_N_Flag_B = True
                                検索結果表示(SIKIIN, &H80, SelectLAND(5))
                            End If
                        End If
                    End If
                End If
            Next

        Else
            ' Three-byte case. Each half stops one start later than in the four-byte case.
            If SelectLAND(4) = 3 Then           '3Byte式
                For SIKIIN = 0 To ((ArDataPCE.Length / 2) - 4)
                    If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                        If ArDataPCE(SIKIIN + 1) = SelectLAND(1) Then
                            If ArDataPCE(SIKIIN + 2) = SelectLAND(2) Then
                                LAND_N_Flag_B = True
                                検索結果表示(SIKIIN, &H40, SelectLAND(5))
                            End If
                        End If
                    End If
                Next
                For SIKIIN = (ArDataPCE.Length / 2) To ArDataPCE.Length - 4
                    If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                        If ArDataPCE(SIKIIN + 1) = SelectLAND(1) Then
                            If ArDataPCE(SIKIIN + 2) = SelectLAND(2) Then
                                LAND_N_Flag_B = True
                                検索結果表示(SIKIIN, &H80, SelectLAND(5))
                            End If
                        End If
                    End If
                Next
            Else
                ' Two-byte case, using the same half split and tags.
                If SelectLAND(4) = 2 Then           '2Byte式
                    For SIKIIN = 0 To ((ArDataPCE.Length / 2) - 3)
                        If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                            If ArDataPCE(SIKIIN + 1) = SelectLAND(1) Then
                                LAND_N_Flag_B = True
                                検索結果表示(SIKIIN, &H40, SelectLAND(5))
                            End If
                        End If
                    Next
                    For SIKIIN = (ArDataPCE.Length / 2) To ArDataPCE.Length - 3
                        If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                            If ArDataPCE(SIKIIN + 1) = SelectLAND(1) Then
                                LAND_N_Flag_B = True
                                検索結果表示(SIKIIN, &H80, SelectLAND(5))
                            End If
                        End If
                    Next
                Else
                    ' One-byte case. Each start is tested against element 0 only.
                    If SelectLAND(4) = 1 Then           '1Byte式
                        For SIKIIN = 0 To ((ArDataPCE.Length / 2) - 2)
                            If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                                LAND_N_Flag_B = True
                                検索結果表示(SIKIIN, &H40, SelectLAND(5))
                            End If
                        Next
                        For SIKIIN = (ArDataPCE.Length / 2) To ArDataPCE.Length - 2
                            If ArDataPCE(SIKIIN) = SelectLAND(0) Then
                                LAND_N_Flag_B = True
                                検索結果表示(SIKIIN, &H80, SelectLAND(5))
                            End If
                        Next
                    End If
                End If
            End If
        End If
        ' As in the SPC7110 routine, a hit in either half suppresses the "なし" row.
        If LAND_N_Flag_B = False Then
            ListView_ROMアドレス検索.Items.Add(New ListViewItem(New String() {"なし", SelectLAND(5)}))
        End If

    End Sub

#End Region
End Class
