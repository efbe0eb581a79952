' Keeps the bank-address part of the search form in step with the mapper number stored in
' MAPPER_INT. The value is matched against fixed groups of mapper numbers. For most groups the
' radio button gets a chip label, the start/end text boxes and their labels are hidden, and
' CmbBox_BANK is refilled with that chip's register entries. For a few groups, and for any
' unlisted number, the free-form address boxes are shown instead. The flag map237_ONOFF and the
' shared strings bank_S and bank_E matter only to the group that holds mapper 2, so those fields
' must be set before this routine runs for that group to label correctly.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Call this again whenever MAPPER_INT, map237_ONOFF or bank_S/bank_E change, because each
    ''' branch rebuilds the combo box's items and the visibility of the address boxes from scratch.
    ''' No branch reads the earlier contents of the controls.
    ''' </summary>
    Public Sub ROM検索BANK()

        ' Each mapper number appears in only one branch of this ElseIf chain, so the order of the
        ' branches does not change which branch runs. A number found in no group, such as 0, falls
        ' through to the final Else.
        If MAPPER_INT = 1 Then
            ' Each register-list branch follows the same four steps: set the label, show the combo
            ' box and hide the two address boxes with their labels, clear and refill the items,
            ' and select index 0. A new mapper branch should keep all four steps.
            RadioButton_バンクアドレス.Text = "MMC1-PRG:32/16 CHR:8/4"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            ' Clearing first means repeated calls never pile up duplicate entries. It also drops
            ' entries another mapper's branch may have added earlier.
            CmbBox_BANK.Items.Clear()
            ' The combo box is enabled only while the bank radio button is checked, so a list
            ' built while another search mode is active stays greyed out. This branch does not
            ' watch later changes to Checked, so something else has to update Enabled when the
            ' radio button toggles.
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            ' The entries are plain strings of the form "address:description". A trailing "-" such
            ' as "$8000-" marks a register that spans a range starting at that address, not a
            ' single byte.
            CmbBox_BANK.Items.Add("$8000-:BANK CONTROL")
            CmbBox_BANK.Items.Add("$A000-:BANK-No C-0000")
            CmbBox_BANK.Items.Add("$C000-:BANK-No C-1000")
            CmbBox_BANK.Items.Add("$E000-:BANK-No PRG")
            ' This is set only after the items are added. On an empty ComboBox, SelectedIndex = 0
            ' throws ArgumentOutOfRangeException, so the adds must come first.
            CmbBox_BANK.SelectedIndex = 0


        ElseIf MAPPER_INT = 2 _
        Or MAPPER_INT = 3 _
        Or MAPPER_INT = 7 _
        Or MAPPER_INT = 34 _
        Or MAPPER_INT = 66 _
        Or MAPPER_INT = 70 _
        Or MAPPER_INT = 78 _
        Or MAPPER_INT = 101 _
        Or MAPPER_INT = 185 _
        Then

            ' When map237_ONOFF is True, this group gets a fixed address range written into the
            ' text boxes, and the boxes stay hidden so the user cannot edit the range. When it is
            ' False, the boxes are shown empty of preset text so the user can type the range.
            If map237_ONOFF = True Then
                ' Mappers 34 and 101 use their own hard-coded ranges. Every other mapper in this
                ' group takes its range from the shared strings bank_S and bank_E.
                If MAPPER_INT = 34 Then
                    RadioButton_バンクアドレス.Text = "バンク ($FC5B-$FC5D)"
                    TextBox_バンクアドレス_開.Text = "FC5B"
                    TextBox_バンクアドレス_終.Text = "FC5D"
                ElseIf MAPPER_INT = 101 Then
                    RadioButton_バンクアドレス.Text = "バンク ($6000-$6000)"
                    TextBox_バンクアドレス_開.Text = "6000"
                    TextBox_バンクアドレス_終.Text = "6000"
                Else
                    ' For example, if bank_S holds "C000" and bank_E holds "FFFF", the label
                    ' becomes "バンク ($C000-$FFFF)" and the two text boxes receive "C000" and
                    ' "FFFF". The strings are used as given, with no check of format or order.
                    RadioButton_バンクアドレス.Text = "バンク ($" _
                     + bank_S + "-" + "$" + bank_E + ")"
                    ' The text boxes get the range even though they are hidden just below. Their
                    ' Text properties still hold the values for any code that reads them, while
                    ' the user sees the range only in the radio button's label.
                    TextBox_バンクアドレス_開.Text = bank_S
                    TextBox_バンクアドレス_終.Text = bank_E
                End If

                ' No register list is built in this branch. The combo box is cleared and hidden
                ' and no SelectedIndex is set, because selecting index 0 on an empty list would
                ' throw.
                CmbBox_BANK.Visible = False
                Label1_バンクアドレス.Visible = False
                Label2_バンクアドレス.Visible = False
                TextBox_バンクアドレス_開.Visible = False
                TextBox_バンクアドレス_終.Visible = False
                CmbBox_BANK.Items.Clear()

            Else
                ' This is the manual-entry layout: a plain label, with both address text boxes and
                ' their labels visible for user input. Unlike the final Else, this branch also
                ' clears the combo box's items.
                RadioButton_バンクアドレス.Text = "バンク"
                CmbBox_BANK.Visible = False
                Label1_バンクアドレス.Visible = True
                Label2_バンクアドレス.Visible = True
                TextBox_バンクアドレス_開.Visible = True
                TextBox_バンクアドレス_終.Visible = True
                CmbBox_BANK.Items.Clear()
            End If

        ElseIf MAPPER_INT = 4 _
            Or MAPPER_INT = 118 _
             Then
            ' Mappers 4 and 118 share the seven-entry register list below and differ only in the
            ' radio button's label.
            If MAPPER_INT = 4 Then
                RadioButton_バンクアドレス.Text = "MMC3-PRG:8 CHR:2/1"
            Else
                RadioButton_バンクアドレス.Text = "MAP118"
            End If
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            ' The Enabled state is settled before the items are added. Adding items does not
            ' change Enabled, so this order is only a matter of layout.
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            ' The entries run from $8000 to $E000 in pairs of even and odd addresses. An index
            ' selected in the combo box therefore matches these positions in add order: index 0 is
            ' $8000, index 1 is $8001, and so on.
            CmbBox_BANK.Items.Add("$8000:BANK CONTROL")
            CmbBox_BANK.Items.Add("$8001:BANK No")
            CmbBox_BANK.Items.Add("$A000:MIRROR")
            CmbBox_BANK.Items.Add("$A001:SRAM")
            CmbBox_BANK.Items.Add("$C000:IRQ CUNTER")
            CmbBox_BANK.Items.Add("$C001:IRQ LATC")
            CmbBox_BANK.Items.Add("$E000:IRQ CONTROL")
            ' Index 0 is always the first register added, so switching mappers never leaves a
            ' selection pointing past the end of a shorter list.
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 5 Then
            ' This branch builds the longest list in the file. The inline comments group the
            ' entries by address block: sound, $5100-$5107, $5113-$5117, $5120-$512B, and $5200
            ' upward.
            RadioButton_バンクアドレス.Text = "MMC5"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            'SOUND:
            CmbBox_BANK.Items.Add("$5000:SND1 CNT")
            ' The sound entries skip $5001 and $5005, so list position and address offset are not
            ' linked. Index 1 is $5002, not $5001.
            CmbBox_BANK.Items.Add("$5002:SND1 FRE-L")
            CmbBox_BANK.Items.Add("$5003:SND1 FRE-M")
            CmbBox_BANK.Items.Add("$5004:SND2 CNT")
            CmbBox_BANK.Items.Add("$5006:SND2 FRE-L")
            CmbBox_BANK.Items.Add("$5007:SND2 FRE-M")
            CmbBox_BANK.Items.Add("$5010:SND3 ON")
            CmbBox_BANK.Items.Add("$5011:SND4")
            CmbBox_BANK.Items.Add("$5015:SND1/2-ON")
            '5100-5107
            CmbBox_BANK.Items.Add("$5100:BANK PRG-SIZE")
            CmbBox_BANK.Items.Add("$5101:BANK CHR-SIZE")
            CmbBox_BANK.Items.Add("$5102:RAM PROTECT1")
            CmbBox_BANK.Items.Add("$5103:RAM PROTECT2")
            CmbBox_BANK.Items.Add("$5104:EXRAM MODE")
            CmbBox_BANK.Items.Add("$5105:BANK VRAM")
            CmbBox_BANK.Items.Add("$5106:BANK VRAM-T-No")
            CmbBox_BANK.Items.Add("$5107:BANK VRAM-P-No")
            '5113-5117 PRG
            CmbBox_BANK.Items.Add("$5113:BANK SRAM")
            CmbBox_BANK.Items.Add("$5114:BANK PRG1")
            CmbBox_BANK.Items.Add("$5115:BANK PRG2")
            CmbBox_BANK.Items.Add("$5116:BANK PRG3")
            CmbBox_BANK.Items.Add("$5117:BANK PRG4")
            '5120-512B 
            CmbBox_BANK.Items.Add("$5120:BANK CHR1")
            CmbBox_BANK.Items.Add("$5121:BANK CHR2")
            CmbBox_BANK.Items.Add("$5122:BANK CHR3")
            CmbBox_BANK.Items.Add("$5123:BANK CHR4")
            CmbBox_BANK.Items.Add("$5124:BANK CHR5")
            CmbBox_BANK.Items.Add("$5125:BANK CHR6")
            CmbBox_BANK.Items.Add("$5126:BANK CHR7")
            CmbBox_BANK.Items.Add("$5127:BANK CHR8")
            CmbBox_BANK.Items.Add("$5128:BANK CHR-B1")
            CmbBox_BANK.Items.Add("$5129:BANK CHR-B2")
            CmbBox_BANK.Items.Add("$512A:BANK CHR-B3")
            CmbBox_BANK.Items.Add("$512B:BANK CHR-B4")
            '5200-5206
            CmbBox_BANK.Items.Add("$5200:H-CNT")
            CmbBox_BANK.Items.Add("$5201:H-SCROLL")
            CmbBox_BANK.Items.Add("$5202:BANK H-CHR-SEL")
            CmbBox_BANK.Items.Add("$5203:V-IRQ CUON")
            CmbBox_BANK.Items.Add("$5204:V-IRQ CUO/STA")
            ' These last two entries stand for address ranges ($5205-5206 and $5C00-5FFF) rather
            ' than single registers, and they are still one list position each.
            CmbBox_BANK.Items.Add("$5205-5206:MULTIPLY UN")
            CmbBox_BANK.Items.Add("$5C00-5FFF:EXRAM")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 9 _
            Or MAPPER_INT = 10 _
             Then
            ' Unlike the branches above, this one sets up visibility and Enabled before it chooses
            ' the label. The label is picked together with the first list entry in the If below.
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            ' Only index 0 differs between the two mappers: $AFFF for 9 and $A000 for 10. Indexes
            ' 1 to 5 are the same shared entries from $B000 to $F000.
            If MAPPER_INT = 9 Then
                RadioButton_バンクアドレス.Text = "MMC2 PRG:24/8 CHR:4"
                CmbBox_BANK.Items.Add("$AFFF:BANK-PRG 8000")
            Else
                RadioButton_バンクアドレス.Text = "MMC4 PRG:16 CHR:4"
                CmbBox_BANK.Items.Add("$A000:BANK-PRG 8000")
            End If


            ' These five entries are added for both mappers after the mapper-specific first entry,
            ' so each list has six items.
            CmbBox_BANK.Items.Add("$B000:BANK CHR1-0000")
            CmbBox_BANK.Items.Add("$C000:BANK CHR2-0000")
            CmbBox_BANK.Items.Add("$D000:BANK CHR1-1000")
            CmbBox_BANK.Items.Add("$E000:BANK CHR2-1000")
            CmbBox_BANK.Items.Add("$F000:MIRROR")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 16 Then
            ' In this list the upper address digits are written as "***". Only the last hex digit,
            ' from 0 to D, tells the fourteen registers apart, and they are added in that digit's
            ' order.
            RadioButton_バンクアドレス.Text = "Bandai PRG:16 CHR:1"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            'MAPPER16:
            CmbBox_BANK.Items.Add("$***0:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$***1:BANK CHR-0400")
            CmbBox_BANK.Items.Add("$***2:BANK CHR-0800")
            CmbBox_BANK.Items.Add("$***3:BANK CHR-0C00")
            CmbBox_BANK.Items.Add("$***4:BANK CHR-1000")
            CmbBox_BANK.Items.Add("$***5:BANK CHR-1400")
            CmbBox_BANK.Items.Add("$***6:BANK CHR-1800")
            CmbBox_BANK.Items.Add("$***7:BANK CHR-1C00")
            CmbBox_BANK.Items.Add("$***8:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$***9:MIRROR")
            CmbBox_BANK.Items.Add("$***A:IRQ CONTROL")
            CmbBox_BANK.Items.Add("$***B:IRQ COUNTER-L")
            CmbBox_BANK.Items.Add("$***C:IRQ COUNTER-H")
            CmbBox_BANK.Items.Add("$***D:EPROM I/O")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 18 Then
            RadioButton_バンクアドレス.Text = "Jaleco SS8806"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            'MAPPER18:
            CmbBox_BANK.Items.Add("$8000/01:BK P-8000")
            CmbBox_BANK.Items.Add("$8002/03:BK P-A000")
            CmbBox_BANK.Items.Add("$9000/01:BK P-C000")
            CmbBox_BANK.Items.Add("$9002:SRAM")
            CmbBox_BANK.Items.Add("$9003:?")
            CmbBox_BANK.Items.Add("$A000/01:BK C-0000")
            CmbBox_BANK.Items.Add("$A002/03:BK C-0400")
            CmbBox_BANK.Items.Add("$B000/01:BK C-0800")
            CmbBox_BANK.Items.Add("$B002/03:BK C-0C00")
            CmbBox_BANK.Items.Add("$C000/01:BK C-1000")
            CmbBox_BANK.Items.Add("$C002/03:BK C-1400")
            CmbBox_BANK.Items.Add("$D000/01:BK C-1800")
            CmbBox_BANK.Items.Add("$D002/03:BK C-1C00")
            CmbBox_BANK.Items.Add("$E000/01:IRQ COUN1")
            CmbBox_BANK.Items.Add("$E002/03:IRQ COUN2")
            CmbBox_BANK.Items.Add("$F000:IRQ CONTROL1")
            CmbBox_BANK.Items.Add("$F001:IRQ CONTROL2")
            CmbBox_BANK.Items.Add("$F002:TABLE SELECT")
            CmbBox_BANK.Items.Add("$F003:?")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 19 Then
            ' The entries are added in the order CHR, VRAM, PRG, then IRQ and sound. As a result,
            ' the last three positions hold $5000, $5800 and $4800, which are lower addresses than
            ' the earlier entries.
            RadioButton_バンクアドレス.Text = "Namcot 106"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            'MAPPER19:
            CmbBox_BANK.Items.Add("$8000:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$8800:BANK CHR-0400")
            CmbBox_BANK.Items.Add("$9000:BANK CHR-0800")
            CmbBox_BANK.Items.Add("$9800:BANK CHR-0C00")
            CmbBox_BANK.Items.Add("$A000:BANK CHR-1000")
            CmbBox_BANK.Items.Add("$A800:BANK CHR-1400")
            CmbBox_BANK.Items.Add("$B000:BANK CHR-1800")
            CmbBox_BANK.Items.Add("$B800:BANK CHR-1C00")
            CmbBox_BANK.Items.Add("$C000:BANK VRAM-2000")
            CmbBox_BANK.Items.Add("$C800:BANK VRAM-2400")
            CmbBox_BANK.Items.Add("$D000:BANK VRAM-2800")
            CmbBox_BANK.Items.Add("$D800:BANK VRAM-2C00")
            CmbBox_BANK.Items.Add("$E000:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$E800:BANK PRG-A000")
            CmbBox_BANK.Items.Add("$F000:BANK PRG-C000")
            ' These three entries break the rising address order of the list. Index 15 is $5000,
            ' index 16 is $5800 and index 17 is $4800.
            CmbBox_BANK.Items.Add("$5000:IRQ COUNTER-L")
            CmbBox_BANK.Items.Add("$5800:IRQ COUNTER-H")
            CmbBox_BANK.Items.Add("$4800:SOUND DATA")
            CmbBox_BANK.Items.Add("$F800:SOUND ADDRESS")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 21 _
            Or MAPPER_INT = 22 _
            Or MAPPER_INT = 23 _
            Or MAPPER_INT = 25 _
            Then
            ' All four mappers in this group share one label-free list. The If chain here sets
            ' only the radio button's text, and no Else is needed because the outer condition
            ' already limits the value to these four numbers.
            If MAPPER_INT = 21 Then
                RadioButton_バンクアドレス.Text = "VRC4A/C"
            ElseIf MAPPER_INT = 22 Then
                RadioButton_バンクアドレス.Text = "VRC2A"
            ElseIf MAPPER_INT = 23 Then
                RadioButton_バンクアドレス.Text = "VRC2B/VRC4E"
            ElseIf MAPPER_INT = 25 Then
                RadioButton_バンクアドレス.Text = "VRC4B/D"

            End If

            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            ' These entries carry no "$address:" prefix, unlike the other lists, because the one
            ' list serves four mappers. Any code that parses an address out of the selected text
            ' would find none here.
            CmbBox_BANK.Items.Add("BANK PRG-8000")
            CmbBox_BANK.Items.Add("BANK PRG-A000")
            CmbBox_BANK.Items.Add("BANK CHR-0000")
            CmbBox_BANK.Items.Add("BANK CHR-0400")
            CmbBox_BANK.Items.Add("BANK CHR-0800")
            CmbBox_BANK.Items.Add("BANK CHR-0C00")
            CmbBox_BANK.Items.Add("BANK CHR-1000")
            CmbBox_BANK.Items.Add("BANK CHR-1400")
            CmbBox_BANK.Items.Add("BANK CHR-1800")
            CmbBox_BANK.Items.Add("BANK CHR-1C00")
            CmbBox_BANK.Items.Add("MIRROR")
            CmbBox_BANK.Items.Add("IRQ RELOAD")
            CmbBox_BANK.Items.Add("IRQ CONTROL")
            CmbBox_BANK.Items.Add("PRG SWAP MODE")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 24 _
            Or MAPPER_INT = 26 Then
            ' Mappers 24 and 26 get the same label and the same list of 23 entries.
            RadioButton_バンクアドレス.Text = "VRC6A/B"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$8000:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$C000:BANK PRG-C000")
            CmbBox_BANK.Items.Add("$D000:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$D001:BANK CHR-0400")
            CmbBox_BANK.Items.Add("$D002:BANK CHR-0800")
            CmbBox_BANK.Items.Add("$D003:BANK CHR-0C00")
            CmbBox_BANK.Items.Add("$E000:BANK CHR-1000")
            CmbBox_BANK.Items.Add("$E001:BANK CHR-1400")
            CmbBox_BANK.Items.Add("$E002:BANK CHR-1800")
            CmbBox_BANK.Items.Add("$E003:BANK CHR-1C00")
            ' The sound entries come after the CHR banks even though their addresses ($9000-$B002)
            ' fall between the PRG and CHR addresses. Position in the list follows add order, not
            ' address order.
            CmbBox_BANK.Items.Add("$9000:SND1 VOLUME")
            CmbBox_BANK.Items.Add("$9001:SND1 FRE-LSB")
            CmbBox_BANK.Items.Add("$9002:SND1 FRE-MSB")
            CmbBox_BANK.Items.Add("$A000:SND2 VOLUME")
            CmbBox_BANK.Items.Add("$A001:SND2 FRE-LSB")
            CmbBox_BANK.Items.Add("$A002:SND2 FRE-MSB")
            CmbBox_BANK.Items.Add("$B000:SND3 VOLUME")
            CmbBox_BANK.Items.Add("$B001:SND3 FRE-LSB")
            CmbBox_BANK.Items.Add("$B002:SND3 FRE-MSB")
            CmbBox_BANK.Items.Add("$B003:MIRRORING")
            CmbBox_BANK.Items.Add("$F000:IRQ RELOAD")
            CmbBox_BANK.Items.Add("$F001:IRQ CONTROL")
            CmbBox_BANK.Items.Add("$F002:IRQ")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 32 Then
            ' The "$9000/9FFF" style entries give the first and last address of a span. The
            ' bank-control entry is added first even though $9000 is higher than $8000.
            RadioButton_バンクアドレス.Text = "Irem G-101"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$9000/9FFF:BANK CNT")
            CmbBox_BANK.Items.Add("$8000/8FFF:BANK P-80")
            CmbBox_BANK.Items.Add("$A000/AFFF:BANK P-A0")
            CmbBox_BANK.Items.Add("$B000/BFF0:BANK C-00")
            CmbBox_BANK.Items.Add("$B001/BFF1:BANK C-04")
            CmbBox_BANK.Items.Add("$B002/BFF2:BANK C-08")
            CmbBox_BANK.Items.Add("$B003/BFF3:BANK C-0C")
            CmbBox_BANK.Items.Add("$B004/BFF4:BANK C-10")
            CmbBox_BANK.Items.Add("$B005/BFF5:BANK C-14")
            CmbBox_BANK.Items.Add("$B006/BFF6:BANK C-18")
            CmbBox_BANK.Items.Add("$B007/BFF7:BANK C-1C")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 33 Then
            ' Entries are added in rising address order from $8000 to $E003. The three "?????"
            ' entries at the end have no description in the code.
            RadioButton_バンクアドレス.Text = "Taito TC0190/TC0350"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$8000:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$8001:BANK PRG-A000")
            CmbBox_BANK.Items.Add("$8002:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$8003:BANK CHR-0800")
            CmbBox_BANK.Items.Add("$A000:BANK CHR-1000")
            CmbBox_BANK.Items.Add("$A001:BANK CHR-1400")
            CmbBox_BANK.Items.Add("$A002:BANK CHR-1800")
            CmbBox_BANK.Items.Add("$A003:BANK CHR-1C00")
            CmbBox_BANK.Items.Add("$C000:IRQ COUNTER")
            CmbBox_BANK.Items.Add("$C001:IRQ RELATED")
            CmbBox_BANK.Items.Add("$C002:IRQ START")
            CmbBox_BANK.Items.Add("$C003:IRQ STOP")
            CmbBox_BANK.Items.Add("$E000:MIRROR SELECT")
            CmbBox_BANK.Items.Add("$E001:?????")
            CmbBox_BANK.Items.Add("$E002:?????")
            CmbBox_BANK.Items.Add("$E003:?????")

            ' The blank line before this statement does not change anything. The selection still
            ' lands on the $8000 entry at index 0.
            CmbBox_BANK.SelectedIndex = 0


        ElseIf MAPPER_INT = 65 Then
            ' The PRG entries include $C000 before the CHR entries at $B000, and the $9000 group
            ' comes last. Index 3 is therefore $B000, not $9000.
            RadioButton_バンクアドレス.Text = "Irem H-3001"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$8000:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$A000:BANK PRG-A000")
            CmbBox_BANK.Items.Add("$C000:BANK PRG-C000")
            CmbBox_BANK.Items.Add("$B000:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$B001:BANK CHR-0400")
            CmbBox_BANK.Items.Add("$B002:BANK CHR-0800")
            CmbBox_BANK.Items.Add("$B003:BANK CHR-0C00")
            CmbBox_BANK.Items.Add("$B004:BANK CHR-1000")
            CmbBox_BANK.Items.Add("$B005:BANK CHR-1400")
            CmbBox_BANK.Items.Add("$B006:BANK CHR-1800")
            CmbBox_BANK.Items.Add("$B007:BANK CHR-1C00")
            ' The $9000 group has no $9002 entry, so the last four entries are $9003 to $9006 at
            ' indexes 13 to 16.
            CmbBox_BANK.Items.Add("$9000:?????")
            CmbBox_BANK.Items.Add("$9001:Mirroring")
            CmbBox_BANK.Items.Add("$9003:IRQ Enable")
            CmbBox_BANK.Items.Add("$9004:IRQ Reload")
            CmbBox_BANK.Items.Add("$9005:IRQ COUNTER-H")
            CmbBox_BANK.Items.Add("$9006:IRQ COUNTER-L")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 67 Then
            ' The "$F8/FF00" style entries give the high byte of the start and end of each span.
            ' For example, "$88/8F00" stands for the span $8800 to $8F00.
            RadioButton_バンクアドレス.Text = "Sunsoft3 PRG:16 CHR:2"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$F8/FF00:BANK PRG-80")
            CmbBox_BANK.Items.Add("$88/8F00:BANK CHR-00")
            CmbBox_BANK.Items.Add("$98/9F00:BANK CHR-08")
            CmbBox_BANK.Items.Add("$A8/AF00:BANK CHR-10")
            CmbBox_BANK.Items.Add("$B8/BF00:BANK CHR-18")
            ' This entry is padded with spaces so that its description lines up with the
            ' "$xx/xxxx" entries in the drop-down.
            CmbBox_BANK.Items.Add("$8000   :IRQ")
            CmbBox_BANK.Items.Add("$C8/CF00:IRQ COUNTER")
            CmbBox_BANK.Items.Add("$D8/DF00:IRQ CONTROL")
            CmbBox_BANK.Items.Add("$E8/EF00:MIRROR")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 68 Then
            ' Entries are listed from $F000 first and then $8000 to $E000. The PRG bank therefore
            ' sits at index 0 even though it has the highest address.
            RadioButton_バンクアドレス.Text = "Sunsoft4 PRG:16 CHR:2"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$F000:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$8000:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$9000:BANK CHR-0800")
            CmbBox_BANK.Items.Add("$A000:BANK CHR-1000")
            CmbBox_BANK.Items.Add("$B000:BANK CHR-1800")
            CmbBox_BANK.Items.Add("$C000:BANK CHR-BLK0")
            CmbBox_BANK.Items.Add("$D000:BANK CHR-BLK1")
            CmbBox_BANK.Items.Add("$E000:MIRROR")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 69 Then
            ' Only two entries are added. Each combined label names a register at $8000 or $A000
            ' that the label shows as serving bank, mirroring and IRQ duties.
            RadioButton_バンクアドレス.Text = "Sunsoft5 FME7"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$8000:BANK/M/IRQ-CNT")
            CmbBox_BANK.Items.Add("$A000:BANK/M/IRQ-No")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 72 Then
            ' This list has a single entry, so index 0 is the only possible selection.
            RadioButton_バンクアドレス.Text = "Jaleco Early Mapper 0"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$C000-:BANK CONTROL")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 73 Then
            ' As in several other lists, the PRG entry at $F000 is placed first and the
            ' $8000-$D000 entries follow.
            RadioButton_バンクアドレス.Text = "Konami VRC3"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$F000:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$8000:IRQ RELOAD30")
            CmbBox_BANK.Items.Add("$9000:IRQ RELOAD74")
            CmbBox_BANK.Items.Add("$A000:IRQ RELOAD118")
            CmbBox_BANK.Items.Add("$B000:IRQ RELOAD1512")
            CmbBox_BANK.Items.Add("$C000:IRQ CONTROL")
            CmbBox_BANK.Items.Add("$D000:IRQ Acknow")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 75 Then
            ' The $9000 mirroring entry is listed after the three PRG entries, so it sits at index
            ' 3 rather than in address order.
            RadioButton_バンクアドレス.Text = "Konami VRC1"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$8000:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$A000:BANK PRG-A000")
            CmbBox_BANK.Items.Add("$C000:BANK PRG-C000")
            CmbBox_BANK.Items.Add("$9000:Mirroring")
            CmbBox_BANK.Items.Add("$E000:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$F000:BANK CHR-1000")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 76 _
            Or MAPPER_INT = 88 _
            Or MAPPER_INT = 95 _
                Then
            ' All three mappers share the two-entry list at $8000 and $8001. The If chain changes
            ' only the radio button's label.
            If MAPPER_INT = 76 Then
                RadioButton_バンクアドレス.Text = "Namco109 PRG:8 CHR:2"
            ElseIf MAPPER_INT = 88 Then
                RadioButton_バンクアドレス.Text = "Namco 118"
            Else
                RadioButton_バンクアドレス.Text = "Namcot MMC3"
            End If
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$8000:BANK CONTROL")
            CmbBox_BANK.Items.Add("$8001:BANK-No")
            CmbBox_BANK.SelectedIndex = 0
        ElseIf MAPPER_INT = 77 Then
            ' This list has a single entry covering the span $FC84-87, so the selection is fixed
            ' at index 0.
            RadioButton_バンクアドレス.Text = "Irem PRG:32 CHR:2"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$FC84-87:BANK CONTROL")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 80 Then
            ' The entries run from $7EF0 to $7EFF in the add order. Several entries such as
            ' "$7EFA/B" cover two addresses, which is why 13 entries cover 16 addresses.
            RadioButton_バンクアドレス.Text = "Taito X-005"

            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$7EF0:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$7EF1:BANK CHR-0800")
            CmbBox_BANK.Items.Add("$7EF2:BANK CHR-1000")
            CmbBox_BANK.Items.Add("$7EF3:BANK CHR-1400")
            CmbBox_BANK.Items.Add("$7EF4:BANK CHR-1800")
            CmbBox_BANK.Items.Add("$7EF5:BANK CHR-1C00")
            ' Two entries with the same description are kept separate because they name different
            ' addresses.
            CmbBox_BANK.Items.Add("$7EF6:Mirroring")
            CmbBox_BANK.Items.Add("$7EF7:Mirroring")
            CmbBox_BANK.Items.Add("$7EF8:SRAM ON/OFF")
            CmbBox_BANK.Items.Add("$7EF9:SRAM ON/OFF")
            CmbBox_BANK.Items.Add("$7EFA/B:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$7EFC/D:BANK PRG-A000")
            CmbBox_BANK.Items.Add("$7EFE/F:BANK PRG-C000")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 82 Then
            ' This list covers $7EF0 to $7EFF one address per entry, so index n is $7EF0 + n. For
            ' example, index 10 is $7EFA.
            RadioButton_バンクアドレス.Text = "Taito X1-17"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$7EF0:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$7EF1:BANK CHR-0800")
            CmbBox_BANK.Items.Add("$7EF2:BANK CHR-1000")
            CmbBox_BANK.Items.Add("$7EF3:BANK CHR-1400")
            CmbBox_BANK.Items.Add("$7EF4:BANK CHR-1800")
            CmbBox_BANK.Items.Add("$7EF5:BANK CHR-1C00")
            CmbBox_BANK.Items.Add("$7EF6:SWAP CHR")
            CmbBox_BANK.Items.Add("$7EF7:SRAM1")
            CmbBox_BANK.Items.Add("$7EF8:SRAM2")
            CmbBox_BANK.Items.Add("$7EF9:SRAM3")
            CmbBox_BANK.Items.Add("$7EFA:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$7EFB:BANK PRG-A000")
            CmbBox_BANK.Items.Add("$7EFC:BANK PRG-C000")
            CmbBox_BANK.Items.Add("$7EFD:SRAM4")
            CmbBox_BANK.Items.Add("$7EFE:SRAM5")
            CmbBox_BANK.Items.Add("$7EFF:SRAM6")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 85 Then
            ' The PRG and CHR banks are added in pairs ($x000 then $x010). The $9010 and $9030
            ' sound entries are placed after the CHR banks even though their addresses are lower.
            RadioButton_バンクアドレス.Text = "Konami VRC7"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$8000:BANK PRG-8000")
            CmbBox_BANK.Items.Add("$8010:BANK PRG-A000")
            CmbBox_BANK.Items.Add("$9000:BANK PRG-C000")
            CmbBox_BANK.Items.Add("$A000:BANK CHR-0000")
            CmbBox_BANK.Items.Add("$A010:BANK CHR-0400")
            CmbBox_BANK.Items.Add("$B000:BANK CHR-0800")
            CmbBox_BANK.Items.Add("$B010:BANK CHR-0C00")
            CmbBox_BANK.Items.Add("$C000:BANK CHR-1000")
            CmbBox_BANK.Items.Add("$C010:BANK CHR-1400")
            CmbBox_BANK.Items.Add("$D000:BANK CHR-1800")
            CmbBox_BANK.Items.Add("$D010:BANK CHR-1C00")
            CmbBox_BANK.Items.Add("$9010:SND REGISTERS")
            CmbBox_BANK.Items.Add("$9030:SND DATA")
            CmbBox_BANK.Items.Add("$E000:MIRRORING")
            CmbBox_BANK.Items.Add("$E010:IRQ RELOAD")
            CmbBox_BANK.Items.Add("$F000:IRQ CONTROL")
            CmbBox_BANK.Items.Add("$F010:IRQ")
            CmbBox_BANK.SelectedIndex = 0


        ElseIf MAPPER_INT = 86 Then
            ' This list has two entries, at $6000 and $7000.
            RadioButton_バンクアドレス.Text = "Jaleco Map2"
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            CmbBox_BANK.Items.Add("$6000:BANK CONTROL")
            CmbBox_BANK.Items.Add("$7000:AUDIO CONTROL")
            CmbBox_BANK.SelectedIndex = 0

        ElseIf MAPPER_INT = 87 _
            Or MAPPER_INT = 89 _
            Or MAPPER_INT = 92 _
            Or MAPPER_INT = 93 _
            Or MAPPER_INT = 94 _
            Or MAPPER_INT = 96 _
            Or MAPPER_INT = 97 _
            Or MAPPER_INT = 180 _
            Or MAPPER_INT = 184 _
            Or MAPPER_INT = 188 _
            Then
            ' Every mapper in this group gets a single-entry list. The first If chain sets the
            ' label and the second picks the one register entry, and both must treat the same
            ' numbers in the same way.
            If MAPPER_INT = 87 Then
                RadioButton_バンクアドレス.Text = "Jaleco/Konami CHR:16"
            ElseIf MAPPER_INT = 89 Then
                RadioButton_バンクアドレス.Text = "Sunsoft PRG:16 CHR:8"
            ElseIf MAPPER_INT = 92 Then
                RadioButton_バンクアドレス.Text = "Jaleco Map1"
            ElseIf MAPPER_INT = 93 Then
                ' Mappers 93 and 94 share this label text, but the second If chain gives them
                ' different register spans.
                RadioButton_バンクアドレス.Text = "74161/32 PRG:16"
            ElseIf MAPPER_INT = 94 Then
                RadioButton_バンクアドレス.Text = "74161/32 PRG:16"
            ElseIf MAPPER_INT = 96 Then
                RadioButton_バンクアドレス.Text = "74161/32 PRG:32"
            ElseIf MAPPER_INT = 97 Then
                RadioButton_バンクアドレス.Text = "Irem PRG:16HI"
            ElseIf MAPPER_INT = 180 Then
                RadioButton_バンクアドレス.Text = "Nihon Bussan PRG:16HI"
            ElseIf MAPPER_INT = 184 Then
                RadioButton_バンクアドレス.Text = "Sunsoft CHR:4"
            Else
                RadioButton_バンクアドレス.Text = "UNROM PRG:16"
            End If
            CmbBox_BANK.Visible = True
            Label1_バンクアドレス.Visible = False
            Label2_バンクアドレス.Visible = False
            TextBox_バンクアドレス_開.Visible = False
            TextBox_バンクアドレス_終.Visible = False
            CmbBox_BANK.Items.Clear()
            If RadioButton_バンクアドレス.Checked = True Then
                CmbBox_BANK.Enabled = True
            Else
                CmbBox_BANK.Enabled = False
            End If
            ' The final Else here catches only 188, because the outer condition already limits the
            ' value to this group and every other member is matched above.
            If MAPPER_INT = 87 _
                Or MAPPER_INT = 184 Then
                CmbBox_BANK.Items.Add("$6000:BANK CONTROL")
            ElseIf MAPPER_INT = 89 Then
                CmbBox_BANK.Items.Add("$C000-:BANK CONTROL")
            ElseIf MAPPER_INT = 92 Then
                CmbBox_BANK.Items.Add("$8000-:BANK CONTROL")
            ElseIf MAPPER_INT = 93 Then
                CmbBox_BANK.Items.Add("$CC75-CC7C:BANK CNT")
            ElseIf MAPPER_INT = 94 Then
                CmbBox_BANK.Items.Add("$FF00-FF07:BANK CNT")
            ElseIf MAPPER_INT = 96 Then
                CmbBox_BANK.Items.Add("$F000/F200:BANK CNT")
            ElseIf MAPPER_INT = 97 Then
                CmbBox_BANK.Items.Add("$8000-801F:BANK CNT")
            ElseIf MAPPER_INT = 180 Then
                CmbBox_BANK.Items.Add("$8071-8078:BANK CNT")
            Else
                CmbBox_BANK.Items.Add("$C000-C00F:BANK CNT")
            End If
            ' Whichever single entry was added, index 0 selects it.
            CmbBox_BANK.SelectedIndex = 0

        Else
            ' This is the fallback for any mapper number not matched above: the manual-entry
            ' address boxes are shown. This branch neither clears nor touches CmbBox_BANK.Items,
            ' and it does not change Enabled, so the combo box is only hidden.
            RadioButton_バンクアドレス.Text = "バンク"
            CmbBox_BANK.Visible = False
            Label1_バンクアドレス.Visible = True
            Label2_バンクアドレス.Visible = True
            TextBox_バンクアドレス_開.Visible = True
            TextBox_バンクアドレス_終.Visible = True

        End If

    End Sub


End Class
