' Fills up to three disassembly tabs from a ROM offset picked in each list's combo box, for lists
' whose check box is ticked. Each entry method reads the bank and hex offset and points the shared
' list field at that tab's ListView. It also sets the shared address and tab-text fields, then
' calls タブ設定_リストN to label the tab and store that list's start, ROM offset and case setting. Next
' it runs 逆アセ開始 over the window and finally calls タブ設定2_リストN to enable that tab's marking,
' break-mark and address-jump controls. Because list, ROMアドレス, バンクNo and the タブ_ strings are
' shared form fields, these steps must run in this order and one list at a time.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	'■Inc(複数ファイル間での変数宣言の統一)

	'■機能(Routineの主な機能や狙い)
	'各命令を識別する基本となるサブルーチン（条件1～90番代)
	'さらにその下に付随する追加命令をコマンド番号（条件91番台～となった）を区分けしてコマンドを処理するサブルーチン
	'アドレスが拡張されていく処理
	Public Sub 逆アセ_リスト1_8K_0000()

		'■Check(本処理を通すための検査)
		If CkBox_リスト1.Checked = True Then
			'■Init(関数の初期値設定)
			list = ListView_リスト1_アセンブラ表示			'汎用変数として東組み込み
			開始アドレス = &H0						'各リストの先頭アドレス
			タブ_開始アドレス = "0000"					'タブMAP表記
			タブ_終了アドレス = "1FFF"					'タブMAP表記
			' The combo item is read as text: its first two characters become the bank number and
			' the five characters from index 3 the hex ROM offset. An item such as "01 08000"
			' gives bank "01" and offset &H8000 (32768). No selection, an item shorter than eight
			' characters, or a non-hex offset makes these calls throw.
			Dim tmp1 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
			Dim tmp2 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)
			バンクNo = tmp1
			ROMアドレス = Convert.ToInt32(tmp2, 16)
            ' ROMアドレス must already hold the parsed offset here, because タブ設定_リスト1 copies it into
            ' the label and ROMアドレス_リスト別(0) before 逆アセ開始 runs. For 8K the length is &H1FFF + 1 =
            ' 8192 bytes, and an offset of &H08000 is disassembled up to &H09FFF inclusive.
            TabControl1.SelectedIndex = 0
            '■Proc(主処理)
            '基底処理(リスト選択時)
            'WITH_FLAG_MACROリスト番号「0"」-------------------------
            タブ設定_リスト1()
            レングス_リスト別(0) = &H1FFF + &H1
            逆アセ開始(&H1FFF, ROMアドレス + &H1FFF)
            タブ設定2_リスト1()
			'-------------------------
		End If
	End Sub

	''' <summary>
	''' Same steps as the 8K version with a 16K window: length &amp;H3FFF + 1 = 16384 bytes.
	''' </summary>
	Public Sub 逆アセ_リスト1_16K_0000()

		'■Check(本処理を通すための検査)
		If CkBox_リスト1.Checked = True Then
			'■Init(関数の初期値設定)
			list = ListView_リスト1_アセンブラ表示			'汎用変数として東組み込み
			開始アドレス = &H0						'各リストの先頭アドレス
			タブ_開始アドレス = "0000"					'タブMAP表記
			タブ_終了アドレス = "3FFF"					'タブMAP表記
			Dim tmp1 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
			Dim tmp2 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)
			バンクNo = tmp1
			ROMアドレス = Convert.ToInt32(tmp2, 16)
            TabControl1.SelectedIndex = 0
            '■Proc(主処理)
            '基底処理(リスト選択時)
            'WITH_FLAG_MACROリスト番号「0"」-------------------------
            タブ設定_リスト1()
            レングス_リスト別(0) = &H3FFF + &H1
            逆アセ開始(&H3FFF, ROMアドレス + &H3FFF)
            タブ設定2_リスト1()
			'-------------------------
		End If
	End Sub

	''' <summary>
	''' Same steps with a 24K window: length &amp;H5FFF + 1 = 24576 bytes.
	''' </summary>
	Public Sub 逆アセ_リスト1_24K_0000()

		'■Check(本処理を通すための検査)
		If CkBox_リスト1.Checked = True Then
			'■Init(関数の初期値設定)
			list = ListView_リスト1_アセンブラ表示			'汎用変数として東組み込み
			開始アドレス = &H0						'各リストの先頭アドレス
			タブ_開始アドレス = "0000"					'タブMAP表記
			タブ_終了アドレス = "5FFF"					'タブMAP表記
			Dim tmp1 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
			Dim tmp2 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)
			バンクNo = tmp1
			ROMアドレス = Convert.ToInt32(tmp2, 16)
            TabControl1.SelectedIndex = 0

            '■Proc(主処理)
            '基底処理(リスト選択時)
            'WITH_FLAG_MACROリスト番号「0"」-------------------------
            タブ設定_リスト1()
            レングス_リスト別(0) = &H5FFF + &H1

            逆アセ開始(&H5FFF, ROMアドレス + &H5FFF)
            タブ設定2_リスト1()
			'-------------------------
		End If
	End Sub

	''' <summary>
	''' Same steps with a 32K window: length &amp;H7FFF + 1 = 32768 bytes.
	''' </summary>
	Public Sub 逆アセ_リスト1_32K_0000()

		'■Check(本処理を通すための検査)
		If CkBox_リスト1.Checked = True Then
			'■Init(関数の初期値設定)
			list = ListView_リスト1_アセンブラ表示			'汎用変数として東組み込み
			開始アドレス = &H0						'各リストの先頭アドレス
			タブ_開始アドレス = "0000"					'タブMAP表記
			タブ_終了アドレス = "7FFF"					'タブMAP表記
			Dim tmp1 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
			Dim tmp2 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)
			バンクNo = tmp1
			ROMアドレス = Convert.ToInt32(tmp2, 16)
            TabControl1.SelectedIndex = 0
            '■Proc(主処理)
            '基底処理(リスト選択時)
            'WITH_FLAG_MACROリスト番号「0"」-------------------------
            タブ設定_リスト1()
            レングス_リスト別(0) = &H7FFF + &H1
            逆アセ開始(&H7FFF, ROMアドレス + &H7FFF)
            タブ設定2_リスト1()
			'-------------------------
		End If
	End Sub

	''' <summary>
	''' Same steps with a 40K window: length &amp;H9FFF + 1 = 40960 bytes.
	''' </summary>
	Public Sub 逆アセ_リスト1_40K_0000()

		'■Check(本処理を通すための検査)
		If CkBox_リスト1.Checked = True Then
			'■Init(関数の初期値設定)
			list = ListView_リスト1_アセンブラ表示			'汎用変数として東組み込み
			開始アドレス = &H0						'各リストの先頭アドレス
			タブ_開始アドレス = "0000"					'タブMAP表記
			タブ_終了アドレス = "9FFF"					'タブMAP表記
			Dim tmp1 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
			Dim tmp2 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)
			バンクNo = tmp1
			ROMアドレス = Convert.ToInt32(tmp2, 16)
            TabControl1.SelectedIndex = 0
            '■Proc(主処理)
            '基底処理(リスト選択時)
            'WITH_FLAG_MACROリスト番号「0"」-------------------------
            タブ設定_リスト1()
            レングス_リスト別(0) = &H9FFF + &H1
            逆アセ開始(&H9FFF, ROMアドレス + &H9FFF)
            タブ設定2_リスト1()
			'-------------------------
		End If
	End Sub

	''' <summary>
	''' Same steps with a 48K window: length &amp;HBFFF + 1 = 49152 bytes.
	''' </summary>
	Public Sub 逆アセ_リスト1_48K_0000()

		'■Check(本処理を通すための検査)
		If CkBox_リスト1.Checked = True Then
			'■Init(関数の初期値設定)
			list = ListView_リスト1_アセンブラ表示			'汎用変数として東組み込み
			開始アドレス = &H0						'各リストの先頭アドレス
			タブ_開始アドレス = "0000"					'タブMAP表記
			タブ_終了アドレス = "BFFF"					'タブMAP表記
			Dim tmp1 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(0, 2)
			Dim tmp2 As String = CmbBox_リスト1_ROM.SelectedItem.Substring(3, 5)
			バンクNo = tmp1
			ROMアドレス = Convert.ToInt32(tmp2, 16)
            TabControl1.SelectedIndex = 0

            '■Proc(主処理)
            '基底処理(リスト選択時)
            'WITH_FLAG_MACROリスト番号「0"」-------------------------
            タブ設定_リスト1()
            レングス_リスト別(0) = &HBFFF + &H1
            逆アセ開始(&HBFFF, ROMアドレス + &HBFFF)
            タブ設定2_リスト1()
			'-------------------------
		End If
	End Sub

	''' <summary>
	''' The second list covers map 4000–7FFF. The start "4000" only sets the tab text and
	''' 開始アドレス_リスト別(1) (16384), while the ROM offset still comes from the list 2 combo box, so the
	''' two are independent.
	''' </summary>
	Public Sub 逆アセ_リスト2_16K_4000()

		'■Check(本処理を通すための検査)
		If CkBox_リスト2.Checked = True Then
			'■Init(関数の初期値設定)
			list = ListView_リスト2_アセンブラ表示			'汎用変数として東組み込み
			開始アドレス = &H4000						'各リストの先頭アドレス
			タブ_開始アドレス = "4000"					'タブMAP表記
			タブ_終了アドレス = "7FFF"					'タブMAP表記

			Dim tmp1 As String = CmbBox_リスト2_ROM.SelectedItem.Substring(0, 2)
			Dim tmp2 As String = CmbBox_リスト2_ROM.SelectedItem.Substring(3, 5)
			バンクNo = tmp1
			ROMアドレス = Convert.ToInt32(tmp2, 16)
            TabControl1.SelectedIndex = 1



            '■Proc(主処理)
            '基底処理(リスト選択時)
            'WITH_FLAG_MACROリスト番号「1"」-------------------------
            タブ設定_リスト2()
            レングス_リスト別(1) = &H3FFF + &H1
            逆アセ開始(&H3FFF, ROMアドレス + &H3FFF)
            タブ設定2_リスト2()
			'-------------------------
		End If
	End Sub

	''' <summary>
	''' The third list covers map 8000–BFFF. Its length is written as &amp;HBFFF - &amp;H8000 + 1,
	''' which is the same 16384 bytes as list 2, and 逆アセ開始 gets the same &amp;H3FFF span.
	''' </summary>
	Public Sub 逆アセ_リスト3_16K_8000()
		'■Check(本処理を通すための検査)
		If CkBox_リスト3.Checked = True Then
			'■Init(関数の初期値設定)
			list = ListView_リスト3_アセンブラ表示					'汎用変数として東組み込み
			開始アドレス = &H8000						'各リストの先頭アドレス
			タブ_開始アドレス = "8000"					'タブMAP表記
			タブ_終了アドレス = "BFFF"					'タブMAP表記

			Dim tmp1 As String = CmbBox_リスト3_ROM.SelectedItem.Substring(0, 2)
			Dim tmp2 As String = CmbBox_リスト3_ROM.SelectedItem.Substring(3, 5)
			バンクNo = tmp1
			ROMアドレス = Convert.ToInt32(tmp2, 16)
            TabControl1.SelectedIndex = 2

            '■Proc(主処理)
            '基底処理(リスト選択時)
            'WITH_FLAG_MACROリスト番号「2"」-------------------------
            タブ設定_リスト3()
            レングス_リスト別(2) = &HBFFF - &H8000 + &H1

            逆アセ開始(&H3FFF, ROMアドレス + &H3FFF)
            タブ設定2_リスト3()
			'-------------------------
		End If

	End Sub

	'----------------------------------------------------------------------------------------------
	'■ROMマップ共通
	'#######################################浸透1#####################################################################################
	Public Sub タブ設定_リスト1()
        ' The caption reads, for example, "MAP : 0000 - 1FFF". The ROM label pads the hex offset
        ' to five digits, so &H8000 shows as "08000".
        TabPage_リスト1.Text = "MAP : " + タブ_開始アドレス + " - " + タブ_終了アドレス + "    "		  	            '表示タブ指示
		Label_リスト1_B_ROM.Text = "BANK-No:" + バンクNo + " ROM:" + Hex(ROMアドレス).PadLeft(5, "0"c)

		開始アドレス_リスト別(0) = Convert.ToInt32(タブ_開始アドレス, 16) 	'各リストの先頭アドレス
		' The offset is kept per list so each tab retains its own starting ROM offset after the
		' shared ROMアドレス is changed by later calls.
		ROMアドレス_リスト別(0) = ROMアドレス
		大文字小文字(0)

		クリア読込時_アセンブル1()

	End Sub

	''' <summary>
	''' Mirror of タブ設定_リスト1 that writes slot 1 of the per-list arrays and clears through
	''' クリア読込時_アセンブル2.
	''' </summary>
	Public Sub タブ設定_リスト2()
        TabPage_リスト2.Text = "MAP : " + タブ_開始アドレス + " - " + タブ_終了アドレス + "    "		  	            '表示タブ指示
		Label_リスト2_B_ROM.Text = "BANK-No:" + バンクNo + " ROM:" + Hex(ROMアドレス).PadLeft(5, "0"c)

		開始アドレス_リスト別(1) = Convert.ToInt32(タブ_開始アドレス, 16)   	'各リストの先頭アドレス
		ROMアドレス_リスト別(1) = ROMアドレス
		大文字小文字(1)

		クリア読込時_アセンブル2()
	End Sub

	''' <summary>
	''' Mirror of タブ設定_リスト1 that writes slot 2 of the per-list arrays and clears through
	''' クリア読込時_アセンブル3.
	''' </summary>
	Public Sub タブ設定_リスト3()
        TabPage_リスト3.Text = "MAP : " + タブ_開始アドレス + " - " + タブ_終了アドレス + "   "		  	            '表示タブ指示
		Label_リスト3_B_ROM.Text = "BANK-No:" + バンクNo + " ROM:" + Hex(ROMアドレス).PadLeft(5, "0"c)

		開始アドレス_リスト別(2) = Convert.ToInt32(タブ_開始アドレス, 16)	'各リストの先頭アドレス
		ROMアドレス_リスト別(2) = ROMアドレス
		大文字小文字(2)

		クリア読込時_アセンブル3()
	End Sub
	'■条件分岐(場所を区別しfor処理)
	'#######################################ビット1(その2)#####################################################################################

	'基底・各ボタン処理
	'基底タブの指定をした段階でタブの操作は可能になる。
	'ただし段階的にボタンを押させていくほうが安定的
	'#######################################浸透2#####################################################################################
	Public Sub タブ設定2_リスト1()
		'BASE : タブ指示ボタン
		RadioButton_リスト1_マーキング1.Enabled = True
		' Callers run this after 逆アセ開始, so list 1's marking, break-mark and jump controls become
		' usable once its listing has been filled.
		RadioButton_リスト1_マーキング2.Enabled = True

		TextBox_リスト1_マーキング1.Enabled = True
		TextBox_リスト1_マーキング2.Enabled = True

		Button_リスト1_マーキング戻る1.Enabled = True
		Button_リスト1_マーキング戻る2.Enabled = True

		Buttonリスト1_マーキングクリア1.Enabled = True
		Buttonリスト1_マーキングクリア2.Enabled = True

		'ブレークマーク指示
		TextBox_BM1.Enabled = True
		Button_TCL_BM1.Enabled = True
		Button_BM1.Enabled = True
		ComboBox_BM1.Enabled = True

		Button_CL_BM1.Enabled = True
		Button_JP_BM1.Enabled = True

		'各リスト別　次アドレスの指定
		Label_リストからリスト1.Enabled = True
		Label_リスト1_アドレスジャンプ.Enabled = True
		TextBox_リスト1_アドレスジャンプ.Enabled = True

		Button_リスト1_アドレスクリア.Enabled = True
		Button_リスト1_アドレスジャンプ.Enabled = True
	End Sub

	''' <summary>
	''' Same enabling as for list 1, applied to the second tab's controls and break-mark set 2.
	''' </summary>
	Public Sub タブ設定2_リスト2()
		'BASE : タブ指示ボタン
		RadioButton_リスト2_マーキング1.Enabled = True
		RadioButton_リスト2_マーキング2.Enabled = True

		TextBox_リスト2_マーキング1.Enabled = True
		TextBox_リスト2_マーキング2.Enabled = True

		Button_リスト2_マーキング戻る1.Enabled = True
		Button_リスト2_マーキング戻る2.Enabled = True

		Buttonリスト2_マーキングクリア1.Enabled = True
		Buttonリスト2_マーキングクリア2.Enabled = True

		'ブレークマーク指示
		TextBox_BM2.Enabled = True
		Button_TCL_BM2.Enabled = True
		Button_BM2.Enabled = True
		ComboBox_BM2.Enabled = True

		Button_CL_BM2.Enabled = True
		Button_JP_BM2.Enabled = True

		'各リスト別　次アドレスの指定
		Label_リストからリスト2.Enabled = True
		Label_リスト2_アドレスジャンプ.Enabled = True
		TextBox_リスト2_アドレスジャンプ.Enabled = True

		Button_リスト2_アドレスクリア.Enabled = True
		Button_リスト2_アドレスジャンプ.Enabled = True
	End Sub

	''' <summary>
	''' Same enabling as for list 1, applied to the third tab's controls and break-mark set 3.
	''' </summary>
	Public Sub タブ設定2_リスト3()
		'BASE : タブ指示ボタン
		RadioButton_リスト3_マーキング1.Enabled = True
		RadioButton_リスト3_マーキング2.Enabled = True

		TextBox_リスト3_マーキング1.Enabled = True
		TextBox_リスト3_マーキング2.Enabled = True

		Button_リスト3_マーキング戻る1.Enabled = True
		Button_リスト3_マーキング戻る2.Enabled = True

		Buttonリスト3_マーキングクリア1.Enabled = True
		Buttonリスト3_マーキングクリア2.Enabled = True

		'ブレークマーク指示
		TextBox_BM3.Enabled = True
		Button_TCL_BM3.Enabled = True
		Button_BM3.Enabled = True
		ComboBox_BM3.Enabled = True

		Button_CL_BM3.Enabled = True
		Button_JP_BM3.Enabled = True

		'各リスト別　次アドレスの指定
		Label_リストからリスト3.Enabled = True
		Label_リスト3_アドレスジャンプ.Enabled = True
		TextBox_リスト3_アドレスジャンプ.Enabled = True

		Button_リスト3_アドレスクリア.Enabled = True
		Button_リスト3_アドレスジャンプ.Enabled = True
	End Sub

	'逆アセ汎用処理(逆アセ汎用処理の追加処理)(その3)
	Public Sub 大文字小文字(ByVal リストNo As Integer)

		' Copies the 大文字 menu check into 大小文字 at the given index (0–2 from the callers here). Each
		' list therefore keeps the case setting that was in force when it was loaded.
		If ToolStripMenuItem_大文字.Checked = True Then
			大小文字(リストNo) = True
		Else
			大小文字(リストNo) = False
		End If
	End Sub

	'■逆アセ汎用処理(逆アセ汎用処理)(その1)
	Public Sub 逆アセ開始(ByVal プログレス As Integer, ByVal 逆アセ終了 As Integer)
		' BeginUpdate suspends ListView redrawing while rows are added, and it is paired with
		' EndUpdate after the loop.
		list.BeginUpdate()												'ロード時にかかる時間をカット
		' Value is reset before Maximum changes so it stays inside the new range. プログレス is the
		' window length minus one, for example &H1FFF for 8K.
		ProgressBar1.Value = 0
		ProgressBar1.Minimum = 0
		ProgressBar1.Maximum = プログレス

        ' The body runs at least once and repeats while ROMアドレス ≤ 逆アセ終了, an inclusive bound. The
        ' loop therefore ends only if each pass through 逆アセ内部処理 moves ROMアドレス forward, and アセンブラ表示
        ' runs after every decode.
        Do
            逆アセ内部処理(ROMアドレス, 逆アセ終了)
            アセンブラ表示()

            ' Step takes whatever 次アドレス holds after the decode, so the bar advances by that amount
            ' each pass. PerformStep does not go past Maximum, so any overshoot on the last pass
            ' is clamped.
            ProgressBar1.Step = 次アドレス
            ProgressBar1.PerformStep()
        Loop While ROMアドレス <= 逆アセ終了

		' EndUpdate redraws the list once with every added row, and the bar is then cleared back
		' to zero.
		list.EndUpdate()												'ロード時にちらつくのを解消
		ProgressBar1.Value = 0
	End Sub
End Class
