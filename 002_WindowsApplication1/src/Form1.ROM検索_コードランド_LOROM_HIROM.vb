' Searches the loaded ROM byte array for a pattern of one to four bytes built by コードランド from the
' selected combo entry and the text box, and sends every match offset to a result-display routine.
' The LOROM routine scans the whole array once. The HIROM routine first scans the upper 32 KB half
' of each 64 KB bank, then scans the whole array again, passing a different CRAT_INFO value to the
' display call in each pass. Both need ArDataPCE loaded and ROM_MODE set beforehand, and both add
' one なし row to ListView_ROMアドレス検索 when nothing matches. Option Strict Off allows the late-bound
' indexing of the Object returned by コードランド.
Option Strict Off
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Sub ROM検索_コードランド_LOROM()
        Dim FLG_Search As Boolean = False
        ' BANK_STEP is read from CRAT_INFO for the current ROM_MODE and is handed to every display
        ' call along with the match offset.
        Dim BANK_STEP As Integer = CRAT_INFO(ROM_MODE, 0, 0)
        ' Element 4 of the result is the pattern length and picks the branch below. Elements 0 to
        ' 3 are the bytes compared in order, and element 5 is the label passed to every display
        ' call. The combo index is shifted down by one, so its first entry yields -1.
        Dim TempCodeRand As Object = コードランド(ComboBox_OPOR_ROM検索.SelectedIndex - 1, TextBox_RAND_OPCR_9.Text)
        Dim i As Integer

        ' A length outside 1 to 4 runs no branch, so FLG_Search stays False and only the なし row is
        ' added.
        If TempCodeRand(4) = 4 Then
            ' Start indexes run from 0 to Length-5. Each match, overlapping ones included, gets
            ' its own display call.
            For i = 0 To ArDataPCE.Length - 5
                If ArDataPCE(i) = TempCodeRand(0) AndAlso _
                    ArDataPCE(i + 1) = TempCodeRand(1) AndAlso _
                    ArDataPCE(i + 2) = TempCodeRand(2) AndAlso _
                    ArDataPCE(i + 3) = TempCodeRand(3) Then
                    FLG_Search = True
                    検索結果表示_連続スキップ(i, BANK_STEP, TempCodeRand(5))
                End If
            Next
        ElseIf TempCodeRand(4) = 3 Then
            For i = 0 To ArDataPCE.Length - 4
                If ArDataPCE(i) = TempCodeRand(0) AndAlso _
                    ArDataPCE(i + 1) = TempCodeRand(1) AndAlso _
                    ArDataPCE(i + 2) = TempCodeRand(2) Then
                    FLG_Search = True
                    検索結果表示_連続スキップ(i, BANK_STEP, TempCodeRand(5))
                End If
            Next
        ElseIf TempCodeRand(4) = 2 Then
            For i = 0 To ArDataPCE.Length - 3
                If ArDataPCE(i) = TempCodeRand(0) AndAlso _
                    ArDataPCE(i + 1) = TempCodeRand(1) Then
                    FLG_Search = True
                    検索結果表示_連続スキップ(i, BANK_STEP, TempCodeRand(5))
                End If
            Next
        ElseIf TempCodeRand(4) = 1 Then
            For i = 0 To ArDataPCE.Length - 2
                If ArDataPCE(i) = TempCodeRand(0) Then
                    FLG_Search = True
                    検索結果表示_連続スキップ(i, BANK_STEP, TempCodeRand(5))
                End If
            Next
        End If
        ' FLG_Search is still False only when no start index matched, so every search leaves at
        ' least one row in the list.
        If FLG_Search = False Then
            Dim ITEM(1) As String
            ITEM(0) = "なし"
            ITEM(1) = TempCodeRand(5)

            ListView_ROMアドレス検索.Items.Add(New ListViewItem(ITEM))
        End If

    End Sub

    ''' <summary>
    ''' Unlike the LOROM search, each length branch runs two passes and calls 検索結果表示 rather than
    ''' 検索結果表示_連続スキップ.
    ''' </summary>
    Sub ROM検索_コードランド_HIROM()
        Dim FLG_Search As Boolean = False
        Dim BANK_STEP As Integer = CRAT_INFO(ROM_MODE, 0, 0)
        ' BANK_TOTAL replaces BANK_STEP for matches found by the whole-array passes.
        Dim BANK_TOTAL As Integer = CRAT_INFO(ROM_MODE, 1, 0)
        Dim TempCodeRand As Object = コードランド(ComboBox_OPOR_ROM検索.SelectedIndex - 1, TextBox_RAND_OPCR_9.Text)
        Dim i As Integer
        ' ARB is the base offset of the current 64 KB bank and grows by 65536 after each bank.
        Dim ARB As Integer = 0
        Dim BKB As Integer

        If TempCodeRand(4) = 4 Then
            ' The number of banks walked is the array length divided by 65536, minus the pattern
            ' length, plus one. For a 4194304-byte ROM that is 64 banks, so i runs 0 to 59 and
            ' banks 0 to 59 are scanned.
            For i = 0 To CInt(ArDataPCE.Length / 65536 - 5)
                ' Offsets 32768 to 65531 cover the upper half of each bank. The top start, 65531,
                ' keeps the 4-byte window inside the bank, ending at 65534.
                For BKB = 32768 To 65531
                    If ArDataPCE(ARB + BKB) = TempCodeRand(0) AndAlso _
                        ArDataPCE(ARB + BKB + 1) = TempCodeRand(1) AndAlso _
                        ArDataPCE(ARB + BKB + 2) = TempCodeRand(2) AndAlso _
                        ArDataPCE(ARB + BKB + 3) = TempCodeRand(3) Then
                        FLG_Search = True
                        検索結果表示(ARB + BKB, BANK_STEP, TempCodeRand(5))
                    End If
                Next
                ARB += 65536
            Next
            ' This pass covers the whole array, so a match in an upper bank half is reported
            ' twice: once with BANK_STEP and once with BANK_TOTAL.
            For i = 0 To ArDataPCE.Length - 5
                If ArDataPCE(i) = TempCodeRand(0) AndAlso _
                    ArDataPCE(i + 1) = TempCodeRand(1) AndAlso _
                    ArDataPCE(i + 2) = TempCodeRand(2) AndAlso _
                    ArDataPCE(i + 3) = TempCodeRand(3) Then
                    FLG_Search = True
                    検索結果表示(i, BANK_TOTAL, TempCodeRand(5))
                End If
            Next
        ElseIf TempCodeRand(4) = 3 Then
            For i = 0 To CInt(ArDataPCE.Length / 65536 - 4)
                For BKB = 32768 To 65532
                    If ArDataPCE(ARB + BKB) = TempCodeRand(0) AndAlso _
                        ArDataPCE(ARB + BKB + 1) = TempCodeRand(1) AndAlso _
                        ArDataPCE(ARB + BKB + 2) = TempCodeRand(2) Then
                        FLG_Search = True
                        検索結果表示(ARB + BKB, BANK_STEP, TempCodeRand(5))
                    End If
                Next
                ARB += 65536
            Next
            For i = 0 To ArDataPCE.Length - 4
                If ArDataPCE(i) = TempCodeRand(0) AndAlso _
                    ArDataPCE(i + 1) = TempCodeRand(1) AndAlso _
                    ArDataPCE(i + 2) = TempCodeRand(2) Then
                    FLG_Search = True
                    検索結果表示(i, BANK_TOTAL, TempCodeRand(5))
                End If
            Next
        ElseIf TempCodeRand(4) = 2 Then
            For i = 0 To CInt(ArDataPCE.Length / 65536 - 3)
                For BKB = 32768 To 65533
                    If ArDataPCE(ARB + BKB) = TempCodeRand(0) AndAlso _
                        ArDataPCE(ARB + BKB + 1) = TempCodeRand(1) Then
                        FLG_Search = True
                        検索結果表示(ARB + BKB, BANK_STEP, TempCodeRand(5))
                    End If
                Next
                ARB += 65536
            Next
            For i = 0 To ArDataPCE.Length - 3
                If ArDataPCE(i) = TempCodeRand(0) AndAlso _
                    ArDataPCE(i + 1) = TempCodeRand(1) Then
                    FLG_Search = True
                    検索結果表示(i, BANK_TOTAL, TempCodeRand(5))
                End If
            Next
        ElseIf TempCodeRand(4) = 1 Then
            ' This is the same bank walk for a single byte, covering offsets 32768 to 65534 in
            ' banks 0 to length/65536-2.
            For i = 0 To CInt(ArDataPCE.Length / 65536 - 2)
                For BKB = 32768 To 65534
                    If ArDataPCE(ARB + BKB) = TempCodeRand(0) Then
                        FLG_Search = True
                        検索結果表示(ARB + BKB, BANK_STEP, TempCodeRand(5))
                    End If
                Next
                ARB += 65536
            Next
            For i = 0 To ArDataPCE.Length - 2
                If ArDataPCE(i) = TempCodeRand(0) Then
                    FLG_Search = True
                    検索結果表示(i, BANK_TOTAL, TempCodeRand(5))
                End If
            Next
        End If
        ' Either pass can set FLG_Search, so the なし row appears only when both passes found
        ' nothing.
        If FLG_Search = False Then
            Dim ITEM(1) As String
            ITEM(0) = "なし"
            ITEM(1) = TempCodeRand(5)

            ListView_ROMアドレス検索.Items.Add(New ListViewItem(ITEM))
        End If

    End Sub

End Class
