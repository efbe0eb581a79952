' Searches the loaded PRG data in ROM_DATA for instructions whose 16-bit little-endian operand
' (low byte at +1, high byte at +2) falls on a chosen address, and lists each hit in
' ListView_ROMアドレス検索 as a six-digit hex offset beside the operand. Button_ROM検索 runs one search
' routine, chosen by the checked radio button, and turns any exception into a single error box.
' IOコンボ fills ComboBox_io in an order that ROM検索_IOレジスタ reads back purely by index, so the two
' lists must stay in step. ROM検索_バンク takes its range from CmbBox_BANK or from two hex text boxes
' instead. Both searches call 検索毎クリア first and add a "なし" row when nothing matches, while the マッパー
' subs test the three bytes at ROMアドレス and set ST4 to a bank label on a match.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	'ROM情報保持用

	Public Sub マッパー97()
		' Matches when the byte two past ROMアドレス is $80 and the byte one past is at most $1F, that
		' is an operand in $8000-$801F; otherwise ST4 keeps its value. The length test comes first
		' so AndAlso never indexes past the array.
		If ROMアドレス < ROM_DATA.Length - 3 AndAlso ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) >= 0 AndAlso ROM_DATA(ROMアドレス + 1) <= &H1F Then
			ST4 = "BANK-CONTROL"
		End If
	End Sub
	Public Sub マッパー101()
		' Only an exact $6000 operand (low byte 0, high byte $60) matches here, unlike the range
		' tests in the other マッパー subs.
		If ROMアドレス < ROM_DATA.Length - 3 AndAlso ROM_DATA(ROMアドレス + 2) = &H60 AndAlso ROM_DATA(ROMアドレス + 1) = 0 Then
			ST4 = "BANK-CHR-$0000"
		End If
	End Sub
	Public Sub マッパー180()
		' The low-byte bounds are decimal: 113 to 120 is $71 to $78, so operands $8071-$8078
		' match.
		If ROMアドレス < ROM_DATA.Length - 3 AndAlso ROM_DATA(ROMアドレス + 2) = &H80 AndAlso ROM_DATA(ROMアドレス + 1) >= 113 AndAlso ROM_DATA(ROMアドレス + 1) <= 120 Then
			ST4 = "BANK-CONTROL"
		End If
	End Sub
	Public Sub マッパー188()
		' Matches operands $C000-$C00F: high byte $C0 and low byte 0 to $F.
		If ROMアドレス < ROM_DATA.Length - 3 AndAlso ROM_DATA(ROMアドレス + 2) = &HC0 AndAlso ROM_DATA(ROMアドレス + 1) >= 0 AndAlso ROM_DATA(ROMアドレス + 1) <= &HF Then
			ST4 = "BANK-PRG-$8000"
		End If
	End Sub

	Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ROM検索.Click
		' Any exception from the chosen search ends here with the ERR40 box, for example a
		' FormatException from non-hex text in the bank text boxes; rows already added to the list
		' view stay.
		Try
			If RadioButton_コード3行.Checked = False AndAlso RadioButton_CALL別1000単位.Checked = False AndAlso RadioButton_コードランド.Checked = False AndAlso RadioButton_IOポート.Checked = False AndAlso RadioButton_バンクアドレス.Checked = False Then
				MsgBox("検索するものを選択してください。", MsgBoxStyle.Exclamation, "選択エラー")
				Return
			Else
				' Buttons are tested in this fixed order, so if more than one reports Checked the
				' I/O search wins.
				If RadioButton_IOポート.Checked = True Then
					ROM検索_IOレジスタ()
				ElseIf RadioButton_バンクアドレス.Checked = True Then
					ROM検索_バンク()
				ElseIf RadioButton_コード3行.Checked = True Then
					ROM検索_コード3行()
				ElseIf RadioButton_CALL別1000単位.Checked = True Then
					ROM検索_1000単位()
				ElseIf RadioButton_コードランド.Checked = True Then
					ROM検索_コードランド()
				End If
			End If
			Return
		Catch ex As Exception
			MsgBox("エラーが発生したため現在の作業を中止します。[ERR40]", MsgBoxStyle.Critical, "エラー")
			Return
		End Try
	End Sub

	''' <summary>
	''' Appends 39 entries whose positions 0-38 are the SelectedIndex values tested in ROM検索_IOレジスタ;
	''' inserting, removing or reordering an entry here shifts every later mapping there. Calling it
	''' twice appends a second copy whose indices map to nothing.
	''' </summary>
	Public Sub IOコンボ()
		With Me.ComboBox_io.Items
			'コンボボックス作成
			.Add("2000     :PPU-CNT1")
			.Add("2001     :PPU-CNT2")
			.Add("2002     :PPU-STATUS")
			.Add("2000-2002:PPU-ALL")

			.Add("2003     :SPR-Add")
			.Add("2004     :SPR-Data")
			.Add("2003-2004:SPR-ALL")

			.Add("2005     :SCROLL")

			.Add("2006     :VRAM-ADD")
			.Add("2007     :VRAM-DATA")
			.Add("2006-2007:VRAM-ALL")

			.Add("4000     :SND1-Volume")
			.Add("4001     :SND1-Sweep")
			.Add("4002     :SND1-Freque")
			.Add("4003     :SND1-Length")
			.Add("4000-4003:SND1-ALL")

			.Add("4004     :SND2-Volume")
			.Add("4005     :SND2-Sweep")
			.Add("4006     :SND2-Freque")
			.Add("4007     :SND2-Length")
			.Add("4004-4007:SND2-ALL")

			.Add("4008     :SND3-Linear")
			.Add("400A     :SND3-Freque")
			.Add("400B     :SND3-Length")
			.Add("4008-400B:SND3-ALL")

			.Add("400C     :SND4-Volume")
			.Add("400E     :SND4-Freque")
			.Add("400F     :SND4-Length")
			.Add("400C-400F:SND4-ALL")

			.Add("4010     :SND5-Play")
			.Add("4011     :SND5-Delta")
			.Add("4012     :SND5-Add")
			.Add("4013     :SND5-Length")
			.Add("4010-4013:SND5-ALL")

			.Add("4014     :SPR-RAM")
			.Add("4015     :SND-CHANNEL")

			.Add("4016     :JOYPAD1")
			.Add("4017     :JOYPAD2/IRQ")
			' Although labelled 4000-4017, this last entry (index 38) runs the combined check,
			' which matches only $4000-$4013, $4015 and $4017.
			.Add("4000-4017:SND-ALL")
		End With

		' Index 0 exists only because of the adds above; it makes the I/O search default to $2000.
		Me.ComboBox_io.SelectedIndex = 0

	End Sub

	''' <summary>
	''' Maps ComboBox_io.SelectedIndex to a fixed high byte and an inclusive low-byte range, then
	''' scans PRG bytes for the listed opcodes followed by an operand inside that range. For
	''' example, index 10 gives high byte $20 and low bytes $06-$07, matching $2006 and $2007.
	''' </summary>
	Public Sub ROM検索_IOレジスタ()
		検索毎クリア()

		Dim 見つけたか As Boolean = False
		Dim 検索開始下位番地 As Integer	'開始下位
		Dim 検索終了下位番地 As Integer	'最終下位
		Dim 検索上位番地 As Integer	'上位
		Dim 検索A As String = "" 		'LISTVIEW出力用
		' 99 means no mapping: if no index matched (for example SelectedIndex is -1), neither
		' search branch runs and the method returns without even the "なし" row. Type 2 uses the
		' three bound variables; type 1 ignores them.
		Dim 検索種類 As Integer = 99
		If ComboBox_io.SelectedIndex = 0 Then 'PPU1
			検索種類 = 2
			検索開始下位番地 = &H0
			検索終了下位番地 = &H0
			検索上位番地 = &H20
			検索A = "PPU1"
		ElseIf ComboBox_io.SelectedIndex = 1 Then 'PPU2
			検索種類 = 2
			検索開始下位番地 = &H1
			検索終了下位番地 = &H1
			検索上位番地 = &H20
			検索A = "PPU2"
		ElseIf ComboBox_io.SelectedIndex = 2 Then 'PPU-STATUS
			検索種類 = 2
			検索開始下位番地 = &H2
			検索終了下位番地 = &H2
			検索上位番地 = &H20
			検索A = "PPU-S"
		ElseIf ComboBox_io.SelectedIndex = 3 Then 'PPU-ALL
			検索種類 = 2
			検索開始下位番地 = &H0
			検索終了下位番地 = &H2
			検索上位番地 = &H20
			検索A = "ALL-PPU"

		ElseIf ComboBox_io.SelectedIndex = 4 Then 'SPR-Add
			検索種類 = 2
			検索開始下位番地 = &H3
			検索終了下位番地 = &H3
			検索上位番地 = &H20
			検索A = "SPR1"
		ElseIf ComboBox_io.SelectedIndex = 5 Then 'SPR-Data
			検索種類 = 2
			検索開始下位番地 = &H4
			検索終了下位番地 = &H4
			検索上位番地 = &H20
			検索A = "SPR2"
		ElseIf ComboBox_io.SelectedIndex = 6 Then 'SPR-ALL
			検索種類 = 2
			検索開始下位番地 = &H3
			検索終了下位番地 = &H4
			検索上位番地 = &H20
			検索A = "ALL-SPR"

		ElseIf ComboBox_io.SelectedIndex = 7 Then 'SCROLL
			検索種類 = 2
			検索開始下位番地 = &H5
			検索終了下位番地 = &H5
			検索上位番地 = &H20
			検索A = "SCR"

		ElseIf ComboBox_io.SelectedIndex = 8 Then 'PPU-ADD
			検索種類 = 2
			検索開始下位番地 = &H6
			検索終了下位番地 = &H6
			検索上位番地 = &H20
			検索A = "VRAM-A"
		ElseIf ComboBox_io.SelectedIndex = 9 Then 'PPU-DATA
			検索種類 = 2
			検索開始下位番地 = &H7
			検索終了下位番地 = &H7
			検索上位番地 = &H20
			検索A = "VRAM-D"
		ElseIf ComboBox_io.SelectedIndex = 10 Then 'PPU-ALL
			検索種類 = 2
			検索開始下位番地 = &H6
			検索終了下位番地 = &H7
			検索上位番地 = &H20
			検索A = "ALL-VRAM"

		ElseIf ComboBox_io.SelectedIndex = 11 Then 'SND1-Volume
			検索種類 = 2
			検索開始下位番地 = &H0
			検索終了下位番地 = &H0
			検索上位番地 = &H40
			検索A = "SND1-V"
		ElseIf ComboBox_io.SelectedIndex = 12 Then 'SND1-Sweep
			検索種類 = 2
			検索開始下位番地 = &H1
			検索終了下位番地 = &H1
			検索上位番地 = &H40
			検索A = "SND1-S"
		ElseIf ComboBox_io.SelectedIndex = 13 Then 'SND1-Freque
			検索種類 = 2
			検索開始下位番地 = &H2
			検索終了下位番地 = &H2
			検索上位番地 = &H40
			検索A = "SND1-F"
		ElseIf ComboBox_io.SelectedIndex = 14 Then 'SND1-Length
			検索種類 = 2
			検索開始下位番地 = &H3
			検索終了下位番地 = &H3
			検索上位番地 = &H40
			検索A = "SND1-L"
		ElseIf ComboBox_io.SelectedIndex = 15 Then 'SND1-ALL
			検索種類 = 2
			検索開始下位番地 = &H0
			検索終了下位番地 = &H3
			検索上位番地 = &H40
			検索A = "ALL-SND1"

		ElseIf ComboBox_io.SelectedIndex = 16 Then 'SND2-Volume
			検索種類 = 2
			検索開始下位番地 = &H4
			検索終了下位番地 = &H4
			検索上位番地 = &H40
			検索A = "SND2-V"
		ElseIf ComboBox_io.SelectedIndex = 17 Then 'SND2-Sweep
			検索種類 = 2
			検索開始下位番地 = &H5
			検索終了下位番地 = &H5
			検索上位番地 = &H40
			検索A = "SND2-S"
		ElseIf ComboBox_io.SelectedIndex = 18 Then 'SND2-Freque
			検索種類 = 2
			検索開始下位番地 = &H6
			検索終了下位番地 = &H6
			検索上位番地 = &H40
			検索A = "SND2-F"
		ElseIf ComboBox_io.SelectedIndex = 19 Then 'SND2-Length
			検索種類 = 2
			検索開始下位番地 = &H7
			検索終了下位番地 = &H7
			検索上位番地 = &H40
			検索A = "SND2-L"
		ElseIf ComboBox_io.SelectedIndex = 20 Then 'SND2-ALL
			検索種類 = 2
			検索開始下位番地 = &H4
			検索終了下位番地 = &H7
			検索上位番地 = &H40
			検索A = "ALL-SND2"

		ElseIf ComboBox_io.SelectedIndex = 21 Then 'SND3-Linear
			検索種類 = 2
			検索開始下位番地 = &H8
			検索終了下位番地 = &H8
			検索上位番地 = &H40
			検索A = "SND3-Li"
		ElseIf ComboBox_io.SelectedIndex = 22 Then 'SND3-Freque
			検索種類 = 2
			検索開始下位番地 = &HA
			検索終了下位番地 = &HA
			検索上位番地 = &H40
			検索A = "SND3-F"
		ElseIf ComboBox_io.SelectedIndex = 23 Then 'SND3-Length
			検索種類 = 2
			検索開始下位番地 = &HB
			検索終了下位番地 = &HB
			検索上位番地 = &H40
			検索A = "SND3-L"
		ElseIf ComboBox_io.SelectedIndex = 24 Then 'SND3-All
			検索種類 = 2
			検索開始下位番地 = &H8
			検索終了下位番地 = &HB
			検索上位番地 = &H40
			検索A = "ALL-SND3"

		ElseIf ComboBox_io.SelectedIndex = 25 Then 'SND4-Volume
			検索種類 = 2
			検索開始下位番地 = &HC
			検索終了下位番地 = &HC
			検索上位番地 = &H40
			検索A = "SND4-V"
		ElseIf ComboBox_io.SelectedIndex = 26 Then 'SND4-Freque
			検索種類 = 2
			検索開始下位番地 = &HE
			検索終了下位番地 = &HE
			検索上位番地 = &H40
			検索A = "SND4-F"
		ElseIf ComboBox_io.SelectedIndex = 27 Then 'SND4-Length
			検索種類 = 2
			検索開始下位番地 = &HF
			検索終了下位番地 = &HF
			検索上位番地 = &H40
			検索A = "SND4-L"
		ElseIf ComboBox_io.SelectedIndex = 28 Then 'SND4-ALL
			検索種類 = 2
			検索開始下位番地 = &HC
			検索終了下位番地 = &HF
			検索上位番地 = &H40
			検索A = "ALL-SND4"

		ElseIf ComboBox_io.SelectedIndex = 29 Then 'SND5-Play
			検索種類 = 2
			検索開始下位番地 = &H10
			検索終了下位番地 = &H10
			検索上位番地 = &H40
			検索A = "SND5-P"
		ElseIf ComboBox_io.SelectedIndex = 30 Then 'SND5-Delta
			検索種類 = 2
			検索開始下位番地 = &H11
			検索終了下位番地 = &H11
			検索上位番地 = &H40
			検索A = "SND5-D"
		ElseIf ComboBox_io.SelectedIndex = 31 Then 'SND5-Add
			検索種類 = 2
			検索開始下位番地 = &H12
			検索終了下位番地 = &H12
			検索上位番地 = &H40
			検索A = "SND5-F"
		ElseIf ComboBox_io.SelectedIndex = 32 Then 'SND5-Length
			検索種類 = 2
			検索開始下位番地 = &H13
			検索終了下位番地 = &H13
			検索上位番地 = &H40
			検索A = "SND5-L"
		ElseIf ComboBox_io.SelectedIndex = 33 Then 'SND5-ALL
			検索種類 = 2
			検索開始下位番地 = &H10
			検索終了下位番地 = &H13
			検索上位番地 = &H40
			検索A = "ALL-SND5"

		ElseIf ComboBox_io.SelectedIndex = 34 Then 'SPR-RAM
			検索種類 = 2
			検索開始下位番地 = &H14
			検索終了下位番地 = &H14
			検索上位番地 = &H40
			検索A = "SPRRAM"

		ElseIf ComboBox_io.SelectedIndex = 35 Then 'SND-Channel
			検索種類 = 2
			検索開始下位番地 = &H15
			検索終了下位番地 = &H15
			検索上位番地 = &H40
			検索A = "SND-CH"

		ElseIf ComboBox_io.SelectedIndex = 36 Then 'JOY-Pad1
			検索種類 = 2
			検索開始下位番地 = &H16
			検索終了下位番地 = &H16
			検索上位番地 = &H40
			検索A = "JOY1"
		ElseIf ComboBox_io.SelectedIndex = 37 Then 'JOY-Pad2
			検索種類 = 2
			検索開始下位番地 = &H17
			検索終了下位番地 = &H17
			検索上位番地 = &H40
			検索A = "JOY2"

		ElseIf ComboBox_io.SelectedIndex = 38 Then 'SND-ALL
			検索種類 = 1
			検索A = "SND-ALL"
		End If

		Dim 検索中ループ上記条件A As String								'検索用文字列（２バイト２８５６型）
		Dim 検索中A配列2 As String() 'LISTVIEW出力用
		' The loop stops at PRG_SIZE_INT * 1024 - 3 so the reads at +1 and +2 stay inside the PRG
		' part; with PRG_SIZE_INT = 32 the last opcode tested is at offset 32765 and the last byte
		' read is at 32767. Every offset is tried, not only instruction starts, so operand or data
		' bytes can also produce hits.
		If 検索種類 = 1 Then
			'ステップ数とｆｏｒ文の最大値を対応させ置き換える
			For 検索中ROM_ADD2 As Integer = 0 To (PRG_SIZE_INT * 1024 - 3)												'$8000-$FFFF　検索ステップ1
				If ROM_DATA(検索中ROM_ADD2) = &HD OrElse ROM_DATA(検索中ROM_ADD2) = &HE OrElse ROM_DATA(検索中ROM_ADD2) = &H19 OrElse ROM_DATA(検索中ROM_ADD2) = &H1D OrElse ROM_DATA(検索中ROM_ADD2) = &H1E OrElse ROM_DATA(検索中ROM_ADD2) = &H2C OrElse ROM_DATA(検索中ROM_ADD2) = &H2D OrElse ROM_DATA(検索中ROM_ADD2) = &H2E OrElse ROM_DATA(検索中ROM_ADD2) = &H39 OrElse ROM_DATA(検索中ROM_ADD2) = &H3D OrElse ROM_DATA(検索中ROM_ADD2) = &H3E OrElse ROM_DATA(検索中ROM_ADD2) = &H4D OrElse ROM_DATA(検索中ROM_ADD2) = &H4E OrElse ROM_DATA(検索中ROM_ADD2) = &H59 OrElse ROM_DATA(検索中ROM_ADD2) = &H5D OrElse ROM_DATA(検索中ROM_ADD2) = &H5E OrElse ROM_DATA(検索中ROM_ADD2) = &H6D OrElse ROM_DATA(検索中ROM_ADD2) = &H6E OrElse ROM_DATA(検索中ROM_ADD2) = &H79 OrElse ROM_DATA(検索中ROM_ADD2) = &H7D OrElse ROM_DATA(検索中ROM_ADD2) = &H7E OrElse ROM_DATA(検索中ROM_ADD2) = &H8C OrElse ROM_DATA(検索中ROM_ADD2) = &H8D OrElse ROM_DATA(検索中ROM_ADD2) = &H8E OrElse ROM_DATA(検索中ROM_ADD2) = &H99 OrElse ROM_DATA(検索中ROM_ADD2) = &H9D OrElse ROM_DATA(検索中ROM_ADD2) = &HAC OrElse ROM_DATA(検索中ROM_ADD2) = &HAD OrElse ROM_DATA(検索中ROM_ADD2) = &HAE OrElse ROM_DATA(検索中ROM_ADD2) = &HB9 OrElse ROM_DATA(検索中ROM_ADD2) = &HBC OrElse ROM_DATA(検索中ROM_ADD2) = &HBD OrElse ROM_DATA(検索中ROM_ADD2) = &HBE OrElse ROM_DATA(検索中ROM_ADD2) = &HCC OrElse ROM_DATA(検索中ROM_ADD2) = &HCD OrElse ROM_DATA(検索中ROM_ADD2) = &HCE OrElse ROM_DATA(検索中ROM_ADD2) = &HD9 OrElse ROM_DATA(検索中ROM_ADD2) = &HDD OrElse ROM_DATA(検索中ROM_ADD2) = &HDE OrElse ROM_DATA(検索中ROM_ADD2) = &HEC OrElse ROM_DATA(検索中ROM_ADD2) = &HED OrElse ROM_DATA(検索中ROM_ADD2) = &HEE OrElse ROM_DATA(検索中ROM_ADD2) = &HF9 OrElse ROM_DATA(検索中ROM_ADD2) = &HFD OrElse ROM_DATA(検索中ROM_ADD2) = &HFE Then
					' Combined sound check: high byte $40 with a low byte of $00-$13, $15 or $17;
					' $4014 and $4016 do not match here.
					If ((ROM_DATA(検索中ROM_ADD2 + 1) >= &H0 AndAlso ROM_DATA(検索中ROM_ADD2 + 1) <= &H13 AndAlso ROM_DATA(検索中ROM_ADD2 + 2) = &H40) OrElse (ROM_DATA(検索中ROM_ADD2 + 1) = &H15 AndAlso ROM_DATA(検索中ROM_ADD2 + 2) = &H40) OrElse (ROM_DATA(検索中ROM_ADD2 + 1) = &H17 AndAlso ROM_DATA(検索中ROM_ADD2 + 2) = &H40)) Then
						見つけたか = True																			'文字を表示するか

						'表示用文字列作成

						検索中ループ上記条件A = "$" + Hex(ROM_DATA(検索中ROM_ADD2 + 2)).PadLeft(2, "0"c) + Hex(ROM_DATA(検索中ROM_ADD2 + 1)).PadLeft(2, "0"c)	'検索文字
						検索中A配列2 = {Hex(検索中ROM_ADD2).PadLeft(6, "0"c), 検索中ループ上記条件A}
						' Row layout: bytes 8D 00 20 at offset $1234 give "001234" and "$2000".
						' Hex of a byte below $10 yields one digit, so PadLeft is needed to keep
						' two.
						Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(検索中A配列2))
					End If
				End If
			Next

		ElseIf 検索種類 = 2 Then
			'ステップ数とｆｏｒ文の最大値を対応させ置き換える
			For 検索中ROM_ADD2 As Integer = 0 To (PRG_SIZE_INT * 1024 - 3)												'$8000-$FFFF　検索ステップ1
				' Same opcode list as the combined branch; only the operand test below differs.
				If ROM_DATA(検索中ROM_ADD2) = &HD OrElse ROM_DATA(検索中ROM_ADD2) = &HE OrElse ROM_DATA(検索中ROM_ADD2) = &H19 OrElse ROM_DATA(検索中ROM_ADD2) = &H1D OrElse ROM_DATA(検索中ROM_ADD2) = &H1E OrElse ROM_DATA(検索中ROM_ADD2) = &H2C OrElse ROM_DATA(検索中ROM_ADD2) = &H2D OrElse ROM_DATA(検索中ROM_ADD2) = &H2E OrElse ROM_DATA(検索中ROM_ADD2) = &H39 OrElse ROM_DATA(検索中ROM_ADD2) = &H3D OrElse ROM_DATA(検索中ROM_ADD2) = &H3E OrElse ROM_DATA(検索中ROM_ADD2) = &H4D OrElse ROM_DATA(検索中ROM_ADD2) = &H4E OrElse ROM_DATA(検索中ROM_ADD2) = &H59 OrElse ROM_DATA(検索中ROM_ADD2) = &H5D OrElse ROM_DATA(検索中ROM_ADD2) = &H5E OrElse ROM_DATA(検索中ROM_ADD2) = &H6D OrElse ROM_DATA(検索中ROM_ADD2) = &H6E OrElse ROM_DATA(検索中ROM_ADD2) = &H79 OrElse ROM_DATA(検索中ROM_ADD2) = &H7D OrElse ROM_DATA(検索中ROM_ADD2) = &H7E OrElse ROM_DATA(検索中ROM_ADD2) = &H8C OrElse ROM_DATA(検索中ROM_ADD2) = &H8D OrElse ROM_DATA(検索中ROM_ADD2) = &H8E OrElse ROM_DATA(検索中ROM_ADD2) = &H99 OrElse ROM_DATA(検索中ROM_ADD2) = &H9D OrElse ROM_DATA(検索中ROM_ADD2) = &HAC OrElse ROM_DATA(検索中ROM_ADD2) = &HAD OrElse ROM_DATA(検索中ROM_ADD2) = &HAE OrElse ROM_DATA(検索中ROM_ADD2) = &HB9 OrElse ROM_DATA(検索中ROM_ADD2) = &HBC OrElse ROM_DATA(検索中ROM_ADD2) = &HBD OrElse ROM_DATA(検索中ROM_ADD2) = &HBE OrElse ROM_DATA(検索中ROM_ADD2) = &HCC OrElse ROM_DATA(検索中ROM_ADD2) = &HCD OrElse ROM_DATA(検索中ROM_ADD2) = &HCE OrElse ROM_DATA(検索中ROM_ADD2) = &HD9 OrElse ROM_DATA(検索中ROM_ADD2) = &HDD OrElse ROM_DATA(検索中ROM_ADD2) = &HDE OrElse ROM_DATA(検索中ROM_ADD2) = &HEC OrElse ROM_DATA(検索中ROM_ADD2) = &HED OrElse ROM_DATA(検索中ROM_ADD2) = &HEE OrElse ROM_DATA(検索中ROM_ADD2) = &HF9 OrElse ROM_DATA(検索中ROM_ADD2) = &HFD OrElse ROM_DATA(検索中ROM_ADD2) = &HFE Then
					' The low byte is compared against both inclusive bounds, so single-register
					' entries simply set the start equal to the end.
					If (ROM_DATA(検索中ROM_ADD2 + 1) >= 検索開始下位番地 AndAlso ROM_DATA(検索中ROM_ADD2 + 1) <= 検索終了下位番地 AndAlso ROM_DATA(検索中ROM_ADD2 + 2) = 検索上位番地) Then
						見つけたか = True																			'文字を表示するか

						'表示用文字列作成

						検索中ループ上記条件A = "$" + Hex(ROM_DATA(検索中ROM_ADD2 + 2)).PadLeft(2, "0"c) + Hex(ROM_DATA(検索中ROM_ADD2 + 1)).PadLeft(2, "0"c)	'検索文字
						検索中A配列2 = {Hex(検索中ROM_ADD2).PadLeft(6, "0"c), 検索中ループ上記条件A}
						Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(検索中A配列2))
					End If
				End If
			Next
		Else
			' Reached only when 検索種類 is 99, before any row or "なし" has been added.
			Return
		End If

		' The placeholder row shows the short label chosen above, for example "ALL-SND3" for index
		' 24.
		If 見つけたか = False Then 	'見つからないときの表示
			Dim ListView_ROM検索_骨格A As String() = {"なし", 検索A}
			Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ListView_ROM検索_骨格A))
		End If
	End Sub

	''' <summary>
	''' Lists every offset where a 3-byte instruction's data operand falls in the bank-register range:
	''' the CmbBox_BANK entry while that list is shown, else the two hex boxes. Entries read
	''' "$8000:" one address, "$8000-:" its 8 KB window, "$8000/01:" or "$FC84-87:" an end that keeps
	''' the start's upper digits, "$88/8F00:" $8800-$8F00, "$***0:" any address ending in 0.
	''' </summary>
	Public Sub ROM検索_バンク()
		検索毎クリア()

		Dim 見つけたか As Boolean = False
		Dim 検索A As String
		Dim 開始 As String
		Dim 終了 As String
		' -1 disables the low-digit filter; only entries starting with "*" set it.
		Dim 下位桁 As Integer = -1
		' With no item selected, SelectedItem is Nothing and ToString throws, which the button
		' handler turns into the ERR40 box.
		If CmbBox_BANK.Visible = True Then
			検索A = CmbBox_BANK.SelectedItem.ToString
			' Takes the text before the first colon, drops surrounding spaces and the leading $,
			' then splits on - or /. For example, "$FC84-87:..." gives {"FC84", "87"}, "$8000-:"
			' gives {"8000", ""} and "$88/8F00:" gives {"88", "8F00"}.
			Dim 範囲() As String = 検索A.Split(":"c)(0).Trim.TrimStart("$"c).Split("-"c, "/"c)
			開始 = 範囲(0).PadRight(4, "0"c)
			' PadRight fills the start to four digits, so "88" becomes "8800". For "***0" the
			' fourth character becomes the wanted low digit (0) and the range widens to
			' $0000-$FFFF. A lone address ends at itself. An empty part after - gives start Or
			' $1FFF, so $8000 runs to $9FFF. Otherwise the end replaces the start's last digits:
			' "87" on FC84 gives FC87, and a four-digit "8F00" replaces all of them.
			If 開始.StartsWith("*") Then
				下位桁 = Convert.ToInt32(開始.Substring(3), 16)
				開始 = "0000"
				終了 = "FFFF"
			ElseIf 範囲.Length = 1 Then
				終了 = 開始
			ElseIf 範囲(1) = "" Then
				終了 = Hex(Convert.ToInt32(開始, 16) Or &H1FFF)
			Else
				終了 = 開始.Substring(0, 4 - 範囲(1).Length) & 範囲(1)
			End If
		Else
			開始 = TextBox_バンクアドレス_開.Text
			終了 = TextBox_バンクアドレス_終.Text
			検索A = "$" & 開始 & "-$" & 終了
		End If

		' Both bounds are parsed as hex here. Empty or non-hex text-box input throws at this
		' point, and a start above the end matches nothing, giving the "なし" row.
		Dim 検索開始番地 As Integer = Convert.ToInt32(開始, 16)
		Dim 検索終了番地 As Integer = Convert.ToInt32(終了, 16)
		Dim 番地 As Integer
		' Same bound as the I/O search, so the operand bytes at +1 and +2 stay inside the PRG
		' size.
		For 検索中ROM_ADD2 As Integer = 0 To (PRG_SIZE_INT * 1024 - 3)
			' Flag 1 marks the same absolute and absolute-indexed opcodes as the I/O search.
			If opcode(ROM_DATA(検索中ROM_ADD2), 3) = "1" Then
				番地 = ROM_DATA(検索中ROM_ADD2 + 2) * &H100 + ROM_DATA(検索中ROM_ADD2 + 1)
				' The operand is little-endian: bytes 8D 05 80 give $8005, which passes a
				' $8000-$9FFF range. With 下位桁 = 0, only addresses whose last hex digit is 0 pass.
				If 番地 >= 検索開始番地 AndAlso 番地 <= 検索終了番地 AndAlso (下位桁 = -1 OrElse (番地 And &HF) = 下位桁) Then
					見つけたか = True
					' Unlike the I/O rows, the address column comes from the combined value,
					' padded to four digits.
					Dim 検索中A配列2 As String() = {Hex(検索中ROM_ADD2).PadLeft(6, "0"c), "$" + Hex(番地).PadLeft(4, "0"c)}
					Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(検索中A配列2))
				End If
			End If
		Next

		' The placeholder shows the combo item text, or "$start-$end" built from the raw text-box
		' strings.
		If 見つけたか = False Then
			Dim ListView_ROM検索_骨格A As String() = {"なし", 検索A}
			Me.ListView_ROMアドレス検索.Items.Add(New System.Windows.Forms.ListViewItem(ListView_ROM検索_骨格A))
		End If
	End Sub

End Class
