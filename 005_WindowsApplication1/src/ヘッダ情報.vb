''' <summary>
''' Fills a four-column ListView (address, name, hex data, detail) with header fields decoded from
''' the byte array Form1.ArData, and can write that list out as a tab-separated text file. On load,
''' Form1.FDS_TYPE picks one of two byte layouts, ArData(4) decides how many disk sides to walk, and
''' each side's header is read at a fixed stride from the start of the array. The game-code and
''' maker-code tables in D_CODE and Fdsmeka are filled by ゲームコード and メーカーコード just before each
''' lookup, so those subs must run before the arrays are read. The save handler reads back only what
''' the ListView already holds, so it depends on the load handler having run first.
''' </summary>
Public Class ヘッダ情報
    'ゲームコードは$00xxで格納、日本語に変換するのは面倒なので、下記の付録を付与
    Dim D_CODE(207, 1) As String
    'メーカーコードは$xxで格納
    Dim Fdsmeka(255) As String

    ''' <summary>
    ''' Runs when the form loads and is the only place rows are added. It takes no parameters and
    ''' reads Form1's shared FDS_TYPE and ArData, so ArData must already hold the loaded image when
    ''' this form is shown. Every index is Header_Start_Address plus a fixed offset, and the address
    ''' column shows that offset minus 16, so header byte 0 sits 16 bytes after the side's start;
    ''' for example ArData(Header_Start_Address + 31) is labelled 000F because 31 - 16 = 15.
    ''' </summary>
    Private Sub Form6_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' カラムのヘッダータイトル
        ' 表示モードは Detial を指定
        Me.ListView_ヘッダ情報.View = View.Details
        ' カラムの追加
        Me.ListView_ヘッダ情報.Columns.Add("アドレス", 70, HorizontalAlignment.Left)
        ' Column order matters: the save handler reads SubItems(0) to (3) by position, so every
        ' row built below is a four-string array in this same address, name, data, detail order.
        Me.ListView_ヘッダ情報.Columns.Add("名称", 120, HorizontalAlignment.Left)
        Me.ListView_ヘッダ情報.Columns.Add("データ", 90, HorizontalAlignment.Left)
        Me.ListView_ヘッダ情報.Columns.Add("詳細", 400, HorizontalAlignment.Left)

        'ヘッダの開始アドレス（0ORセットの場合はヘッダがないので$00から再スタート）
        Dim Type_Num As Integer
        ' Array index where the current side begins; every field in the loop is read relative to
        ' it.
        Dim Header_Start_Address As Integer
        ' Side label reused in the separator row and in the file-count row's name.
        Dim Disk_No As String

        ' The two branches differ in the per-side stride, in the side-count values expected in
        ' ArData(4) and in the byte layout. Here the header opens with a block code and a 14-byte
        ' check area, so most later fields sit 15 bytes further on than in the other branch, for
        ' example the maker code at +31 here against +16 there.
        If Form1.FDS_TYPE = True Then
            ' ArData(4) selects how many sides to show: 1, 2 or 4. Any other value leaves Type_Num
            ' at 0, the loop below runs from 0 to -1, and no rows are added at all.
            If Form1.ArData(4) = 1 Then
                Type_Num = 1
            ElseIf Form1.ArData(4) = 2 Then
                Type_Num = 2
            ElseIf Form1.ArData(4) = 4 Then
                Type_Num = 4
            End If
            ' One pass per side. Ani 0 to 3 map to the labels 1-A, 1-B, 2-A and 2-B, and the Else
            ' arm covers Ani 3 because Type_Num never exceeds 4.
            For Ani As Integer = 0 To Type_Num - 1
                If Ani = 0 Then
                    Header_Start_Address = 0
                    Disk_No = "1-A"
                ElseIf Ani = 1 Then
                    ' In this layout sides follow each other every 65500 bytes (65500 times 1, 2
                    ' and 3 give the three later starts). With four sides declared, the highest
                    ' index read is 196500 + 73 = 196573, so ArData must reach that far.
                    Header_Start_Address = 65500
                    Disk_No = "1-B"
                ElseIf Ani = 2 Then
                    Header_Start_Address = 131000
                    Disk_No = "2-A"
                Else
                    Header_Start_Address = 196500
                    Disk_No = "2-B"
                End If

                ' アイテムの追加
                Dim ar_Add5 As String() = {"■ " + Disk_No + " ■", "", "", ""}
                ' A separator row with only the first column filled marks where each side's rows
                ' begin; the save handler writes it out like any other row.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add5))

                'ブロックコード
                Dim ar_Add As String() = {"0000", "ブロックコード", Hex(Form1.ArData(Header_Start_Address + 16)).PadLeft(2, "0"), "[ボリュームラベル]"}
                ' Byte +16 is shown only as hex; the detail text is fixed whatever the value.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add))

                'チェックコード
                Dim ArraybyteCode As Byte() = New Byte(14) {}
                ' Copies the 14 bytes from offsets +&H11 to +&H1E into the start of ArraybyteCode,
                ' rebasing the index to 0 by subtracting the loop's start.
                For aa As Integer = Header_Start_Address + &H11 To Header_Start_Address + &H1E
                    ArraybyteCode(aa - (Header_Start_Address + &H11)) = Form1.ArData(aa)
                Next
                ' The data column spells out the same 14 bytes (+17 to +30) as space-separated
                ' two-digit hex, while the detail column decodes the buffer as code page 932
                ' (Shift_JIS) text. Hex adds no leading zero, so a byte of 7 becomes "7" and
                ' PadLeft(2, "0") turns it into "07"; every hex field below uses this pattern.
                Dim ar_Add2 As String() = {"0001-000E", "チェックコード", Hex(Form1.ArData(Header_Start_Address + 17)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 18)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 19)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 20)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 21)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 22)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 23)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 24)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 25)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 26)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 27)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 28)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 29)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 30)).PadLeft(2, "0"), System.Text.Encoding.GetEncoding(932).GetString(ArraybyteCode)}
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add2))

                'メーカーコード
                Dim ar_Add0 As String() = {"000F", "メーカーコード", Hex(Form1.ArData(Header_Start_Address + 31)).PadLeft(2, "0"), ""}
                ' The maker table is refilled on every pass. This is harmless because the same
                ' constant strings are written each time, but it must run before Fdsmeka is
                ' indexed on the next line.
                Call メーカーコード()
                ' The byte value itself is the index, so any value from 0 to 255 fits the 256-slot
                ' array. Values that メーカーコード does not assign leave the detail as Nothing.
                ar_Add0(3) = Fdsmeka(Form1.ArData(Header_Start_Address + 31))
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add0))

                'ゲームコード
                Dim ar_Add7 As String() = {"0010-0013", "ゲームコード", Hex(Form1.ArData(Header_Start_Address + 32)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 33)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 34)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 35)).PadLeft(2, "0"), ""}
                ' A first game-code byte of 0 or 255 is treated as no code at all, and both the
                ' title lookup and the disk-type decoding are skipped.
                If Form1.ArData(Header_Start_Address + 32) = 0 OrElse Form1.ArData(Header_Start_Address + 32) = 255 Then
                    ar_Add7(3) = "なし"
                Else
                    Dim ArraybyteGameCode As Byte() = New Byte(3) {}
                    For aa As Integer = Header_Start_Address + &H20 To Header_Start_Address + &H23
                        ArraybyteGameCode(aa - (Header_Start_Address + &H20)) = Form1.ArData(aa)
                    Next
                    ' As with the maker table, D_CODE is refilled before it is searched.
                    Call ゲームコード()
                    Dim Mark As String = "?"
                    ' The four bytes are decoded as code page 932 and RTrim strips trailing
                    ' spaces. Bytes 'A', 'B', 'C', ' ' therefore become "ABC" and can match a
                    ' three-letter key, while a fourth byte other than a space stays in the string
                    ' and can only match a four-letter key such as "FRGE".
                    Dim Game As String = RTrim(System.Text.Encoding.GetEncoding(932).GetString(ArraybyteGameCode))
                    ' Linear search over all 208 rows. The first exact match wins and leaves the
                    ' loop; with no match, Mark stays "?".
                    For i1 As Integer = 0 To 207
                        If D_CODE(i1, 0) = Game Then
                            Mark = D_CODE(i1, 1)
                            Exit For
                        End If
                    Next
                    Dim Disk_Type As String
                    ' The fourth code byte also serves as a disk type. 32, 69 and 82 are the
                    ' character codes of a space, E and R, shown as $20, $45 and $52; any other
                    ' value prints as two hex digits followed by ":?".
                    If Form1.ArData(Header_Start_Address + 35) = 32 Then
                        Disk_Type = "$20(_):通常ディスク"
                    ElseIf Form1.ArData(Header_Start_Address + 35) = 69 Then
                        Disk_Type = "$45(E):イベント"
                    ElseIf Form1.ArData(Header_Start_Address + 35) = 82 Then
                        Disk_Type = "$52(R):広告値引"
                    Else
                        Disk_Type = Hex(Form1.ArData(Header_Start_Address + 35)).PadLeft(2, "0") + ":?"
                    End If
                    ' The detail reads as the trimmed code, then the looked-up title (or "?") in
                    ' parentheses, then the disk type in brackets.
                    ar_Add7(3) = Game + "(" + Mark + ") [" + Disk_Type + "]"
                End If
                ' The row is added in both cases; only its detail differs between "なし" and the
                ' decoded form.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add7))

                'バージョン
                Dim ar_Addb As String() = {"0014", "バージョン", Hex(Form1.ArData(Header_Start_Address + 36)).PadLeft(2, "0"), "V1." & Form1.ArData(Header_Start_Address + 36)}
                ' The detail appends the byte in decimal to "V1.", so a byte of 10 shows data 0A
                ' and detail V1.10.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Addb))

                'Ｄisk-No.
                Dim ar_Add6 As String() = {"0015", "ディスクサイド", Hex(Form1.ArData(Header_Start_Address + 37)).PadLeft(2, "0"), ""}
                ' Zero means A面, and any non-zero value, not only 1, is shown as B面.
                If Form1.ArData(Header_Start_Address + 37) = 0 Then
                    ar_Add6(3) = "A面"
                Else
                    ar_Add6(3) = "B面"
                End If
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add6))

                Dim ar_Add12 As String() = {"0016", "ディスク順番", Hex(Form1.ArData(Header_Start_Address + 38)).PadLeft(2, "0"), ""}
                ' The detail simply repeats the two-digit hex data.
                ar_Add12(3) = ar_Add12(2)
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add12))

                'シャッター
                Dim ar_Add17 As String() = {"0017", "ディスク種類", Hex(Form1.ArData(Header_Start_Address + 39)).PadLeft(2, "0"), ""}
                ' As with the side byte, zero picks the first label and every other value picks
                ' the second.
                If Form1.ArData(Header_Start_Address + 39) = 0 Then
                    ar_Add17(3) = "黄色(シャッターなし)"
                Else
                    ar_Add17(3) = "青/金色(シャッター付)"
                End If
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add17))

                'リザーブ
                Dim ar_Add13 As String() = {"0018", "(リザーブ)", Hex(Form1.ArData(Header_Start_Address + 40)).PadLeft(2, "0"), "-"}
                ' The reserved byte gets a fixed "-" detail regardless of its value.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add13))

                'COLDスタート
                Dim ar_Add15 As String() = {"0019", "COLDスタート", Hex(Form1.ArData(Header_Start_Address + 41)).PadLeft(2, "0"), "L_No.00-" + Hex(Form1.ArData(Header_Start_Address + 41)).PadLeft(2, "0") + "を起動時にロード"}
                ' The detail quotes the byte's padded hex after "L_No.00-", so a byte of &H0F
                ' gives L_No.00-0Fを起動時にロード.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add15))

                '初期化時に１を代入
                Dim ar_Add1A As String() = {"001A", "?", Hex(Form1.ArData(Header_Start_Address + 42)).PadLeft(2, "0"), ""}
                ' Bytes +42 to +46 have no decoding. Each of these rows shows the raw hex with "?"
                ' as both name and detail, and the rows that follow use the same pattern.
                ar_Add1A(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1A))
                Dim ar_Add1B As String() = {"001B", "?", Hex(Form1.ArData(Header_Start_Address + 43)).PadLeft(2, "0"), ""}
                ar_Add1B(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1B))
                Dim ar_Add1C As String() = {"001C", "?", Hex(Form1.ArData(Header_Start_Address + 44)).PadLeft(2, "0"), ""}
                ar_Add1C(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1C))
                Dim ar_Add1D As String() = {"001D", "?", Hex(Form1.ArData(Header_Start_Address + 45)).PadLeft(2, "0"), ""}
                ar_Add1D(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1D))
                Dim ar_Add1E As String() = {"001E", "?", Hex(Form1.ArData(Header_Start_Address + 46)).PadLeft(2, "0"), ""}
                ar_Add1E(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1E))

                '制作年月日(BCD)-------------------------------------------------------------
                Dim ar_Add18 As String() = {"001F-0021", "製造年月日", Hex(Form1.ArData(Header_Start_Address + 47)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 48)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 49)).PadLeft(2, "0"), Hex(Form1.ArData(Header_Start_Address + 47)).PadLeft(2, "0") + "/" + Hex(Form1.ArData(Header_Start_Address + 48)).PadLeft(2, "0") + "/" + Hex(Form1.ArData(Header_Start_Address + 49)).PadLeft(2, "0")}
                ' Three consecutive bytes are shown twice, space-separated in the data column and
                ' slash-separated in the detail. Because they print as hex digits, a BCD byte such
                ' as &H12 reads directly as decimal 12, so bytes &H12, &H34, &H56 show as
                ' 12/34/56.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add18))

                '国コード
                Dim ar_Add4 As String() = {"0022", "国コード", Hex(Form1.ArData(Header_Start_Address + 50)).PadLeft(2, "0"), ""}
                ' Only the value 73 has a name; every other value gets "?".
                If Form1.ArData(Header_Start_Address + 50) = 73 Then
                    ar_Add4(3) = "日本"
                Else
                    ar_Add4(3) = "?"
                End If
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add4))

                ' Offsets +51 to +59 are again listed raw, with "?" as name and detail.
                Dim ar_Add5b As String() = {"0023", "?", Hex(Form1.ArData(Header_Start_Address + 51)).PadLeft(2, "0"), ""}
                ar_Add5b(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add5b))
                Dim ar_Add73 As String() = {"0024", "?", Hex(Form1.ArData(Header_Start_Address + 52)).PadLeft(2, "0"), ""}
                ar_Add73(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add73))
                Dim ar_Add74 As String() = {"0025", "?", Hex(Form1.ArData(Header_Start_Address + 53)).PadLeft(2, "0"), ""}
                ar_Add74(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add74))
                Dim ar_Add75 As String() = {"0026", "?", Hex(Form1.ArData(Header_Start_Address + 54)).PadLeft(2, "0"), ""}
                ar_Add75(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add75))
                Dim ar_Add65 As String() = {"0027", "?", Hex(Form1.ArData(Header_Start_Address + 55)).PadLeft(2, "0"), ""}
                ar_Add65(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add65))
                Dim ar_Add66 As String() = {"0028", "?", Hex(Form1.ArData(Header_Start_Address + 56)).PadLeft(2, "0"), ""}
                ar_Add66(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add66))
                Dim ar_Add67 As String() = {"0029", "?", Hex(Form1.ArData(Header_Start_Address + 57)).PadLeft(2, "0"), ""}
                ar_Add67(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add67))
                Dim ar_Add68 As String() = {"002A", "?", Hex(Form1.ArData(Header_Start_Address + 58)).PadLeft(2, "0"), ""}
                ar_Add68(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add68))
                Dim ar_Add69 As String() = {"002B", "?", Hex(Form1.ArData(Header_Start_Address + 59)).PadLeft(2, "0"), ""}
                ar_Add69(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add69))

                'イタチ書き換え
                Dim ar_Add1F As String() = {"002C-002E", "書換年月日", Hex(Form1.ArData(Header_Start_Address + 60)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 61)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 62)).PadLeft(2, "0"), Hex(Form1.ArData(Header_Start_Address + 60)).PadLeft(2, "0") + "/" + Hex(Form1.ArData(Header_Start_Address + 61)).PadLeft(2, "0") + "/" + Hex(Form1.ArData(Header_Start_Address + 62)).PadLeft(2, "0")}
                ' Uses the same three-byte, slash-joined rendering as the earlier BCD row, taken
                ' from +60 to +62.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1F))

                'シリアルナンバー関係
                Dim ar_Add70 As String() = {"002F", "?", Hex(Form1.ArData(Header_Start_Address + 63)).PadLeft(2, "0"), ""}
                ar_Add70(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add70))
                Dim ar_Add71 As String() = {"0030", "?", Hex(Form1.ArData(Header_Start_Address + 64)).PadLeft(2, "0"), ""}
                ar_Add71(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add71))
                ' The two bytes +65 and +66 are shown spaced in the data column and run together
                ' in the detail, first byte first, so &H01 and &H2A give "01 2A" and "012A".
                Dim ar_Add2F As String() = {"0031-0032", "DW_SERIAL_No", Hex(Form1.ArData(Header_Start_Address + 65)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 66)).PadLeft(2, "0"), Hex(Form1.ArData(Header_Start_Address + 65)).PadLeft(2, "0") + Hex(Form1.ArData(Header_Start_Address + 66)).PadLeft(2, "0")}
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add2F))
                Dim ar_Add72 As String() = {"0033", "?", Hex(Form1.ArData(Header_Start_Address + 67)).PadLeft(2, "0"), ""}
                ar_Add72(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add72))

                '書換回数
                Dim ar_Add30 As String() = {"0034", "書換回数", Hex(Form1.ArData(Header_Start_Address + 68)).PadLeft(2, "0"), ""}
                ' Unlike the version row, this detail uses Hex without padding, so a byte of 18
                ' (&H12) reads 12回 and a byte of 5 reads 5回.
                ar_Add30(3) = Hex(Form1.ArData(Header_Start_Address + 68)) + "回"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add30))

                '実際のサイド
                Dim ar_Add31 As String() = {"0035", "実際のサイド", Hex(Form1.ArData(Header_Start_Address + 69)).PadLeft(2, "0"), ""}
                ' Applies the same zero-versus-nonzero rule as the earlier side byte, here to +69.
                If Form1.ArData(Header_Start_Address + 69) = 0 Then
                    ar_Add31(3) = "A面"
                Else
                    ar_Add31(3) = "B面"
                End If
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add31))

                Dim ar_Add7B As String() = {"0036", "?", Hex(Form1.ArData(Header_Start_Address + 70)).PadLeft(2, "0"), ""}
                ar_Add7B(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add7B))
                Dim ar_Add7A As String() = {"0037", "デバッグVer", Hex(Form1.ArData(Header_Start_Address + 71)).PadLeft(2, "0"), ""}
                ' The detail repeats the hex data unchanged.
                ar_Add7A(3) = ar_Add7A(2)
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add7A))

                'ブロックコード02
                Dim ar_Add83 As String() = {"0038", "ブロックコード", Hex(Form1.ArData(Header_Start_Address + 72)).PadLeft(2, "0"), "[ファイル数]"}
                ' Byte +72 is a second block code and is shown only as hex, with a fixed detail.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add83))

                'ディスク内のファイル数(リセットの場合はＩＤＳ・ＩＤＭなどという名称で表示）
                '---------------実際にファイルがあるかを調べてからと思ったけど、リセットファイルでも
                'ＩＤSがあったりディバッグファイルがあるので．．．
                Dim ar_Add3F As String() = {"0039", Disk_No + "ファイル数", Hex(Form1.ArData(Header_Start_Address + 73)).PadLeft(2, "0"), ""}
                ' The count is written in decimal, not hex, so a byte of 18 shows data 12 and
                ' detail 18個. The name column is prefixed with the side label, for example
                ' 1-Aファイル数.
                ar_Add3F(3) = Form1.ArData(Header_Start_Address + 73) & "個"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add3F))

            Next
        Else
            ' In this branch ArData(4) is expected to be 4, 8 or 16 for one, two or four sides.
            ' Any other value again leaves Type_Num at 0 and adds no rows.
            If Form1.ArData(4) = 4 Then
                Type_Num = 1
            ElseIf Form1.ArData(4) = 8 Then
                Type_Num = 2
            ElseIf Form1.ArData(4) = 16 Then
                Type_Num = 4
            End If
            ' The side labels match the first branch; only the start addresses differ.
            For Ani As Integer = 0 To Type_Num - 1
                If Ani = 0 Then
                    Header_Start_Address = 0
                    Disk_No = "1-A"
                ElseIf Ani = 1 Then
                    ' Here sides follow each other every 65536 bytes, and the highest index read
                    ' on side 2-B is 196608 + 79 = 196687.
                    Header_Start_Address = 65536
                    Disk_No = "1-B"
                ElseIf Ani = 2 Then
                    Header_Start_Address = 131072
                    Disk_No = "2-A"
                Else
                    Header_Start_Address = 196608
                    Disk_No = "2-B"
                End If

                ' アイテムの追加
                Dim ar_Add5 As String() = {"■ " + Disk_No + " ■", "", "", ""}
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add5))

                'メーカーコード
                Dim ar_Add0 As String() = {"0000", "メーカーコード", Hex(Form1.ArData(Header_Start_Address + 16)).PadLeft(2, "0"), ""}
                Call メーカーコード()
                ' This layout has no block code or check area before it, so the maker code is the
                ' first field, read at +16 and labelled 0000, and it goes through the same Fdsmeka
                ' lookup.
                ar_Add0(3) = Fdsmeka(Form1.ArData(Header_Start_Address + 16))
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add0))

                'ゲームコード
                Dim ar_Add7 As String() = {"0001-0004", "ゲームコード", Hex(Form1.ArData(Header_Start_Address + 17)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 18)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 19)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 20)).PadLeft(2, "0"), ""}
                ' Handles the game code as in the other branch, 15 bytes earlier: the code
                ' occupies +17 to +20 (+&H11 to +&H14), and the fourth byte, +20, again selects
                ' the disk type.
                If Form1.ArData(Header_Start_Address + 17) = 0 OrElse Form1.ArData(Header_Start_Address + 17) = 255 Then
                    ar_Add7(3) = "なし"
                Else
                    Dim ArraybyteGameCode As Byte() = New Byte(3) {}
                    For aa As Integer = Header_Start_Address + &H11 To Header_Start_Address + &H14
                        ArraybyteGameCode(aa - (Header_Start_Address + &H11)) = Form1.ArData(aa)
                    Next
                    Call ゲームコード()
                    Dim Mark As String = "?"
                    ' The RTrim rule applies here too, so a fourth byte other than a space remains
                    ' part of the key being looked up.
                    Dim Game As String = RTrim(System.Text.Encoding.GetEncoding(932).GetString(ArraybyteGameCode))
                    For i1 As Integer = 0 To 207
                        If D_CODE(i1, 0) = Game Then
                            Mark = D_CODE(i1, 1)
                            Exit For
                        End If
                    Next
                    Dim Disk_Type As String
                    If Form1.ArData(Header_Start_Address + 20) = 32 Then
                        Disk_Type = "$20(_):通常ディスク"
                    ElseIf Form1.ArData(Header_Start_Address + 20) = 69 Then
                        Disk_Type = "$45(E):イベント"
                    ElseIf Form1.ArData(Header_Start_Address + 20) = 82 Then
                        Disk_Type = "$52(R):広告値引"
                    Else
                        Disk_Type = Hex(Form1.ArData(Header_Start_Address + 20)).PadLeft(2, "0") + ":?"
                    End If
                    ' The detail is built in the same code, title and type order as in the first
                    ' branch.
                    ar_Add7(3) = Game + "(" + Mark + ") [" + Disk_Type + "]"
                End If
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add7))

                'バージョン
                Dim ar_Addb As String() = {"0005", "バージョン", Hex(Form1.ArData(Header_Start_Address + 21)).PadLeft(2, "0"), "V1." & Form1.ArData(Header_Start_Address + 21)}
                ' From here on the fields sit 15 bytes lower than in the other branch: version at
                ' +21 here against +36 there, side at +22 against +37, and so on.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Addb))

                'Ｄisk-No.
                Dim ar_Add6 As String() = {"0006", "ディスクサイド", Hex(Form1.ArData(Header_Start_Address + 22)).PadLeft(2, "0"), ""}
                If Form1.ArData(Header_Start_Address + 22) = 0 Then
                    ar_Add6(3) = "A面"
                Else
                    ar_Add6(3) = "B面"
                End If
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add6))

                Dim ar_Add12 As String() = {"0007", "ディスク順番", Hex(Form1.ArData(Header_Start_Address + 23)).PadLeft(2, "0"), ""}
                ar_Add12(3) = ar_Add12(2)
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add12))

                'シャッター
                Dim ar_Add17 As String() = {"0008", "ディスク種類", Hex(Form1.ArData(Header_Start_Address + 24)).PadLeft(2, "0"), ""}
                If Form1.ArData(Header_Start_Address + 24) = 0 Then
                    ar_Add17(3) = "黄色(シャッターなし)"
                Else
                    ar_Add17(3) = "青/金色(シャッター付)"
                End If
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add17))

                'ブートファイル
                Dim ar_Add13 As String() = {"0009", "ブートファイル", Hex(Form1.ArData(Header_Start_Address + 25)).PadLeft(2, "0"), ""}
                ' This layout has a boot-file byte at +25 where the other branch has a reserved
                ' byte. Its detail quotes the padded hex value, so a byte of 3 gives
                ' L_No.03を一番最初に読み込む.
                ar_Add13(3) = "L_No." + ar_Add13(2) + "を一番最初に読み込む"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add13))

                'COLDスタート
                Dim ar_Add15 As String() = {"000A", "COLDスタート", Hex(Form1.ArData(Header_Start_Address + 26)).PadLeft(2, "0"), "L_No.00-" + Hex(Form1.ArData(Header_Start_Address + 26)).PadLeft(2, "0") + "を起動時にロード"}
                ' Byte +26 here corresponds to +41 in the other branch and is rendered the same
                ' way.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add15))

                '初期化時に１を代入
                Dim ar_Add1B As String() = {"000B", "?", Hex(Form1.ArData(Header_Start_Address + 27)).PadLeft(2, "0"), ""}
                ' Offsets +27 to +31 have no decoding and are listed raw with "?". Rows 000B to
                ' 000F here correspond to 001A to 001E in the other branch.
                ar_Add1B(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1B))
                Dim ar_Add1C As String() = {"000C", "?", Hex(Form1.ArData(Header_Start_Address + 28)).PadLeft(2, "0"), ""}
                ar_Add1C(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1C))
                Dim ar_Add1D As String() = {"000D", "?", Hex(Form1.ArData(Header_Start_Address + 29)).PadLeft(2, "0"), ""}
                ar_Add1D(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1D))
                Dim ar_Add1E As String() = {"000E", "?", Hex(Form1.ArData(Header_Start_Address + 30)).PadLeft(2, "0"), ""}
                ar_Add1E(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1E))
                Dim ar_Add0F As String() = {"000F", "?", Hex(Form1.ArData(Header_Start_Address + 31)).PadLeft(2, "0"), ""}
                ar_Add0F(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add0F))

                '制作年月日(BCD)-------------------------------------------------------------
                Dim ar_Add18 As String() = {"0010-0012", "製造年月日", Hex(Form1.ArData(Header_Start_Address + 32)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 33)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 34)).PadLeft(2, "0"), Hex(Form1.ArData(Header_Start_Address + 32)).PadLeft(2, "0") + "/" + Hex(Form1.ArData(Header_Start_Address + 33)).PadLeft(2, "0") + "/" + Hex(Form1.ArData(Header_Start_Address + 34)).PadLeft(2, "0")}
                ' The BCD bytes come from +32 to +34 here and are rendered as in the other branch.
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add18))

                '国コード
                Dim ar_Add4 As String() = {"0013", "国コード", Hex(Form1.ArData(Header_Start_Address + 35)).PadLeft(2, "0"), ""}
                ' The country byte is +35 here; again only 73 is named.
                If Form1.ArData(Header_Start_Address + 35) = 73 Then
                    ar_Add4(3) = "日本"
                Else
                    ar_Add4(3) = "?"
                End If
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add4))

                Dim ar_Add5b As String() = {"0014", "?", Hex(Form1.ArData(Header_Start_Address + 36)).PadLeft(2, "0"), ""}
                ar_Add5b(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add5b))
                Dim ar_Add73 As String() = {"0015", "?", Hex(Form1.ArData(Header_Start_Address + 37)).PadLeft(2, "0"), ""}
                ar_Add73(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add73))
                Dim ar_Add74 As String() = {"0016", "?", Hex(Form1.ArData(Header_Start_Address + 38)).PadLeft(2, "0"), ""}
                ar_Add74(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add74))
                Dim ar_Add75 As String() = {"0017", "?", Hex(Form1.ArData(Header_Start_Address + 39)).PadLeft(2, "0"), ""}
                ar_Add75(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add75))
                Dim ar_Add65 As String() = {"0018", "?", Hex(Form1.ArData(Header_Start_Address + 40)).PadLeft(2, "0"), ""}
                ar_Add65(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add65))
                Dim ar_Add66 As String() = {"0019", "?", Hex(Form1.ArData(Header_Start_Address + 41)).PadLeft(2, "0"), ""}
                ar_Add66(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add66))
                Dim ar_Add67 As String() = {"001A", "?", Hex(Form1.ArData(Header_Start_Address + 42)).PadLeft(2, "0"), ""}
                ar_Add67(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add67))
                Dim ar_Add68 As String() = {"001B", "?", Hex(Form1.ArData(Header_Start_Address + 43)).PadLeft(2, "0"), ""}
                ar_Add68(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add68))
                Dim ar_Add69 As String() = {"001C", "?", Hex(Form1.ArData(Header_Start_Address + 44)).PadLeft(2, "0"), ""}
                ar_Add69(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add69))

                'イタチ書き換え
                Dim ar_Add1F As String() = {"001D-001F", "書換年月日", Hex(Form1.ArData(Header_Start_Address + 45)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 46)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 47)).PadLeft(2, "0"), Hex(Form1.ArData(Header_Start_Address + 45)).PadLeft(2, "0") + "/" + Hex(Form1.ArData(Header_Start_Address + 46)).PadLeft(2, "0") + "/" + Hex(Form1.ArData(Header_Start_Address + 47)).PadLeft(2, "0")}
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add1F))

                'シリアルナンバー関係
                Dim ar_Add70 As String() = {"0020", "?", Hex(Form1.ArData(Header_Start_Address + 48)).PadLeft(2, "0"), ""}
                ar_Add70(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add70))
                Dim ar_Add71 As String() = {"0021", "?", Hex(Form1.ArData(Header_Start_Address + 49)).PadLeft(2, "0"), ""}
                ar_Add71(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add71))
                ' Serial bytes +50 and +51 are joined the same way as in the other branch.
                Dim ar_Add2F As String() = {"0022-0023", "DW_SERIAL_No", Hex(Form1.ArData(Header_Start_Address + 50)).PadLeft(2, "0") + " " + Hex(Form1.ArData(Header_Start_Address + 51)).PadLeft(2, "0"), Hex(Form1.ArData(Header_Start_Address + 50)).PadLeft(2, "0") + Hex(Form1.ArData(Header_Start_Address + 51)).PadLeft(2, "0")}
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add2F))
                Dim ar_Add72 As String() = {"0024", "?", Hex(Form1.ArData(Header_Start_Address + 52)).PadLeft(2, "0"), ""}
                ar_Add72(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add72))

                '書換回数
                Dim ar_Add30 As String() = {"0025", "書換回数", Hex(Form1.ArData(Header_Start_Address + 53)).PadLeft(2, "0"), ""}
                ' The count is unpadded hex as before, read from +53.
                ar_Add30(3) = Hex(Form1.ArData(Header_Start_Address + 53)) + "回"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add30))

                '実際のサイド
                Dim ar_Add31 As String() = {"0026", "実際のサイド", Hex(Form1.ArData(Header_Start_Address + 54)).PadLeft(2, "0"), ""}
                ' Same side rule, applied to +54.
                If Form1.ArData(Header_Start_Address + 54) = 0 Then
                    ar_Add31(3) = "A面"
                Else
                    ar_Add31(3) = "B面"
                End If
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add31))

                Dim ar_Add7B As String() = {"0027", "?", Hex(Form1.ArData(Header_Start_Address + 55)).PadLeft(2, "0"), ""}
                ar_Add7B(3) = "?"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add7B))
                Dim ar_Add7A As String() = {"0028", "デバッグVer", Hex(Form1.ArData(Header_Start_Address + 56)).PadLeft(2, "0"), ""}
                ar_Add7A(3) = ar_Add7A(2)
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add7A))

                'ディスク内のファイル数(リセットの場合はＩＤＳ・ＩＤＭなどという名称で表示）
                '---------------実際にファイルがあるかを調べてからと思ったけど、リセットファイルでも
                'ＩＤSがあったりディバッグファイルがあるので．．．
                Dim ar_Add3F As String() = {"003F", Disk_No + "ファイル数", Hex(Form1.ArData(Header_Start_Address + 79)).PadLeft(2, "0"), ""}
                ' Unlike the other branch, the file count is read from +79 and labelled 003F, and
                ' no second block-code row comes before it. The count still prints in decimal.
                ar_Add3F(3) = Form1.ArData(Header_Start_Address + 79) & "個"
                Me.ListView_ヘッダ情報.Items.Add(New ListViewItem(ar_Add3F))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills D_CODE with 208 pairs. Column 0 holds the game-code string compared against the
    ''' trimmed header bytes, and column 1 holds the text shown in parentheses. Every slot is
    ''' overwritten with a constant, so repeated calls give the same table. The row range 0 to 207
    ''' is fixed both in the array bound and in the two search loops, so adding an entry means
    ''' raising all three together.
    ''' </summary>
    Public Sub ゲームコード()
        D_CODE(0, 0) = "001"
        D_CODE(0, 1) = "涙の倉庫番スペシャル"
        D_CODE(1, 0) = "ADA"
        D_CODE(1, 1) = "知能ゲームシリーズ アディアンの杖"
        D_CODE(2, 0) = "AFT"
        D_CODE(2, 1) = "キックチャレンジャー エアフット 野菜の国の足戦士"
        D_CODE(3, 0) = "AIN"
        D_CODE(3, 1) = "愛戦士ニコル"
        D_CODE(4, 0) = "AKA"
        D_CODE(4, 1) = "ファイナルコマンドー 赤い要塞"
        D_CODE(5, 0) = "AKM"
        D_CODE(5, 1) = "悪魔城ドラキュラ"
        D_CODE(6, 0) = "ALD"
        D_CODE(6, 1) = "ファミマガDisk Vol.3 オール１"
        D_CODE(7, 0) = "ALN"
        D_CODE(7, 1) = "知能ゲームシリーズ２ スーパーボーイアラン"
        D_CODE(8, 0) = "APT"
        D_CODE(8, 1) = "アップルタウン物語 little computer people"
        D_CODE(9, 0) = "ARM"
        D_CODE(9, 1) = "アルマナの奇跡"
        D_CODE(10, 0) = "ASP"
        D_CODE(10, 1) = "アスピック(ASPIC) 魔蛇王の呪い"
        D_CODE(11, 0) = "BAG"
        D_CODE(11, 1) = "バックギャモン"
        D_CODE(12, 0) = "BAS"
        D_CODE(12, 1) = "ベースボール"
        D_CODE(13, 0) = "BGT"
        D_CODE(13, 1) = "バーガータイム"
        D_CODE(14, 0) = "BLA"
        D_CODE(14, 1) = "仮面ライダー BLACK 対決シャドームーン"
        D_CODE(15, 0) = "BMD"
        D_CODE(15, 1) = "ボンバーマン"
        D_CODE(16, 0) = "BOK"
        D_CODE(16, 1) = "バイオミラクルぼくってウパ"
        D_CODE(17, 0) = "BRE"
        D_CODE(17, 1) = "ブリーダー"
        D_CODE(18, 0) = "BUB"
        D_CODE(18, 1) = "バブルボブル"
        D_CODE(19, 0) = "CCN"
        D_CODE(19, 1) = "ココナワールド"
        D_CODE(20, 0) = "CJS"
        D_CODE(20, 1) = "ビッグチャレンジ！柔道選手権"
        D_CODE(21, 0) = "CKD"
        D_CODE(21, 1) = "ファミマガDisk Vol.4 クロックス"
        D_CODE(22, 0) = "CLD"
        D_CODE(22, 1) = "クルクルランド"
        D_CODE(23, 0) = "CLO"
        D_CODE(23, 1) = "クレオパトラの魔宝"
        D_CODE(24, 0) = "DAN"
        D_CODE(24, 1) = "ダンディー ゼウオンの復活"
        D_CODE(25, 0) = "DD2"
        D_CODE(25, 1) = "ディグダグⅡ"
        D_CODE(26, 0) = "DFS"
        D_CODE(26, 1) = "ビッグチャレンジ！ドッグファイトスピリッツ"
        D_CODE(27, 0) = "DIG"
        D_CODE(27, 1) = "ディグダグ"
        D_CODE(28, 0) = "DKD"
        D_CODE(28, 1) = "ドンキーコング"
        D_CODE(29, 0) = "DPD"
        D_CODE(29, 1) = "魔洞戦記 ディープダンジョン"
        D_CODE(30, 0) = "DPR"
        D_CODE(30, 1) = "ダーティペア プロジェクトエデン"
        D_CODE(31, 0) = "DRC"
        D_CODE(31, 1) = "ドクター・カオス 地獄の扉"
        D_CODE(32, 0) = "DRD"
        D_CODE(32, 1) = "ドルイド 恐怖の扉"
        D_CODE(33, 0) = "DRE"
        D_CODE(33, 1) = "ドレミッコ"
        D_CODE(34, 0) = "DRK"
        D_CODE(34, 1) = "ドラキュラⅡ 呪いの封印"
        D_CODE(35, 0) = "DRM"
        D_CODE(35, 1) = "夢工場ドキドキパニック"
        D_CODE(36, 0) = "DZN"
        D_CODE(36, 1) = "デット・ゾーン"
        D_CODE(37, 0) = "EBD"
        D_CODE(37, 1) = "VSエキサイトバイク"
        D_CODE(38, 0) = "EBS"
        D_CODE(38, 1) = "エキサイティングベースボール"
        D_CODE(39, 0) = "EGL"
        D_CODE(39, 1) = "エッガーランド"
        D_CODE(40, 0) = "EGS"
        D_CODE(40, 1) = "エッガーランド 創造への旅立ち"
        D_CODE(41, 0) = "EKB"
        D_CODE(41, 1) = "エキサイティングバスケット"
        D_CODE(42, 0) = "EKS"
        D_CODE(42, 1) = "エキサイティングビリヤード"
        D_CODE(43, 0) = "ELC"
        D_CODE(43, 1) = "エレクトシャン"
        D_CODE(44, 0) = "ESC"
        D_CODE(44, 1) = "エキサイティングサッカー コナミカップ"
        D_CODE(45, 0) = "ESP"
        D_CODE(45, 1) = "エスパードリーム"
        D_CODE(46, 0) = "FAL"
        D_CODE(46, 1) = "ファルシオン"
        D_CODE(47, 0) = "FBM"
        D_CODE(47, 1) = "ファイヤーバム"
        D_CODE(48, 0) = "FCO"
        D_CODE(48, 1) = "ファミリーコンポーザー"
        D_CODE(49, 0) = "FRC"
        D_CODE(49, 1) = "ファイヤーロック"
        D_CODE(50, 0) = "FRGE"
        D_CODE(50, 1) = "ファミコングランプリ F1レース"
        D_CODE(51, 0) = "FSH"
        D_CODE(51, 1) = "風雲少林拳"
        D_CODE(52, 0) = "FYT"
        D_CODE(52, 1) = "フェアリーテイル"
        D_CODE(53, 0) = "GAG"
        D_CODE(53, 1) = "ギャラガ"
        D_CODE(54, 0) = "GAL"
        D_CODE(54, 1) = "ガルフォース"
        D_CODE(55, 0) = "GEN"
        D_CODE(55, 1) = "光GENJIローラーパニック"
        D_CODE(56, 0) = "GFJE"
        D_CODE(56, 1) = "ゴルフJAPANコース"
        D_CODE(57, 0) = "GFUE"
        D_CODE(57, 1) = "ゴルフUSコース"
        D_CODE(58, 0) = "GGB"
        D_CODE(58, 1) = "ビッグチャレンジ！GOGOボーリング"
        D_CODE(59, 0) = "GIN"
        D_CODE(59, 1) = "銀河伝承 galaxy odyssey"
        D_CODE(60, 0) = "GKU"
        D_CODE(60, 1) = "プロフェッショナル麻雀 悟空"
        D_CODE(61, 0) = "GLF"
        D_CODE(61, 1) = "ゴルフ"
        D_CODE(62, 0) = "GNF"
        D_CODE(62, 1) = "ビッグチャレンジ！ガンファイター"
        D_CODE(63, 0) = "GNS"
        D_CODE(63, 1) = "グーニーズ"
        D_CODE(64, 0) = "GRK"
        D_CODE(64, 1) = "らじかるぼんばー 地雷くん"
        D_CODE(65, 0) = "GRN"
        D_CODE(65, 1) = "グリーンベレー"
        D_CODE(66, 0) = "GRS"
        D_CODE(66, 1) = "ジャイラス"
        D_CODE(67, 0) = "GSJF"
        D_CODE(67, 1) = "ゴルフJAPANコース 入賞"
        D_CODE(68, 0) = "GTG"
        D_CODE(68, 1) = "極楽遊戯 （げーむてんごく）"
        D_CODE(69, 0) = "GUN"
        D_CODE(69, 1) = "ガンスモーク"
        D_CODE(70, 0) = "GXN"
        D_CODE(70, 1) = "ギャラクシアン"
        D_CODE(71, 0) = "HAL"
        D_CODE(71, 1) = "ハレーウォーズ"
        D_CODE(72, 0) = "HFT"
        D_CODE(72, 1) = "ハオ君の不思議な旅"
        D_CODE(73, 0) = "HKD"
        D_CODE(73, 1) = "ファミマガDisk Vol.1 香港"
        D_CODE(74, 0) = "HOC"
        D_CODE(74, 1) = "コナミックアイスホッケー"
        D_CODE(75, 0) = "HRD"
        D_CODE(75, 1) = "おもいっきり探偵団 覇悪怒組 魔天郎の挑戦状"
        D_CODE(76, 0) = "ICD"
        D_CODE(76, 1) = "アイスクライマー"
        D_CODE(77, 0) = "ICE"
        D_CODE(77, 1) = "アイスホッケー"
        D_CODE(78, 0) = "IGO"
        D_CODE(78, 1) = "囲碁九路盤対局"
        D_CODE(79, 0) = "ISD"
        D_CODE(79, 1) = "石道 (isido)"
        D_CODE(80, 0) = "ISM"
        D_CODE(80, 1) = "アイアムアティーチャー スーパーマリオのセーター"
        D_CODE(81, 0) = "ITK"
        D_CODE(81, 1) = "アイアムアティーチャー 手あみのきそ"
        D_CODE(82, 0) = "JKD"
        D_CODE(82, 1) = "ファミマガDisk Vol.6 じゃんけんディスク城"
        D_CODE(83, 0) = "JRD"
        D_CODE(83, 1) = "ドンキーコングJr"
        D_CODE(84, 0) = "JUK"
        D_CODE(84, 1) = "探偵 神宮寺三郎 新宿中央公園殺人事件"
        D_CODE(85, 0) = "KAR"
        D_CODE(85, 1) = "カラテ チャンプ（KARATE CHAMP）"
        D_CODE(86, 0) = "KF1"
        D_CODE(86, 1) = "探偵神宮寺三郎 危険な二人(1枚目)"
        D_CODE(87, 0) = "KF2"
        D_CODE(87, 1) = "探偵神宮寺三郎 危険な二人(2枚目)"
        D_CODE(88, 0) = "KI2"
        D_CODE(88, 1) = "きね子２"
        D_CODE(89, 0) = "KIC"
        D_CODE(89, 1) = "キック＆ラン"
        D_CODE(90, 0) = "KIE"
        D_CODE(90, 1) = "消えたプリンセス"
        D_CODE(91, 0) = "KIK"
        D_CODE(91, 1) = "奇々怪界 怒涛編"
        D_CODE(92, 0) = "KIN"
        D_CODE(92, 1) = "きね子"
        D_CODE(93, 0) = "KLM"
        D_CODE(93, 1) = "ナイト・ロアー 魔城の狼男"
        D_CODE(94, 0) = "KMAR"
        D_CODE(94, 1) = "帰ってきたマリオブラザーズ"
        D_CODE(95, 0) = "KMV"
        D_CODE(95, 1) = "ナイトムーブ"
        D_CODE(96, 0) = "KNM"
        D_CODE(96, 1) = "キン肉マン キン肉星王位争奪戦"
        D_CODE(97, 0) = "KOM"
        D_CODE(97, 1) = "子猫物語"
        D_CODE(98, 0) = "KRN"
        D_CODE(98, 1) = "カリーンの剣"
        D_CODE(99, 0) = "KTD"
        D_CODE(99, 1) = "かっとび！童児"
        D_CODE(100, 0) = "LNK"
        D_CODE(100, 1) = "リンクの冒険"
        D_CODE(101, 0) = "LTD"
        D_CODE(101, 1) = "LUTTER （リュッター）"
        D_CODE(102, 0) = "MAJ"
        D_CODE(102, 1) = "聖剣サイコカリバー 魔獣の森伝説"
        D_CODE(103, 0) = "MAR"
        D_CODE(103, 1) = "じゃあまん探偵団魔隣組 丸秘ジゴマ捜査ファイル"
        D_CODE(104, 0) = "MAT"
        D_CODE(104, 1) = "魔塔の崩壊"
        D_CODE(105, 0) = "MBM"
        D_CODE(105, 1) = "ムーンボールマジック"
        D_CODE(106, 0) = "MDD"
        D_CODE(106, 1) = "モンティのドキドキ大脱走"
        D_CODE(107, 0) = "MEA"
        D_CODE(107, 1) = "マイケルEnglish大冒険 マイケルの単語帳(初級編)"
        D_CODE(108, 0) = "MET"
        D_CODE(108, 1) = "メトロイド"
        D_CODE(109, 0) = "MIK"
        D_CODE(109, 1) = "迷宮寺院ダババ"
        D_CODE(110, 0) = "MJA"
        D_CODE(110, 1) = "麻雀 （二人用）"
        D_CODE(111, 0) = "MJK"
        D_CODE(111, 1) = "麻雀家族"
        D_CODE(112, 0) = "MPH"
        D_CODE(112, 1) = "マグマプロジェクトハッカー"
        D_CODE(113, 0) = "MRG"
        D_CODE(113, 1) = "遠山の金さん すぺえす帆 Mr．GOLD"
        D_CODE(114, 0) = "MTM"
        D_CODE(114, 1) = "磁界少年メットマグ ＤＯＧからの挑戦状"
        D_CODE(115, 0) = "MVL"
        D_CODE(115, 1) = "メルヘンヴェール"
        D_CODE(116, 0) = "NAD"
        D_CODE(116, 1) = "なんきんのアドベンチャー"
        D_CODE(117, 0) = "NEU"
        D_CODE(117, 1) = "１９（ヌイーゼン）"
        D_CODE(118, 0) = "NMJ"
        D_CODE(118, 1) = "謎の村雨城"
        D_CODE(119, 0) = "NSM"
        D_CODE(119, 1) = "オールナイトニッポン版 スーパーマリオブラザーズ"
        D_CODE(120, 0) = "NSP"
        D_CODE(120, 1) = "ナゾラーランドスペシャル クイズ王を探せ"
        D_CODE(121, 0) = "NZB"
        D_CODE(121, 1) = "ナゾラーランド第２号"
        D_CODE(122, 0) = "NZC"
        D_CODE(122, 1) = "ナゾラーランド第３号"
        D_CODE(123, 0) = "NZL"
        D_CODE(123, 1) = "ナゾラーランド増刊号"
        D_CODE(124, 0) = "NZN"
        D_CODE(124, 1) = "謎の壁 ブロックくずし"
        D_CODE(125, 0) = "ON1"
        D_CODE(125, 1) = "ふぁみこんむかし話 新・鬼ヶ島(1枚目)"
        D_CODE(126, 0) = "ON2"
        D_CODE(126, 1) = "ふぁみこんむかし話 新・鬼ヶ島(2枚目)"
        D_CODE(127, 0) = "ORD"
        D_CODE(127, 1) = "知能ゲームシリーズ３ 地底大陸オルドーラ"
        D_CODE(128, 0) = "OTH"
        D_CODE(128, 1) = "Othello（オセロ）"
        D_CODE(129, 0) = "OTO"
        D_CODE(129, 1) = "オトッキー"
        D_CODE(130, 0) = "PAC"
        D_CODE(130, 1) = "パックマン"
        D_CODE(131, 0) = "PAT"
        D_CODE(131, 1) = "爆闘士パットンくん"
        D_CODE(132, 0) = "PCD"
        D_CODE(132, 1) = "パチコン"
        D_CODE(133, 0) = "PGP"
        D_CODE(133, 1) = "パチンコGP"
        D_CODE(134, 0) = "PGS"
        D_CODE(134, 1) = "プロゴルファー猿 影のトーナメント"
        D_CODE(135, 0) = "PND"
        D_CODE(135, 1) = "ピンボール"
        D_CODE(136, 0) = "PPG"
        D_CODE(136, 1) = "パット・パット・ゴルフ"
        D_CODE(137, 0) = "PPN"
        D_CODE(137, 1) = "スマッシュピンポン"
        D_CODE(138, 0) = "PRO"
        D_CODE(138, 1) = "プロレス"
        D_CODE(139, 0) = "PSD"
        D_CODE(139, 1) = "ファミマガDisk Vol.2 パニックスペース"
        D_CODE(140, 0) = "PSR"
        D_CODE(140, 1) = "パルサーの光"
        D_CODE(141, 0) = "PTL"
        D_CODE(141, 1) = "機動警察パトレイバー 第２小隊出動せよ！"
        D_CODE(142, 0) = "PTM"
        D_CODE(142, 1) = "光神話 パルテナの鏡"
        D_CODE(143, 0) = "PUZ"
        D_CODE(143, 1) = "パズルボーイズ"
        D_CODE(144, 0) = "PYO"
        D_CODE(144, 1) = "ファミマガDisk Vol.5 ぷよぷよ"
        D_CODE(145, 0) = "REP"
        D_CODE(145, 1) = "レプリカート"
        D_CODE(146, 0) = "RJN"
        D_CODE(146, 1) = "亜空戦記ライジン"
        D_CODE(147, 0) = "RLC"
        D_CODE(147, 1) = "レリクス  暗黒要塞"
        D_CODE(148, 0) = "RRR"
        D_CODE(148, 1) = "ロジャーラビット"
        D_CODE(149, 0) = "RWD"
        D_CODE(149, 1) = "リフレクトワールド"
        D_CODE(150, 0) = "SAM"
        D_CODE(150, 1) = "風雲少林拳 暗黒の魔王"
        D_CODE(151, 0) = "SAN"
        D_CODE(151, 1) = "サンタクロースの宝箱"
        D_CODE(152, 0) = "SCC"
        D_CODE(152, 1) = "サッカー"
        D_CODE(153, 0) = "SCZ"
        D_CODE(153, 1) = "セクションZ"
        D_CODE(154, 0) = "SG1"
        D_CODE(154, 1) = "SDガンダムワールド ガチャポン戦士スクランブルウォーズ 書換版"
        D_CODE(155, 0) = "SG2"
        D_CODE(155, 1) = "SDガンダムワールド ガチャポン戦士スクランブルウォーズ マップコレクション"
        D_CODE(156, 0) = "SGW"
        D_CODE(156, 1) = "SDガンダムワールド ガチャポン戦士スクランブルウォーズ"
        D_CODE(157, 0) = "SH2"
        D_CODE(157, 1) = "谷川浩司の将棋指南Ⅱ 新版 つめ将棋次の一手"
        D_CODE(158, 0) = "SHO"
        D_CODE(158, 1) = "谷川浩司の将棋指南Ⅱ 名人への道"
        D_CODE(159, 0) = "SIL"
        D_CODE(159, 1) = "シルヴィアーナ 愛いっぱいの冒険者"
        D_CODE(160, 0) = "SKD"
        D_CODE(160, 1) = "ソロモンの鍵"
        D_CODE(161, 0) = "SL2"
        D_CODE(161, 1) = "スーパーロードランナーⅡ"
        D_CODE(162, 0) = "SLR"
        D_CODE(162, 1) = "スーパーロードランナー"
        D_CODE(163, 0) = "SMA"
        D_CODE(163, 1) = "スーパーマリオブラザーズ"
        D_CODE(164, 0) = "SMB"
        D_CODE(164, 1) = "スーパーマリオブラザーズ２"
        D_CODE(165, 0) = "SMU"
        D_CODE(165, 1) = "サムライソード"
        D_CODE(166, 0) = "SSD"
        D_CODE(166, 1) = "水晶の龍"
        D_CODE(167, 0) = "TAR"
        D_CODE(167, 1) = "タロット占い"
        D_CODE(168, 0) = "TC1"
        D_CODE(168, 1) = "ファミコン探偵倶楽部 消えた後継者(1枚目)"
        D_CODE(169, 0) = "TC2"
        D_CODE(169, 1) = "ファミコン探偵倶楽部 消えた後継者(2枚目)"
        D_CODE(170, 0) = "TC3"
        D_CODE(170, 1) = "ファミコン探偵倶楽部Ⅱ うしろに立つ少女(1枚目)"
        D_CODE(171, 0) = "TC4"
        D_CODE(171, 1) = "ファミコン探偵倶楽部Ⅱ うしろに立つ少女(2枚目)"
        D_CODE(172, 0) = "TDRE"
        D_CODE(172, 1) = "3Dホットラリー ファミコングランプリⅡ"
        D_CODE(173, 0) = "TDS"
        D_CODE(173, 1) = "とびだせ大作戦"
        D_CODE(174, 0) = "TEN"
        D_CODE(174, 1) = "テニス"
        D_CODE(175, 0) = "TFH"
        D_CODE(175, 1) = "トランスフォーマー ザ・ヘッドマスターズ"
        D_CODE(176, 0) = "THSE"
        D_CODE(176, 1) = "アイドルホットライン 中山美穂のトキメキハイスクール"
        D_CODE(177, 0) = "TIN"
        D_CODE(177, 1) = "もえろツインビー シナモン博士を救え"
        D_CODE(178, 0) = "TIT"
        D_CODE(178, 1) = "タイタニックミステリー 蒼の戦慄"
        D_CODE(179, 0) = "TNI"
        D_CODE(179, 1) = "コナミックテニス"
        D_CODE(180, 0) = "TPZ"
        D_CODE(180, 1) = "トップルジップ"
        D_CODE(181, 0) = "TT1"
        D_CODE(181, 1) = "タイムツイスト 歴史のかたすみで…(1枚目)"
        D_CODE(182, 0) = "TT2"
        D_CODE(182, 1) = "タイムツイスト 歴史のかたすみで…(2枚目)"
        D_CODE(183, 0) = "TWN"
        D_CODE(183, 1) = "ツインビー"
        D_CODE(184, 0) = "UL2"
        D_CODE(184, 1) = "ウルトラマン２ 出撃科特隊"
        D_CODE(185, 0) = "ULC"
        D_CODE(185, 1) = "ウルトラマン倶楽部 地球奪還作戦"
        D_CODE(186, 0) = "ULM"
        D_CODE(186, 1) = "ウルトラマン 怪獣帝国の逆襲"
        D_CODE(187, 0) = "UMZ"
        D_CODE(187, 1) = "遊メイズ"
        D_CODE(188, 0) = "UTM"
        D_CODE(188, 1) = "タマ＆フレンズ ３丁目大冒険"
        D_CODE(189, 0) = "UU1"
        D_CODE(189, 1) = "ふぁみこんむかし話 遊遊記(1枚目)"
        D_CODE(190, 0) = "UU2"
        D_CODE(190, 1) = "ふぁみこんむかし話 遊遊記(2枚目)"
        D_CODE(191, 0) = "VBW"
        D_CODE(191, 1) = "バレーボール"
        D_CODE(192, 0) = "WAD"
        D_CODE(192, 1) = "ワードナの森"
        D_CODE(193, 0) = "WIN"
        D_CODE(193, 1) = "ウインターゲームズ"
        D_CODE(194, 0) = "WRD"
        D_CODE(194, 1) = "レッキングクルー"
        D_CODE(195, 0) = "XEV"
        D_CODE(195, 1) = "ゼビウス"
        D_CODE(196, 0) = "YOK"
        D_CODE(196, 1) = "妖怪屋敷"
        D_CODE(197, 0) = "YOU"
        D_CODE(197, 1) = "リサの妖精伝説"
        D_CODE(198, 0) = "YSM"
        D_CODE(198, 1) = "勇士の紋章 ディープダンジョン"
        D_CODE(199, 0) = "ZAN"
        D_CODE(199, 1) = "ザナック"
        D_CODE(200, 0) = "ZEL"
        D_CODE(200, 1) = "ゼルダの伝説"
        D_CODE(201, 0) = "CHK"
        D_CODE(201, 1) = "FMCカードチェッカーV1.3"
        D_CODE(202, 0) = "WAG"
        D_CODE(202, 1) = "惑星アトン外伝"
        D_CODE(203, 0) = "GSJE"
        D_CODE(203, 1) = "ゴルフJAPANコース 入賞"
        D_CODE(204, 0) = "GSUE"
        D_CODE(204, 1) = "プライズカード ゴルフスペシャルコース"
        D_CODE(205, 0) = "CASI"
        D_CODE(205, 1) = "カジノでPINK(A面)"
        D_CODE(206, 0) = "JACK"
        D_CODE(206, 1) = "カジノでPINK(B面)"
        D_CODE(207, 0) = "PHOE"
        D_CODE(207, 1) = "クイズ雑学オリンピック Part２"
    End Sub
    ''' <summary>
    ''' Fills only selected slots of the 256-entry Fdsmeka array, indexed by the maker byte value.
    ''' Slots not listed keep whatever they held, which is Nothing on the first call. Like ゲームコード it
    ''' writes only constants, so the load handler can call it once per side without changing the
    ''' result. Some texts appear under more than one index, for example 164 and 202, so a shown
    ''' name does not identify a unique byte.
    ''' </summary>
    Sub メーカーコード()
        ' Both 0 and 255 map to the same text; the game-code check treats these same two values as
        ' empty.
        Fdsmeka(0) = "(ハッカー)"
        Fdsmeka(1) = "任天堂(FMC/ANN/FCG)"
        Fdsmeka(8) = "カプコン(CAP)"
        Fdsmeka(10) = "ジャレコ(JFD)"
        Fdsmeka(24) = "ハドソン(HFC)"
        Fdsmeka(73) = "アイレム(IFD)"
        Fdsmeka(74) = "学習研究社(GAT)"
        Fdsmeka(139) = "BPS(BPS)"
        Fdsmeka(153) = "パック・イン・ビデオ(PAC)"
        Fdsmeka(155) = "テクモ(TCF)"
        Fdsmeka(156) = "イマジニア(IMA)"
        Fdsmeka(162) = "スコーピオンソフト(SCO)"
        Fdsmeka(164) = "コナミ(KDS)"
        Fdsmeka(166) = "河田(KWD)"
        Fdsmeka(167) = "タカラ(TFC)"
        Fdsmeka(168) = "ロイヤル工業(ROY)"
        Fdsmeka(172) = "東映動画(TDF)"
        Fdsmeka(175) = "ナムコ(NDS)"
        Fdsmeka(177) = "アスキー(ASC)"
        Fdsmeka(178) = "バンダイ(BAN)"
        Fdsmeka(179) = "ソフトプロ(SFC)"
        Fdsmeka(182) = "HAL研究所(HAL)"
        Fdsmeka(187) = "サンソフト(SSD)"
        Fdsmeka(188) = "東芝EMI(TFS)"
        Fdsmeka(192) = "タイトー(TFD)"
        Fdsmeka(193) = "サンソフト(SSD)"
        Fdsmeka(194) = "ケムコ(KSC)"
        Fdsmeka(195) = "スクウェア(SQF)"
        Fdsmeka(196) = "徳間書店(GAT)"
        Fdsmeka(197) = "データイースト(DFC)"
        Fdsmeka(198) = "トンキンハウス(TKS)"
        Fdsmeka(199) = "イーストキューブ(ECF)"
        Fdsmeka(202) = "コナミ(KDS)"
        Fdsmeka(203) = "バップ(VAP)"
        Fdsmeka(204) = "ユース(USE)"
        Fdsmeka(206) = "ポニーキャニオン(PNF)"
        Fdsmeka(209) = "ソフエル(SFL)"
        Fdsmeka(210) = "ボーステック(BTC)"
        Fdsmeka(219) = "ヒロ(HIR)"
        Fdsmeka(231) = "アテナ(ATH)"
        Fdsmeka(235) = "アトラス(ATL)"
        Fdsmeka(255) = "(ハッカー)"

    End Sub

    ''' <summary>
    ''' Writes the ListView rows as tab-aligned text in code page 932. It reads only the ListView
    ''' and Form1.FDS_TYPE, so the file reflects whatever the load handler produced.
    ''' </summary>
    Private Sub MenuItem_テキスト形式保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem_テキスト形式保存.Click
        ' ダイアログボックスのタイトル
        SaveFileDialog1.Title = "保存するファイル名を入力して下さい。"
        '「ファイル名」に拡張子を表示する
        SaveFileDialog1.AddExtension = True

        ' はじめのファイル名を指定する
        SaveFileDialog1.FileName = "[ヘッダ情報] " + System.IO.Path.GetFileNameWithoutExtension(Form1.FileName_TEXT(0))

        ' [ファイルの種類]に表示される選択肢を指定する
        SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"

        'ダイアログボックスを表示する
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' AddExtension is True and the only filter is *.txt, so a name typed without an
            ' extension comes back with .txt added.
            Dim wFileName As String = SaveFileDialog1.FileName
            '書き込むファイルが既に存在している場合は、上書き
            Dim objWriter As New System.IO.StreamWriter(wFileName, False, System.Text.Encoding.GetEncoding(932))

            ' Four reused strings hold the padded pieces of each output line and are overwritten
            ' for every row.
            Dim Com1_2 As String = ""
            Dim Com1_3 As String = ""
            Dim Com1_4 As String = ""
            Dim Com1_5 As String = ""
            ' The title line depends on FDS_TYPE at save time, so it names the layout the load
            ' handler used only as long as the flag has not changed since.
            If Form1.FDS_TYPE = True Then
                Com1_2 = "========== FDS形式 ヘッダ情報 ==========" + vbTab
            Else
                Com1_2 = "========== NES形式(MAP20) ヘッダ情報 ==========" + vbTab
            End If
            objWriter.WriteLine(Com1_2)
            objWriter.WriteLine("")

            ' The heading line uses the same tab counts that typical rows get, so the headings
            ' line up over the usual values.
            Com1_2 = "アドレス" + vbTab
            Com1_3 = "名称" + vbTab + vbTab
            Com1_4 = "データ" + vbTab + vbTab
            Com1_5 = "詳細"
            objWriter.WriteLine(Com1_2 + Com1_3 + Com1_4 + Com1_5)

            ' Rows are written in ListView order, so the separator rows still divide the sides in
            ' the file.
            For Each ListVitem1 As ListViewItem In ListView_ヘッダ情報.Items
                ' Padding depends on text length. A plain four-character address such as 000F gets
                ' two tabs, while ranges such as 0001-000E and the separator labels get one.
                If ListVitem1.SubItems(0).Text.Length = 4 Then
                    Com1_2 = ListVitem1.SubItems(0).Text + vbTab + vbTab
                Else
                    Com1_2 = ListVitem1.SubItems(0).Text + vbTab
                End If
                ' Names of zero or one character, such as "?" or a separator's empty name, get two
                ' tabs so the later columns stay aligned; longer names get one.
                If ListVitem1.SubItems(1).Text.Length > 1 Then
                    Com1_3 = ListVitem1.SubItems(1).Text + vbTab
                Else
                    Com1_3 = ListVitem1.SubItems(1).Text + vbTab + vbTab
                End If
                ' Data longer than six characters gets one tab; this covers multi-byte fields such
                ' as the 14-byte check area or a three-byte field shown as "12 34 56" (8
                ' characters). A single byte like "0A" gets two tabs.
                If ListVitem1.SubItems(2).Text.Length > 6 Then
                    Com1_4 = ListVitem1.SubItems(2).Text + vbTab
                Else
                    Com1_4 = ListVitem1.SubItems(2).Text + vbTab + vbTab
                End If
                ' The detail is last on the line, so it is written without padding.
                Com1_5 = ListVitem1.SubItems(3).Text
                objWriter.WriteLine(Com1_2 + Com1_3 + Com1_4 + Com1_5)
            Next
            ' Close flushes the buffered text to the file and releases it; lines still in the
            ' buffer are not on disk until this runs.
            objWriter.Close()
        End If
    End Sub
End Class
