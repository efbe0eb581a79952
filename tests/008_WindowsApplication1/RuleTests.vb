Imports Xunit
Imports WindowsApplication1

''' <summary>The rules the jobs rest on: decoding of each operand layout and prefix, window ends,
''' BIOS lookups, the cartridge header, image sizes, and the error paths.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Runs JobTests.Disassembled on the image and turns each row of the first list into one string
    ''' of its cells. The result has the "address|bytes|mnemonic|operand|note" shape that the
    ''' expected rows use.
    ''' </summary>
    Private Shared Function Listing(image As Byte()) As String()
        Dim f = JobTests.Disassembled(image)
        Return f.ListView_リスト1_アセンブラ表示.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)).ToArray()
    End Function

    <Fact>
    Public Sub DecodesEachOperandLayout()
        ' An upper bound of &H3FFF gives 4000h bytes, which are listed from $4000. The zero bytes
        ' left after the written code each list as a one-byte NOP row.
        Dim image(&H3FFF) As Byte
        JobTests.Put(image, 0, &H1, &H34, &H12,          ' 2: 16-bit immediate
                               &H6, &H5,                  ' 1: 8-bit immediate
                               &H18, &HFB,                ' 3: relative, backwards
                               &H2A, &H78, &H56,          ' 5: (nn) after the text
                               &H22, &H78, &H56,          ' 4: (nn) before the text
                               &HDB, &HA8,                ' 7: IN A,(n)
                               &HD3, &HA0,                ' 6: OUT (n),A
                               &HCB, &H7C,                ' CB
                               &HED, &HB0, &HED, &HB3,    ' ED
                               &HED, &H43, &H0, &HC0,     ' ED1
                               &HED, &H5B, &H2, &HC0,     ' ED2
                               &HDD, &H21, &H0, &H80,     ' DD3
                               &HDD, &H7E, &H7F,          ' DD1 forward
                               &HFD, &H77, &H80,          ' FD2 backward, -80
                               &HDD, &H36, &HFF, &H9,     ' DD6
                               &HDD, &HCB, &H80, &H46,    ' DDCB2
                               &HFD, &HCB, &H1, &H6,      ' DDCB1 on IY
                               &HDD, &HE9)                ' DD 0
        ' JR FB: the next address is $4007, and FB is -5, so the target is $4007 - 5 = $4002.
        ' DD/FD displacements print as signed hex, so 7F is +7F and 80 is -80. In DD 36 FF 09 the
        ' displacement comes before the immediate, and in DD CB 80 46 it comes before the last
        ' opcode byte. Take(19) stops before the zero filler.
        Assert.Equal({"4000|01 34 12|LD|BC,#$1234|",
                      "4003|06 05|LD|B,#$05|",
                      "4005|18 FB|JR|$4002|",
                      "4007|2A 78 56|LD|HL,($5678)|",
                      "400A|22 78 56|LD|($5678),HL|",
                      "400D|DB A8|IN|A,(#$A8)|8255_A",
                      "400F|D3 A0|OUT|(#$A0),A|PSG_I",
                      "4011|CB 7C|BIT|7,H|",
                      "4013|ED B0|LDIR||",
                      "4015|ED B3|OTIR||I/O PORT-W",
                      "4017|ED 43 00 C0|LD|($C000),BC|",
                      "401B|ED 5B 02 C0|LD|DE,($C002)|",
                      "401F|DD 21 00 80|LD|IX,#$8000|",
                      "4023|DD 7E 7F|LD|A,(IX+7F)|",
                      "4026|FD 77 80|LD|(IY-80),A|",
                      "4029|DD 36 FF 09|LD|(IX-01),#$09|",
                      "402D|DD CB 80 46|BIT|0,(IX-80)|",
                      "4031|FD CB 01 06|RLC|(IY+01)|",
                      "4035|DD E9|JP|(IX)|"}, Listing(image).Take(19))
    End Sub

    <Fact>
    Public Sub InstructionCutByTheWindowEndIsData()
        Dim image(&H3FFF) As Byte
        ' CD needs three bytes and CB needs two, but only two and one are left before $7FFF ends
        ' the window. Each is therefore expected as a DB row rather than as a cut-off instruction.
        JobTests.Put(image, &H3FFE, &HCD, &HCB)
        ' Skip(&H3FFD) lands on $7FFD because every earlier zero byte is a one-byte NOP row, so
        ' the row index equals the offset from $4000.
        Assert.Equal({"7FFD|00|NOP||", "7FFE|CD|DB||", "7FFF|CB|DB||"}, Listing(image).Skip(&H3FFD))
    End Sub

    <Fact>
    Public Sub BiosNotesUseBothBytesOfTheTarget()
        Dim image(&H3FFF) As Byte
        ' Targets are little-endian, so CD 56 01 is CALL $0156. $0141, $0156 and $0180 share the
        ' high byte 01, so the low byte alone tells their notes apart. JP $4000 gets no note.
        JobTests.Put(image, 0, &HCD, &H56, &H1, &HC3, &H0, &H40, &HCD, &H41, &H1, &HCD, &H80, &H1)
        Assert.Equal({"4000|CD 56 01|CALL|$0156|BIOS_KILBUF", "4003|C3 00 40|JP|$4000|",
                      "4006|CD 41 01|CALL|$0141|BIOS_SNSMAT", "4009|CD 80 01|CALL|$0180|BIOS_CHGCPU"}, Listing(image).Take(4))
    End Sub

    <Fact>
    Public Sub HeaderNeedsTheSignatureAndEmptyReservedBytes()
        Dim image(&H3FFF) As Byte
        ' Bytes 41 42 ("AB") come first, then $4010 little-endian at offsets 2-3. The test expects
        ' only INI to be shown, with STA, DEV and TXT as $----.
        JobTests.Put(image, 0, &H41, &H42, &H10, &H40, &H20, &H40, 0, 0, 0, 0, 1)
        Dim f = JobTests.Load(image)
        Assert.Equal({"INI:$4010", "STA:$----", "DEV:$----", "TXT:$----"},
                     {f.LinkLabel_INI.Text, f.LinkLabel_STA.Text, f.LinkLabel_DEV.Text, f.LinkLabel_TXT.Text})
        ' Clearing just the first signature byte is expected to turn INI back to $----.
        image(0) = 0
        JobTests.Load(image)
        Assert.Equal("INI:$----", f.LinkLabel_INI.Text)
    End Sub

    <Fact>
    Public Sub ImageSizePicksTheLayout()
        ' New Byte(&H5FFF) is 6000h bytes (24 KB). It is laid out as the one window $4000-$9FFF in
        ' list 1, with the start choice enabled.
        Dim f = JobTests.Load(New Byte(&H5FFF) {})
        Assert.Equal({"4000-9FFF", "True", "False", "False"}, {f.Lbl_リスト1.Text, CStr(f.CmbBox_開始.Enabled), CStr(f.CmbBox_バンクタイプ.Enabled), CStr(f.CkBox_リスト2.Enabled)})
        ' For this size, choosing index 1 is expected to be turned back to 0.
        f.CmbBox_開始.SelectedIndex = 1
        Assert.Equal(0, f.CmbBox_開始.SelectedIndex)
        ' A 40 KB image puts A000-BFFF in list 4. Its ROM entries go up in 2000h steps, so item 4
        ' starts at 4 × 2000h = 08000h.
        JobTests.Load(New Byte(&H9FFF) {})
        Assert.Equal({"A000-BFFF", "04:08000-", "False", "False"}, {f.Lbl_リスト4.Text, f.CmbBox_リスト4_ROM.Items(4).ToString(), CStr(f.CmbBox_開始.Enabled), CStr(f.CmbBox_バンクタイプ.Enabled)})
        ' 56 KB divides into 7 blocks of 8 KB, hence 7 ROM entries.
        JobTests.Load(New Byte(&HDFFF) {})
        Assert.Equal({"7", "False"}, {CStr(f.CmbBox_リスト1_ROM.Items.Count), CStr(f.CmbBox_バンクタイプ.Enabled)})
    End Sub

    <Fact>
    Public Sub ImageOfOddSizeIsRefused()
        Dim f = JobTests.Load(JobTests.Rom())
        ' 3000h bytes is 1.5 × 2000h, so the drop is refused with exactly one message. The form is
        ' left with no file and with the listing and save controls disabled.
        Dim seen = UI.WithModal(Sub() UI.Drop(f, JobTests.Write(New Byte(&H2FFF) {}, "odd.rom")), Sub(d) UI.Answer(d, DialogResult.OK))
        Assert.StartsWith("未対応:2000hで割り切れるファイルサイズでないため対応していません。", seen.Single())
        Assert.Equal({"", "INI:$----", "False", "False"}, {f.TextBox_ファイル名.Text, f.LinkLabel_INI.Text, CStr(f.GroupBox_アセンブラ.Enabled), CStr(f.MenuItem_保存.Enabled)})
    End Sub

    <Fact>
    Public Sub SearchAsksForWhatIsMissing()
        Dim f = JobTests.Load(JobTests.Rom())
        ' With every search kind unchecked, the first click fails on the selection check before
        ' the empty operand is looked at.
        For Each r In {f.RadioButton_レジスタ, f.RadioButton_コードデータ, f.RadioButton_コード3行, f.RadioButton_CALL別1000単位, f.RadioButton_IO, f.RadioButton_bank}
            r.Checked = False
        Next
        f.TextBox_コードデータ_DATA.Text = ""
        Dim seen = UI.WithModal(Sub() f.Button_ROM検索.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK))
        f.RadioButton_コードデータ.Checked = True
        seen.AddRange(UI.WithModal(Sub() f.Button_ROM検索.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK)))
        ' Each seen string carries its button after a "|", so only the part before it is compared,
        ' in click order.
        Assert.Equal({"選択エラー:検索するものを選択してください。", "入力エラー:オペランドを入力してください。"}, seen.Select(Function(s) s.Split("|"c)(0)))
    End Sub

    <Fact>
    Public Sub MarkerHistoryRestartsAtAHundred()
        Dim f = JobTests.Disassembled()
        JobTests.Pick(f, 0, "4010")
        Dim seen As New List(Of String)
        ' Ninety-nine clicks pass without a dialog. Only the hundredth raises the clearing
        ' message, as seen.Single() requires.
        For i = 1 To 100
            seen.AddRange(UI.WithModal(Sub() f.ToolStripMenuItem_M1.PerformClick(), Sub(d) UI.Answer(d, DialogResult.OK)))
        Next
        Assert.StartsWith("クリア:「リスト1」の「メモリー(M1)」が100になりましたのでクリアします。", seen.Single())
        ' After the clearing the test expects 4010 to stay in the history, so one new mark at 4012
        ' and one step back show 4010 again.
        JobTests.Pick(f, 0, "4012")
        f.ToolStripMenuItem_M1.PerformClick()
        f.Button_リスト1_マーキング戻る1.PerformClick()
        Assert.Equal("4010", f.TextBox_リスト1_マーキング1.Text)
    End Sub

End Class
