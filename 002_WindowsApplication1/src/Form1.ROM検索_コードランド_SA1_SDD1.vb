' Searches the loaded ROM bytes in ArDataPCE for a 1- to 4-byte pattern that コードランド builds from
' the ROM search combo box selection and the text of TextBox_RAND_OPCR_9, and lists each match in
' ListView_ROMアドレス検索. SB(0) to SB(3) hold the pattern bytes, SB(4) the number of them to compare,
' and SB(5) the label shown with each result. The SA-1 searches take their base bank from
' CRAT_INFO for the current ROM_MODE. The slow one scans each half of the ROM separately and adds
' &H40 to the bank for the upper half, while the fast one scans the whole array in one pass. The
' SDD-1 search reports matches with bank 0 through 検索結果表示_ROM. Each search adds one なし row when
' nothing matched.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '# SA-1用ROM検索 コードランド選択 (低速検索)
    Public Sub ROM検索_コードランド_SA1_SLOW()

        Dim ROM_BANK As Integer
        Dim SB As Object
        Dim CF As Boolean = False

        ' This is the base bank number for the current ROM mode, and it is reported as the bank of
        ' matches in the lower half of the ROM.
        ROM_BANK = CRAT_INFO(ROM_MODE, 0, 0)


        '# 16bit指示語のとき (FullでもBankでもない2byteのやつ)
        SB = コードランド(ComboBox_OPOR_ROM検索.SelectedIndex - 1, TextBox_RAND_OPCR_9.Text)


        ' SB(4) sets how many leading bytes of SB must match. Each branch runs the same scan with
        ' a shorter comparison, and its loop end is lowered so that index plus the compared width
        ' stays inside the array. Any other SB(4) value runs no loop and ends in the なし row.
        If SB(4) = 4 Then


            '# 上半分は選択Bknで固定
            For index As Integer = 0 To (ArDataPCE.Length / 2) - 5
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) AndAlso ArDataPCE(index + 2) = SB(2) AndAlso ArDataPCE(index + 3) = SB(3) Then
                    ' CF records that at least one match was found, so the fallback row at the end
                    ' is not added.
                    CF = True
                    検索結果表示_連続スキップ(index, ROM_BANK, SB(5))
                End If
            Next

            '# 下半分は +64Bkになる
            For index As Integer = (ArDataPCE.Length / 2) To ArDataPCE.Length - 5
                ' For example, with a 4 MiB ROM (Length &H400000) this loop starts at &H200000, so
                ' a match at index &H200010 is reported with bank ROM_BANK + &H40 rather than
                ' ROM_BANK.
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) AndAlso ArDataPCE(index + 2) = SB(2) AndAlso ArDataPCE(index + 3) = SB(3) Then
                    CF = True
                    検索結果表示_連続スキップ(index, ROM_BANK + &H40, SB(5))
                End If
            Next

        ElseIf SB(4) = 3 Then

            '# 下位16bitがバラバラでも、Bknで同一だった場合
            For index As Integer = 0 To (ArDataPCE.Length / 2) - 4
                ' In the three-byte case SB(3) is ignored, and only the first three pattern bytes
                ' must match.
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) AndAlso ArDataPCE(index + 2) = SB(2) Then
                    CF = True
                    検索結果表示_連続スキップ(index, ROM_BANK, SB(5))
                End If
            Next

            For index As Integer = (ArDataPCE.Length / 2) To ArDataPCE.Length - 4
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) AndAlso ArDataPCE(index + 2) = SB(2) Then
                    CF = True
                    検索結果表示_連続スキップ(index, ROM_BANK + &H40, SB(5))
                End If
            Next



        ElseIf SB(4) = 2 Then


            For index As Integer = 0 To (ArDataPCE.Length / 2) - 3
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) Then
                    CF = True
                    検索結果表示_連続スキップ(index, ROM_BANK, SB(5))
                End If
            Next


            For index As Integer = (ArDataPCE.Length / 2) To ArDataPCE.Length - 3
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) Then
                    CF = True
                    検索結果表示_連続スキップ(index, ROM_BANK + &H40, SB(5))
                End If
            Next


        ElseIf SB(4) = 1 Then
            ' A single-byte search reports every position that holds SB(0), so a large ROM can
            ' produce many rows.
            For index As Integer = 0 To (ArDataPCE.Length / 2) - 2
                If ArDataPCE(index) = SB(0) Then
                    CF = True
                    検索結果表示_連続スキップ(index, ROM_BANK, SB(5))
                End If
            Next


            For index As Integer = (ArDataPCE.Length / 2) To ArDataPCE.Length - 2
                If ArDataPCE(index) = SB(0) Then
                    CF = True
                    検索結果表示_連続スキップ(index, ROM_BANK + &H40, SB(5))
                End If
            Next

        End If

        If CF = False Then
            ' The row carries SB(5) so that the user can still see which pattern found no hits.
            ListView_ROMアドレス検索.Items.Add(New ListViewItem({"なし", SB(5)}))
        End If


    End Sub


    '# SA-1用ROM検索 コードランド選択 (高速検索)
    Public Sub ROM検索_コードランド_SA1_FAST()

        Dim ROM_BANK As Integer
        Dim SB As Object
        Dim CF As Boolean = False
        Dim IX As Integer = 0

        ROM_BANK = CRAT_INFO(ROM_MODE, 0, 0)


        '# 16bit指示語のとき (FullでもBankでもない2byteのやつ)
        SB = コードランド(ComboBox_OPOR_ROM検索.SelectedIndex - 1, TextBox_RAND_OPCR_9.Text)


        If SB(4) = 4 Then

            ' Unlike the slow search, one pass covers the whole array and every match keeps
            ' ROM_BANK with no upper-half offset. Results go through 検索結果表示 instead of the
            ' consecutive-skip display.
            For index = 0 To (ArDataPCE.Length - 5)
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) AndAlso ArDataPCE(index + 2) = SB(2) AndAlso ArDataPCE(index + 3) = SB(3) Then
                    CF = True
                    Call 検索結果表示(index, ROM_BANK, SB(5))
                End If
            Next


        ElseIf SB(4) = 3 Then

            '# 下位16bitがバラバラでも、Bknで同一だった場合
            For index = 0 To ((ArDataPCE.Length - 4))
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) AndAlso ArDataPCE(index + 2) = SB(2) Then
                    CF = True
                    Call 検索結果表示(index, ROM_BANK, SB(5))
                End If
            Next


        ElseIf SB(4) = 2 Then
            For index = 0 To ((ArDataPCE.Length - 3))
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) Then
                    CF = True
                    Call 検索結果表示(index, ROM_BANK, SB(5))
                End If
            Next

        ElseIf SB(4) = 1 Then
            For index = 0 To ((ArDataPCE.Length - 2))
                If ArDataPCE(index) = SB(0) Then
                    CF = True
                    Call 検索結果表示(index, ROM_BANK, SB(5))
                End If
            Next
        End If

        If CF = False Then
            ListView_ROMアドレス検索.Items.Add(New ListViewItem({"なし", SB(5)}))
        End If


    End Sub

    '# SDD-1用ROM検索 コードランド選択
    Public Sub ROM検索_コードランド_SDD1()

        Dim ROM_BANK As Integer
        Dim RAM_BANK As Integer
        Dim SB As Object
        Dim CF As Boolean = False


        Dim IX As Integer = 0

        ROM_BANK = CRAT_INFO(ROM_MODE, 0, 0)
        RAM_BANK = CRAT_INFO(ROM_MODE, 1, 0)



        '# 16bit指示語のとき (FullでもBankでもない2byteのやつ)
        SB = コードランド(ComboBox_OPOR_ROM検索.SelectedIndex - 1, TextBox_RAND_OPCR_9.Text)


        ' This uses the same dispatch on SB(4) as the SA-1 searches.
        If SB(4) = 4 Then

            For index = 0 To (ArDataPCE.Length - 5)
                ' Matches are reported with a bank argument of 0 rather than a value from
                ' CRAT_INFO, so 検索結果表示_ROM places each result only by its raw array index.
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) AndAlso ArDataPCE(index + 2) = SB(2) AndAlso ArDataPCE(index + 3) = SB(3) Then
                    CF = True
                    検索結果表示_ROM(index, 0, SB(5))

                End If
            Next


        ElseIf SB(4) = 3 Then

            '# 下位16bitがバラバラでも、Bknで同一だった場合
            For index = 0 To ((ArDataPCE.Length - 4))
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) AndAlso ArDataPCE(index + 2) = SB(2) Then
                    CF = True
                    検索結果表示_ROM(index, 0, SB(5))

                End If
            Next


        ElseIf SB(4) = 2 Then

            For index = 0 To ((ArDataPCE.Length - 3))
                If ArDataPCE(index) = SB(0) AndAlso ArDataPCE(index + 1) = SB(1) Then
                    CF = True

                    検索結果表示_ROM(index, 0, SB(5))

                End If
            Next

        ElseIf SB(4) = 1 Then
            For index = 0 To ((ArDataPCE.Length - 2))
                If ArDataPCE(index) = SB(0) Then
                    CF = True
                    検索結果表示_ROM(index, 0, SB(5))
                End If
            Next
        End If

        If CF = False Then
            ListView_ROMアドレス検索.Items.Add(New ListViewItem({"なし", SB(5)}))
        End If

    End Sub

End Class
