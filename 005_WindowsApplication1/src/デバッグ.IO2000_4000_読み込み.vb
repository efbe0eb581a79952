' Turns one register write, given as hex address and hex data text, into readable lines, and
' offers a menu action that opens a .bin file. IO2000_4000 converts the address to an integer and
' runs at most one matching ElseIf branch. That branch splits the data byte into fields with
' BIT_OUT_INT and writes a header row plus one text row per field into ROG_NEM2. It then sets ログ行数
' to the number of rows and IO_CNT to True. These three members are shared state that each decoded
' write overwrites. The menu handler does not touch this state; it only picks a file and passes
' its path to ファイル読込.
Partial Public Class デバッグ
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------
    '------------------------   変数  -------------------------------------
    '----------------------------------------------------------------------

    '----------------------------------------------------------------------
    '------------------  2000-4007 個別レジスタ記述  ----------------------
    '----------------------------------------------------------------------
    Public Sub IO2000_4000(ByVal アドレス_HEX As String, ByVal データ_HEX As String)
        ' Clearing IO_CNT first means an address with no branch, such as $2002, ends with IO_CNT
        ' False while ログ行数 and ROG_NEM2 keep exactly what the previous decoded write left in them.
        IO_CNT = False

        ' The branches compare this integer against decimal register addresses, such as 8192 for
        ' $2000 and 16384 for $4000, but every field below is read from the hex data text rather
        ' than from a number.
        Dim アドレス_10 As Integer = 変換16_10進(アドレス_HEX)                   'アドレスを,10進数に変換
        Dim データ_10 As Integer = 変換16_10進(データ_HEX)                       '実行データを10進化

        '------------------------------------------------------------------------------------------
        '20xx 系統の内部レジスタ
        '------------------------------------------------------------------------------------------
        If アドレス_10 = 8192 Then        'CPU $2000 PPU Controller #1
            ' Each field is BIT_OUT_INT(data, top bit, width); for data "91" (binary 10010001)
            ' this gives bit 7 = 1 NMI Ena, bit 6 = 0 Master, bit 5 = 0 8x8, bit 4 = 1 BG $1000,
            ' bit 3 = 0 Sprite $0000 and bit 2 = 0 Inc 1.
            Dim 割り込み As Integer = BIT_OUT_INT(データ_HEX, 7, 1)         'ビット展開（割り込み)
            Dim マスタスレーブ As Integer = BIT_OUT_INT(データ_HEX, 6, 1)   'ビット展開（マスタースレーブ選択)
            Dim スプライト As Integer = BIT_OUT_INT(データ_HEX, 5, 1)       'ビット展開（スプライトサイズ)
            Dim BGパターンテーブルアドレス As Integer = BIT_OUT_INT(データ_HEX, 4, 1)       'ビット展開（BGパターンテーブル)
            Dim スプライトパターンアドレス As Integer = BIT_OUT_INT(データ_HEX, 3, 1)       'ビット展開（スプライトパターンアドレス)
            Dim 増分モード As Integer = BIT_OUT_INT(データ_HEX, 2, 1)       'ビット展開（増分モード)
            Dim ネームAドレス上下 As Integer = BIT_OUT_INT(データ_HEX, 1, 1)       'ビット展開（ネームAドレス上下)
            ' Width 2 from bit 1 reads bits 1 and 0 together as 0 to 3, which the four-way test
            ' below maps to $2000, $2400, $2800 or $2C00; data "91" has bits 10 = 01 and so gives
            ' NT $2400.
            Dim ネームアドレス左右 As Integer = BIT_OUT_INT(データ_HEX, 1, 2)       'ビット展開（ネームアドレス左右)

            ' IO_CNT = True marks the write as decoded, and ログ行数 is the count of ROG_NEM2 rows
            ' this branch fills (8 here, rows 0 to 7); rows at or above that count are not cleared
            ' and keep values from earlier calls.
            IO_CNT = True
            ログ行数 = 8
            ' Row 0 in every branch is the same header, so data "91" written to address "2000"
            ' shows "$91 -> $2000".
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If 割り込み = 0 Then
                ROG_NEM2(1) = "b7-0:VBL On NMI dis"                          '割り込み
            Else
                ROG_NEM2(1) = "b7-1:VBL On NMI Ena"
            End If
            If マスタスレーブ = 0 Then
                ROG_NEM2(2) = "b6-0:Master"                                  'マスタースレーブ選択
            Else
                ROG_NEM2(2) = "b6-1:Slave"
            End If
            If スプライト = 0 Then
                ROG_NEM2(3) = "b5-0:Sprite Size 8x8"                         'スプライトサイズ
            Else
                ROG_NEM2(3) = "b5-1:Sprite Size8x16"
            End If
            If BGパターンテーブルアドレス = 0 Then
                ROG_NEM2(4) = "b4-0:BG $0000"                               'BGパターンテーブル
            Else
                ROG_NEM2(4) = "b4-1:BG $1000"
            End If
            If スプライトパターンアドレス = 0 Then
                ROG_NEM2(5) = "b3-0:Sprite $0000"                           'スプライトパターンアドレス
            Else
                ROG_NEM2(5) = "b3-1:Sprite $1000"
            End If
            If 増分モード = 0 Then
                ROG_NEM2(6) = "b2-0:$2007 Inc 1"                            '増分モード
            Else
                ROG_NEM2(6) = "b2-1:$2007 Inc 32"
            End If
            If ネームアドレス左右 = 0 Then
                ROG_NEM2(7) = "b10-00:NT $2000"
            ElseIf ネームアドレス左右 = 1 Then
                ROG_NEM2(7) = "b10-01:NT $2400"
            ElseIf ネームアドレス左右 = 2 Then
                ROG_NEM2(7) = "b10-10:NT $2800"
            Else
                ROG_NEM2(7) = "b10-11:NT $2C00"
            End If

        ElseIf アドレス_10 = 8193 Then       'CPU $2001 PPU Controller #2
            ' Width 3 from bit 7 takes bits 7 to 5 as 0 to 7; any nonzero value, such as 7 from
            ' data "E0", gives the single "Color Emphasis" line without naming which of the three
            ' bits are set.
            Dim カラーモード As Integer = BIT_OUT_INT(データ_HEX, 7, 3)         'ビット展開（カラーモード)
            Dim スプライト表示 As Integer = BIT_OUT_INT(データ_HEX, 4, 1)
            Dim 背景表示 As Integer = BIT_OUT_INT(データ_HEX, 3, 1)
            Dim スプライト左端8ドット切取 As Integer = BIT_OUT_INT(データ_HEX, 2, 1)
            Dim 背景左端8ドット切取 As Integer = BIT_OUT_INT(データ_HEX, 1, 1)
            Dim カラーモノクロ As Integer = BIT_OUT_INT(データ_HEX, 0, 1)

            IO_CNT = True
            ログ行数 = 7
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If カラーモード = 0 Then
                ROG_NEM2(1) = "b75-0:Color Normal"
            Else
                ROG_NEM2(1) = "b75:Color Emphasis"
            End If
            If スプライト表示 = 0 Then
                ROG_NEM2(2) = "b4-0:SPR Not Disp"
            Else
                ROG_NEM2(2) = "b4-1:SPR Display"
            End If
            If 背景表示 = 0 Then
                ROG_NEM2(3) = "b3-0:BG Not Display"
            Else
                ROG_NEM2(3) = "b3-1:BG Display"
            End If
            If スプライト左端8ドット切取 = 0 Then
                ROG_NEM2(4) = "b2-0:SPR 8pixel col"
            Else
                ROG_NEM2(4) = "b2-1:SPR Not Clip"
            End If
            If 背景左端8ドット切取 = 0 Then
                ROG_NEM2(5) = "b1-0:BG 8pixel col"
            Else
                ROG_NEM2(5) = "b1-1:BG Not clip"
            End If
            If カラーモノクロ = 0 Then
                ROG_NEM2(6) = "b0-0:Color"
            Else
                ROG_NEM2(6) = "b0-1:Monochrome"
            End If

        ElseIf アドレス_10 = 16384 Or アドレス_10 = 16388 Or アドレス_10 = 16396 Then    'CPU $4000,$4004,$400C (REG#0)
            ' One branch serves $4000, $4004 and $400C because they share this layout here, and
            ' the header row tells them apart; bits 7-6 pick one of four duty labels, so data "BF"
            ' (10111111) gives 2, "Duty 8/8".
            Dim デューディー As Integer = BIT_OUT_INT(データ_HEX, 7, 2)             'ビット展開（デューディー)
            Dim 外部ボリューム As Integer = BIT_OUT_INT(データ_HEX, 5, 1)             'ビット展開（外部ボリューム)
            Dim 一定ボリューム As Integer = BIT_OUT_INT(データ_HEX, 4, 1)             'ビット展開（一定ボリューム)
            ' Bits 3 to 0 give 0 to 15, printed by Hex as a single digit, so data "BF" shows
            ' "Volume:F".
            Dim ボリューム As Integer = BIT_OUT_INT(データ_HEX, 3, 4)             'ビット展開（ボリューム)

            IO_CNT = True
            ログ行数 = 5
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If デューディー = 0 Then
                ROG_NEM2(1) = "b76-00:Duty 2/14"
            ElseIf デューディー = 1 Then
                ROG_NEM2(1) = "b76-01:Duty 4/12"
            ElseIf デューディー = 2 Then
                ROG_NEM2(1) = "b76-10:Duty 8/8"
            Else
                ROG_NEM2(1) = "b76-11:Duty 12/4"
            End If
            If 外部ボリューム = 0 Then
                ROG_NEM2(2) = "b5-0:Env Disable"
            Else
                ROG_NEM2(2) = "b5-1:Env Enable"
            End If
            If 一定ボリューム = 0 Then
                ROG_NEM2(3) = "b4-0:Envelope"
            Else
                ROG_NEM2(3) = "b4-1:Volume"
            End If
            ROG_NEM2(4) = "b30:Volume:" & Hex(ボリューム)

        ElseIf アドレス_10 = 16392 Then    'CPU $4008 Triangle (REG#0)
            Dim リニアカウンタ許可 As Integer = BIT_OUT_INT(データ_HEX, 7, 1)
            ' Width 7 from bit 6 takes bits 6 to 0, 0 to 127, and Hex prints it without leading
            ' zeros, so 5 shows as "5" and 127 as "7F".
            Dim リニアカウンタ As Integer = BIT_OUT_INT(データ_HEX, 6, 7)

            IO_CNT = True
            ログ行数 = 3
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If リニアカウンタ許可 = 0 Then
                ROG_NEM2(1) = "b7-0:linear coun Dis "
            Else
                ROG_NEM2(1) = "b7-1:linear coun Ena"
            End If
            ROG_NEM2(2) = "b60:linear count:" & Hex(リニアカウンタ)

        ElseIf アドレス_10 = 16385 Or アドレス_10 = 16389 Then       'CPU $4001,$4005 Sweep (REG#1)
            ' Data "A9" (10101001) splits into enable bit 7 = 1, rate bits 6-4 = 010 = 2,
            ' direction bit 3 = 1 (Dec) and shift bits 2-0 = 001 = 1.
            Dim スイープ許可 As Integer = BIT_OUT_INT(データ_HEX, 7, 1)
            Dim スイープ速度 As Integer = BIT_OUT_INT(データ_HEX, 6, 3)
            Dim スイープ増減 As Integer = BIT_OUT_INT(データ_HEX, 3, 1)
            Dim スイープシフト As Integer = BIT_OUT_INT(データ_HEX, 2, 3)

            IO_CNT = True
            ログ行数 = 5
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If スイープ許可 = 0 Then
                ROG_NEM2(1) = "b7-0:Sweep Disable"
            Else
                ROG_NEM2(1) = "b7-1:Sweep Enable"
            End If
            ROG_NEM2(2) = "b64:Sweep Rate " & Hex(スイープ速度)
            If スイープ増減 = 0 Then
                ROG_NEM2(3) = "b3-0:Sweep Inc"
            Else
                ROG_NEM2(3) = "b3-1:Sweep Dec"
            End If
            ROG_NEM2(4) = "b20:Sweep Shift:" & Hex(スイープシフト)

        ElseIf アドレス_10 = 16386 Or アドレス_10 = 16390 Or アドレス_10 = 16394 Then       'CPU $4002,$4006,$400A (REG#2)
            ' The three low-frequency registers have no bit fields, so the data text is shown
            ' unchanged exactly as passed in.
            IO_CNT = True
            ログ行数 = 2
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            ROG_NEM2(1) = "Frequency L:" & データ_HEX

        ElseIf アドレス_10 = 16398 Then        'CPU $400E Noise (REG#2)
            IO_CNT = True
            ログ行数 = 3
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            ' Bit 7 picks the length label and bits 3 to 0 are the rate; bits 6 to 4 are not read,
            ' so "0F" and "7F" decode alike.
            Dim nフィードバック As Integer = BIT_OUT_INT(データ_HEX, 7, 1)         'ビット展開（nフィードバック) 
            Dim 周波数 As Integer = BIT_OUT_INT(データ_HEX, 3, 4)         'ビット展開（周波数) 

            If nフィードバック = 0 Then
                ROG_NEM2(1) = "b7-0:Noise 32767 bits"
            Else
                ROG_NEM2(1) = "b7-1:Noise 93 bits"
            End If
            ROG_NEM2(2) = "30:Noise fre:" & Hex(周波数)

        ElseIf アドレス_10 = 16387 Or アドレス_10 = 16391 Or アドレス_10 = 16395 Or アドレス_10 = 16399 Then       'CPU $4003,$4007,$400B,$400F (REG#3)
            ' Bits 7 to 3 give 0 to 31 and bits 2 to 0 give 0 to 7; data "F9" (11111001) gives
            ' "1F" and "1".
            Dim 波長 As Integer = BIT_OUT_INT(データ_HEX, 7, 5)         'ビット展開（波長) 
            Dim 別途波長 As Integer = BIT_OUT_INT(データ_HEX, 2, 3)         'ビット展開（別途波長) 

            IO_CNT = True
            ログ行数 = 3
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            ROG_NEM2(1) = "b73:Length:" & Hex(波長)
            ROG_NEM2(2) = "b20:wave Length:" & Hex(別途波長)


        ElseIf アドレス_10 = 16400 Then       'CPU $4010 DPCM #0 (REG#0)
            ' Bits 7 and 6 are flags and bits 3 to 0 are the rate; bits 5 and 4 are not read.
            Dim 割り込み As Integer = BIT_OUT_INT(データ_HEX, 7, 1)
            Dim ループ As Integer = BIT_OUT_INT(データ_HEX, 6, 1)
            Dim レート As Integer = BIT_OUT_INT(データ_HEX, 3, 4)
            IO_CNT = True
            ログ行数 = 4
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX

            If 割り込み = 0 Then
                ROG_NEM2(1) = "b7-0:IRQ Disable"
            Else
                ROG_NEM2(1) = "b7-1:IRQ Enable"
            End If
            If ループ = 0 Then
                ROG_NEM2(2) = "b6-0:Loop Stop"
            Else
                ROG_NEM2(2) = "b6-1:Loop"
            End If
            ROG_NEM2(3) = "b30:Rate:" & Hex(レート)

        ElseIf アドレス_10 = 16405 Then      ' $4015 sound pu ck
            ' Bits 4 down to 0 map to CH5 down to CH1 in rows 1 to 5, so "1F" reports all five
            ' enabled and "00" all disabled; bits 7 to 5 are ignored.
            Dim DMC3 As Integer = BIT_OUT_INT(データ_HEX, 4, 1)
            Dim ノイズ2 As Integer = BIT_OUT_INT(データ_HEX, 3, 1)
            Dim 三角波1 As Integer = BIT_OUT_INT(データ_HEX, 2, 1)
            Dim 矩形2 As Integer = BIT_OUT_INT(データ_HEX, 1, 1)
            Dim 矩形1 As Integer = BIT_OUT_INT(データ_HEX, 0, 1)
            IO_CNT = True
            ログ行数 = 6
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If DMC3 = 0 Then
                ROG_NEM2(1) = "b4-0:CH5 Disable"
            Else
                ROG_NEM2(1) = "b4-1:CH5 Enable"
            End If
            If ノイズ2 = 0 Then
                ROG_NEM2(2) = "b3-0:CH4 Disable"
            Else
                ROG_NEM2(2) = "b3-1:CH4 Enable"
            End If
            If 三角波1 = 0 Then
                ROG_NEM2(3) = "b2-0:CH3 Disable"
            Else
                ROG_NEM2(3) = "b2-1:CH3 Enable"
            End If
            If 矩形2 = 0 Then
                ROG_NEM2(4) = "b1-0:CH2 Disable"
            Else
                ROG_NEM2(4) = "b1-1:CH2 Enable"
            End If
            If 矩形1 = 0 Then
                ROG_NEM2(5) = "b0-0:CH1 Disable"
            Else
                ROG_NEM2(5) = "b0-1:CH1 Enable"
            End If

        ElseIf アドレス_10 = 16407 Then      ' $4017 sound pu ck
            ' Only bits 7 and 6 are read, so the low six bits make no difference to the output.
            Dim 演算方式 As Integer = BIT_OUT_INT(データ_HEX, 7, 1)
            Dim 割り込み方法 As Integer = BIT_OUT_INT(データ_HEX, 6, 1)
            IO_CNT = True
            ログ行数 = 3
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If 演算方式 = 0 Then
                ROG_NEM2(1) = "b7-0:NTSC"
            Else
                ROG_NEM2(1) = "b7-1:PAL"
            End If
            If 割り込み方法 = 0 Then
                ROG_NEM2(2) = "b6-0:F-IRQ Enable"
            Else
                ROG_NEM2(2) = "b6-1:F-IRQ Disable"
            End If

        ElseIf アドレス_10 = 16416 Then        '$4020 Timer IRQ Counter L
            IO_CNT = True
            ログ行数 = 2
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            ' The data text is appended right after the label with no separator, so data "12"
            ' shows "T-IRQ Counter L12".
            ROG_NEM2(1) = "T-IRQ Counter L" & データ_HEX

        ElseIf アドレス_10 = 16417 Then        '$4021 Timer IRQ Counter H
            IO_CNT = True
            ログ行数 = 2
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            ROG_NEM2(1) = "T-IRQ Counter H" & データ_HEX

        ElseIf アドレス_10 = 16418 Then
            ' 16418 is $4022; only bit 2 is read, so "04" and "FF" both give Start while "FB"
            ' gives Stop.
            Dim スタート As Integer = BIT_OUT_INT(データ_HEX, 2, 1)
            IO_CNT = True
            ログ行数 = 2
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If スタート = 0 Then
                ROG_NEM2(1) = "b2-0:T-IRQ Stop"
            Else
                ROG_NEM2(1) = "b2-1:T-IRQ Start"
            End If

        ElseIf アドレス_10 = 16419 Then
            ' 16419 is $4023; only bits 1 and 0 are read, each into its own row.
            Dim サウンド As Integer = BIT_OUT_INT(データ_HEX, 1, 1)
            Dim リード As Integer = BIT_OUT_INT(データ_HEX, 0, 1)
            IO_CNT = True
            ログ行数 = 3
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If サウンド = 0 Then
                ROG_NEM2(1) = "b1-0:SND Disable"
            Else
                ROG_NEM2(1) = "b1-1:SND Enable"
            End If
            If リード = 0 Then
                ROG_NEM2(2) = "b0-0:Disk I/O Disable"
            Else
                ROG_NEM2(2) = "b0-1:Disk I/O Enable"
            End If

        ElseIf アドレス_10 = 16421 Then
            ' 16421 is $4025; all eight bits are read, bit 7 down to bit 0 into rows 1 to 8, which
            ' is why ログ行数 is 9, and for bits 7, 1 and 0 a 0 maps to the active wording.
            Dim 割り込み As Integer = BIT_OUT_INT(データ_HEX, 7, 1)
            Dim CRCリセット As Integer = BIT_OUT_INT(データ_HEX, 6, 1)
            Dim 不明 As Integer = BIT_OUT_INT(データ_HEX, 5, 1)
            Dim CRCHリセット As Integer = BIT_OUT_INT(データ_HEX, 4, 1)
            Dim DMA方向 As Integer = BIT_OUT_INT(データ_HEX, 3, 1)
            Dim DMAモード As Integer = BIT_OUT_INT(データ_HEX, 2, 1)
            Dim スタート As Integer = BIT_OUT_INT(データ_HEX, 1, 1)
            Dim リセット As Integer = BIT_OUT_INT(データ_HEX, 0, 1)
            IO_CNT = True
            ログ行数 = 9
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If 割り込み = 0 Then
                ROG_NEM2(1) = "b7-0:Disk IRQ Ena"
            Else
                ROG_NEM2(1) = "b7-1:Disk IRQ dis"
            End If
            If CRCリセット = 0 Then
                ROG_NEM2(2) = "b6-0:CRC NO Reset"
            Else
                ROG_NEM2(2) = "b6-1:CRC Reset"
            End If
            If 不明 = 0 Then
                ROG_NEM2(3) = "b5-0:Unknown"
            Else
                ROG_NEM2(3) = "b5-1:Unknown"
            End If
            If CRCHリセット = 0 Then
                ROG_NEM2(4) = "b4-0:CRC-H CNT dis"
            Else
                ROG_NEM2(4) = "b4-1:CRC-H CNT Ena"
            End If
            If DMA方向 = 0 Then
                ROG_NEM2(5) = "b3-0:Vertical"
            Else
                ROG_NEM2(5) = "b3-1:Horizontal"
            End If
            If DMAモード = 0 Then
                ROG_NEM2(6) = "b2-0:Write"
            Else
                ROG_NEM2(6) = "b2-1:Read"
            End If
            If スタート = 0 Then
                ROG_NEM2(7) = "b1-0:Motor Strat"
            Else
                ROG_NEM2(7) = "b1-1:Motor Stop"
            End If
            If リセット = 0 Then
                ROG_NEM2(8) = "b0-0:Reset"
            Else
                ROG_NEM2(8) = "b0-1:NO Reset"
            End If


        ElseIf アドレス_10 = 16512 Then                                 '$4080 Volume Envelope
            ' Width 6 from bit 5 takes bits 5 to 0, 0 to 63, so "3F" and "FF" both show
            ' "Volume:3F".
            Dim 増減 As Integer = BIT_OUT_INT(データ_HEX, 7, 1)         'ビット展開（エンベモード)
            Dim 増減方向 As Integer = BIT_OUT_INT(データ_HEX, 6, 1)         'ビット展開（増減方向)
            Dim ボリューム As Integer = BIT_OUT_INT(データ_HEX, 5, 6)         'ビット展開（ボリューム)
            IO_CNT = True
            ログ行数 = 4
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If 増減 = 0 Then
                ROG_NEM2(1) = "b7-0:Vol Env Disable"
            Else
                ROG_NEM2(1) = "b7-1:Vol Env Enabled"
            End If
            If 増減方向 = 0 Then
                ROG_NEM2(2) = "b6-0:Vol Env Dec"
            Else
                ROG_NEM2(2) = "b6-1:Vol Env Inc"
            End If
            ROG_NEM2(3) = "b50:Volume:" & Hex(ボリューム)

        ElseIf アドレス_10 = 16514 Then
            ' 16514 is $4082; like the other low-byte registers, the data is shown without any bit
            ' decoding.
            IO_CNT = True
            ログ行数 = 2
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX                '$4082 Main Unit Frequency L
            ROG_NEM2(1) = "Main Unit Fre-L:" & データ_HEX
        ElseIf アドレス_10 = 16515 Then
            ' 16515 is $4083; bits 7 and 6 are flags, for which 0 maps to the enabled wording, and
            ' bits 3 to 0 are the high frequency part; bits 5 and 4 are not read.
            Dim MainEnv As Integer = BIT_OUT_INT(データ_HEX, 7, 1)         'ビット展開（メイン許可)
            Dim MainEnv2 As Integer = BIT_OUT_INT(データ_HEX, 6, 1)         'ビット展開（エンベ許可) 
            Dim Main_Fre_H As Integer = BIT_OUT_INT(データ_HEX, 3, 4)         'ビット展開（周波数上位)
            IO_CNT = True
            ログ行数 = 4
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If MainEnv = 0 Then
                ROG_NEM2(1) = "b7-0:Main Enabled"
            Else
                ROG_NEM2(1) = "b7-1:Main Disable"
            End If
            If MainEnv2 = 0 Then
                ROG_NEM2(2) = "b6-0:Env Enabled"
            Else
                ROG_NEM2(2) = "b6-1:Env disable"
            End If
            ROG_NEM2(3) = "b30:Main Fre-H:" & Hex(Main_Fre_H)
        ElseIf アドレス_10 = 16516 Then                                 '$4084 Sweep Envelope
            ' The same field layout as $4080 (bit 7, bit 6, bits 5 to 0), with sweep labels in
            ' place of volume labels.
            Dim 増減 As Integer = BIT_OUT_INT(データ_HEX, 7, 1)         'ビット展開（エンベモード)
            Dim ゲート As Integer = BIT_OUT_INT(データ_HEX, 6, 1)         'ビット展開（エンベモード)
            Dim ボリューム As Integer = BIT_OUT_INT(データ_HEX, 5, 6)         'ビット展開（ボリューム)
            IO_CNT = True
            ログ行数 = 4
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If 増減 = 0 Then
                ROG_NEM2(1) = "b7-0:Sweep Env Ena"
            Else
                ROG_NEM2(1) = "b7-1:Sweep Env Dis"
            End If
            If ゲート = 0 Then
                ROG_NEM2(2) = "b6-0:Sweep Env Dec"
            Else
                ROG_NEM2(2) = "b6-1:Sweep Env Inc"
            End If
            ROG_NEM2(3) = "b50:Sweep Gain:" & Hex(ボリューム)

        ElseIf アドレス_10 = 16517 Then        '$4085 Sweep Bias
            ' Bits 6 to 0 are read and bit 7 is dropped, so data "FF" shows "Sweep Bias:7F".
            Dim ボリューム As Integer = BIT_OUT_INT(データ_HEX, 6, 7)
            IO_CNT = True
            ログ行数 = 2
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            ROG_NEM2(1) = "Sweep Bias:" & Hex(ボリューム)
        ElseIf アドレス_10 = 16518 Then        '$4086 Modulation Frequency L
            IO_CNT = True
            ログ行数 = 2
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            ROG_NEM2(1) = "Modulation fre-L:" & データ_HEX
        ElseIf アドレス_10 = 16519 Then        '$4087 Modulation Frequency H
            ' Bit 7 is the flag and bits 3 to 0 the high frequency part, so "8F" gives "Modulation
            ' Dis" and "F".
            Dim スレーブビット As Integer = BIT_OUT_INT(データ_HEX, 7, 1)
            Dim 上位周波数 As Integer = BIT_OUT_INT(データ_HEX, 3, 4)
            IO_CNT = True
            ログ行数 = 3
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If スレーブビット = 0 Then
                ROG_NEM2(1) = "b7-0:Modulation Ena"
            Else
                ROG_NEM2(1) = "b7-1:Modulation Dis"
            End If
            ROG_NEM2(2) = "b30:Modu fre-H:" & Hex(上位周波数)
        ElseIf アドレス_10 = 16520 Then        '$4088 Modulation input
            ' Only bits 2 to 0 are read, 0 to 7, so "0F" and "07" both show "7".
            Dim 周波数モード As Integer = BIT_OUT_INT(データ_HEX, 2, 3)
            IO_CNT = True
            ログ行数 = 2
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            ROG_NEM2(1) = "Modulation input:" & Hex(周波数モード)

        ElseIf アドレス_10 = 16521 Then        '$4089 wave data control
            ' Bit 7 picks the row 1 label and bits 1 to 0 pick one of four master volume labels;
            ' data "82" gives "wave write mode" and 2, "15/30".
            Dim スレーブビット As Integer = BIT_OUT_INT(データ_HEX, 7, 1)
            Dim ボリューム As Integer = BIT_OUT_INT(データ_HEX, 1, 2)
            IO_CNT = True
            ログ行数 = 3
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            If スレーブビット = 0 Then
                ROG_NEM2(1) = "b7-0:"
            Else
                ROG_NEM2(1) = "b7-1:wave write mode"
            End If
            If ボリューム = 0 Then
                ROG_NEM2(2) = "b10:Master Vol 30/30"
            ElseIf ボリューム = 1 Then
                ROG_NEM2(2) = "b10:Master Vol 20/30"
            ElseIf ボリューム = 2 Then
                ROG_NEM2(2) = "b10:Master Vol 15/30"
            Else
                ROG_NEM2(2) = "b10:Master Vol 12/30"
            End If

        ElseIf アドレス_10 = 16522 Then        '$408A Envelope Speed
            ' The envelope speed is shown as the raw data text, with no bit decoding.
            IO_CNT = True
            ログ行数 = 2
            ROG_NEM2(0) = "$" & データ_HEX & " -> $" & アドレス_HEX
            ROG_NEM2(1) = "Envelope Speed:" & データ_HEX

        End If

    End Sub

    'データーの中の特定のビット数を取る（10線）引数　ビット:0x00<-0  0x000<-0 0x000<-0 
    Public Function BIT_OUT_INT(ByVal データ_HEX As String, ByVal ビット As Integer, ByVal レングス As Integer)
        ' Returns レングス bits of the byte, from bit ビット downward, as a number: in the 8-digit binary
        ' text with bit 7 first, index 7 - ビット is bit ビット, and each pass moves one digit right.
        ' For "B4" (10110100), ビット 5 and レングス 3 read indexes 2, 3 and 4, giving "110", which is 6.
        Dim データ_2 As Integer
        Dim データ As String = ""
        Dim データ_SUB As String

        ' The binary text is rebuilt on each pass; every call in this class keeps レングス at most ビット
        ' + 1, so each index stays within the eight digits, and a wider request would index past
        ' the end and make Substring throw.
        For i = 0 To レングス - 1
            データ_SUB = 変換16_2進(データ_HEX).Substring(7 - (ビット - i), 1)
            データ = データ & データ_SUB
        Next

        データ = データ.PadLeft(8, "0"c)                                 '桁数確定
        データ_2 = Convert.ToInt32(データ, 2)                           '10進数に変換

        ' A width of 0 skips the loop, the padding turns the empty text into "00000000", and 0 is
        ' returned.
        Return データ_2
    End Function

    '----------------------------------------------------------------------
    '----------------------  外部ファイル入力  ----------------------------
    '----------------------------------------------------------------------
    Private Sub 読み込みToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 読み込みToolStripMenuItem.Click
        ' Lets the user pick a file and hands its full path to ファイル読込; choosing Cancel, or a name
        ' that does not end in .bin, leaves everything unchanged.
        Dim ofd = New System.Windows.Forms.OpenFileDialog()
        ofd.FileName = ""                                                 'デフォルトのファイル名を設定する
        ofd.InitialDirectory = ""                                          '初期表示するフォルダを設定
        ofd.Filter = "BINファイル(*.bin)|*.bin"                         'フィルタを設定する
        ofd.FilterIndex = 1                                                   'デフォルトでは"BINファイル"を選択しておく
        ofd.Title = "ファイルを選択してください"                         'タイトル設定
        ofd.RestoreDirectory = True                                    'ダイアログを閉じる前に現在のフォルダを復元する
        ofd.CheckFileExists = True                                     '存在しないファイルの名前が指定されたとき警告する
        ofd.CheckPathExists = True                                     '存在しないパスが指定されたとき警告する
        ' The filter only limits which files are listed, so a typed name with another extension
        ' can still come back; the inner check compares the extension ignoring case, so "game.BIN"
        ' is loaded and "game.bin.txt" is not.
        If ofd.ShowDialog() = DialogResult.OK Then                    'ダイアログを開いてOKがクリックされたとき
            '拡張子が .bin ならファイルを開く
            If String.Equals(System.IO.Path.GetExtension(ofd.FileName), ".bin", StringComparison.OrdinalIgnoreCase) Then
                ファイル読込(ofd.FileName)
            End If
        End If
    End Sub

End Class
