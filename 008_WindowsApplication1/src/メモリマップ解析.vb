''' <summary>
''' Guesses how a cartridge ROM image held in Form1.ArDataPCE is bank-switched, by scanning its
''' bytes for Z80 instructions and showing the results in ListView_メモリマップ. Btn_推測開始_Click splits the
''' image into 8 KB or 16 KB blocks and counts absolute jump/call targets by address page, reporting
''' the most and second-most used pages for each block. Button1_Click looks for stores to the
''' bank-select addresses of the mapper chosen by the radio buttons. It counts which bank number
''' each store writes and lists every page/bank pair found with its count. Both handlers rebuild the
''' list view from the shared byte array and only read that array.
''' </summary>
Public Class メモリマップ解析

  ''' <summary>
  ''' Sets up the three columns Button1_Click fills. It enables Button1 only for images larger than
  ''' 32 KB whose length is a whole multiple of 16 KB.
  ''' </summary>
  Private Sub Form6_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

    With ListView_メモリマップ
      .View = View.Details
      .Columns.Add("Memory Map", 80, HorizontalAlignment.Left)
      .Columns.Add("[BANK_No] ROM ADD", 120, HorizontalAlignment.Left)
      .Columns.Add("回数", 40, HorizontalAlignment.Left)
    End With

    ' For example, 49152 bytes (3 × 16384) keeps the button enabled, while 32768 fails the size
    ' test and 40960 leaves a remainder, so both disable it.
    If Form1.ArDataPCE.Length Mod 16384 <> 0 OrElse Form1.ArDataPCE.Length <= 1024 * 32 Then
      Button1.Enabled = False
    End If

  End Sub

  ''' <summary>
  ''' Splits the image into fixed-size blocks, 8 KB when RB_ASC_8K is checked and 16 KB otherwise.
  ''' In each block it tallies the high address byte of every conditional or unconditional absolute
  ''' JP/CALL opcode into per-page buckets. It then turns the largest and second-largest buckets
  ''' into guessed load addresses, one list row per block.
  ''' </summary>
  Private Sub Btn_推測開始_Click(ByVal sender As Object, ByVal e As EventArgs)
    Dim I As Integer
    Dim J As Integer
    Dim A, B, C, D As Integer
    Dim ArStr() As String
    Dim strROM_ADD As String
    Dim strメモリマップ１, strメモリマップ２ As String
    Dim intCntTmp As Integer
    Dim intCntMax, intCntMin As Integer
    Dim intIDXMax, intIDXMin As Integer
    Dim ArDataTmp() As Integer

    ' Clear removes the columns as well as the items, so the three columns below replace the ones
    ' set up at load.
    ListView_メモリマップ.Clear()
    With ListView_メモリマップ
      .Columns.Add("ROM-Add", 90, HorizontalAlignment.Left)
      .Columns.Add("メモリマップ1", 100, HorizontalAlignment.Left)
      .Columns.Add("メモリマップ2", 100, HorizontalAlignment.Left)
    End With


    ' A counts 4 KB units so it can build the ROM offset label, and C is the byte offset where the
    ' current block starts. Both must start at zero so block 0 begins at offset 0.
    ReDim ArDataTmp(7)
    A = 0
    C = 0

    ProgressBar1.Value = 0
    ProgressBar1.Minimum = 0
    ' PerformStep is called once per scanned byte, so the maximum is the image length.
    ProgressBar1.Maximum = Form1.ArDataPCE.Length
    Label_コメント.Text = "解析中・・・"
    Application.DoEvents()
    'シンプル？
    If Me.RB_ASC_8K.Checked Then

      ' Runs once per 8 KB block. The image length is a multiple of 16384 whenever Button1 is
      ' enabled, so the division gives a whole block count.
      For I = 0 To (Form1.ArDataPCE.Length) / 1024 / 8 - 1
        strメモリマップ１ = ""
        strメモリマップ２ = ""
        ' A is in 4 KB units, and an 8 KB block spans two of them. For the fourth block A = 6,
        ' giving "$06000-07FFF".
        strROM_ADD = "$" & Hex(A).PadLeft(2, "0") & "000-" & Hex(A + 1).PadLeft(2, "0") & "FFF"
        A = A + 2
        ReDim ArDataTmp(7)
        ' Stops two bytes before the end of the block, so J + 2, the operand's high byte, stays
        ' inside the current block.
        For J = C To C + (1024 * 8) - 3
          ' These are the Z80 absolute jump and call opcodes (JP nn, CALL nn and their conditional
          ' forms). Each is followed by a little-endian 16-bit target, so J + 2 is the high byte
          ' of the target address.
          If (Form1.ArDataPCE(J) = &HC2 OrElse Form1.ArDataPCE(J) = &HC3 OrElse Form1.ArDataPCE(J) = &HC4 OrElse Form1.ArDataPCE(J) = &HCA OrElse Form1.ArDataPCE(J) = &HCC OrElse Form1.ArDataPCE(J) = &HCD OrElse Form1.ArDataPCE(J) = &HD2 OrElse Form1.ArDataPCE(J) = &HD4 OrElse Form1.ArDataPCE(J) = &HDA OrElse Form1.ArDataPCE(J) = &HDC OrElse Form1.ArDataPCE(J) = &HE2 OrElse Form1.ArDataPCE(J) = &HE4 OrElse Form1.ArDataPCE(J) = &HEA OrElse Form1.ArDataPCE(J) = &HEC OrElse Form1.ArDataPCE(J) = &HF2 OrElse Form1.ArDataPCE(J) = &HF4 OrElse Form1.ArDataPCE(J) = &HFA OrElse Form1.ArDataPCE(J) = &HFC) Then
            ' Each bucket covers 0x20 high-byte values, which is one 8 KB page of the 64 KB
            ' address space. For example, a target of $8123 has high byte $81 and lands in bucket
            ' 4.
            If Form1.ArDataPCE(J + 2) >= &H0 AndAlso Form1.ArDataPCE(J + 2) <= &H1F Then
              ArDataTmp(0) = ArDataTmp(0) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &H20 AndAlso Form1.ArDataPCE(J + 2) <= &H3F Then
              ArDataTmp(1) = ArDataTmp(1) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &H40 AndAlso Form1.ArDataPCE(J + 2) <= &H5F Then
              ArDataTmp(2) = ArDataTmp(2) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &H60 AndAlso Form1.ArDataPCE(J + 2) <= &H7F Then
              ArDataTmp(3) = ArDataTmp(3) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &H80 AndAlso Form1.ArDataPCE(J + 2) <= &H9F Then
              ArDataTmp(4) = ArDataTmp(4) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &HA0 AndAlso Form1.ArDataPCE(J + 2) <= &HBF Then
              ArDataTmp(5) = ArDataTmp(5) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &HC0 AndAlso Form1.ArDataPCE(J + 2) <= &HDF Then
              ArDataTmp(6) = ArDataTmp(6) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &HE0 AndAlso Form1.ArDataPCE(J + 2) <= &HFF Then
              ArDataTmp(7) = ArDataTmp(7) + 1
            End If
          End If
          ProgressBar1.Step = 1
          ProgressBar1.PerformStep()
        Next J
        ' Moves C to the first byte of the next block. J itself never runs into the next block.
        C = C + 1024 * 8
        Select Case True
          Case True
            '最大回数を求める
            intCntMax = ArDataTmp(0) : intIDXMax = 0
            For B = 1 To 7
              If ArDataTmp(B) > intCntMax Then intCntMax = ArDataTmp(B) : intIDXMax = B
            Next
            '二番目のカウント
            For B = 0 To 7
              ' Seeds the runner-up with the first bucket whose count is below the maximum. If
              ' every bucket is equal, as in a block with no jumps at all, nothing is found and
              ' intIDXMin keeps whatever it held before.
              If ArDataTmp(B) < intCntMax Then intCntMin = ArDataTmp(B) : intIDXMin = B : Exit For
            Next
            For B = 0 To 7
              ' Raises the runner-up to the largest count that differs from the maximum. For
              ' counts {3,0,9,1,…}, the seed is bucket 0 (3) and stays there, since 1 and 0 are
              ' smaller.
              If ArDataTmp(B) <> intCntMax AndAlso ArDataTmp(B) > intCntMin Then intCntMin = ArDataTmp(B) : intIDXMin = B
            Next
        End Select

        ' Only buckets 2 to 5 ($4000–$BFFF) produce an address. Pages below $4000 or at $C000 and
        ' above are shown as "?".
        If intIDXMax = 0 Then
          strメモリマップ１ = "?"
        ElseIf intIDXMax = 1 Then
          strメモリマップ１ = "?"
        ElseIf intIDXMax = 2 Then
          strメモリマップ１ = "$4000-5FFF"
        ElseIf intIDXMax = 3 Then
          strメモリマップ１ = "$6000-7FFF"
        ElseIf intIDXMax = 4 Then
          strメモリマップ１ = "$8000-9FFF"
        ElseIf intIDXMax = 5 Then
          strメモリマップ１ = "$A000-BFFF"
        ElseIf intIDXMax = 6 Then
          strメモリマップ１ = "?"
        ElseIf intIDXMax = 7 Then
          strメモリマップ１ = "?"
        End If

        If intIDXMin = 0 Then
          strメモリマップ２ = "?"
        ElseIf intIDXMin = 1 Then
          strメモリマップ２ = "?"
        ElseIf intIDXMin = 2 Then
          strメモリマップ２ = "$4000-5FFF"
        ElseIf intIDXMin = 3 Then
          strメモリマップ２ = "$6000-7FFF"
        ElseIf intIDXMin = 4 Then
          strメモリマップ２ = "$8000-9FFF"
        ElseIf intIDXMin = 5 Then
          strメモリマップ２ = "$A000-BFFF"
        ElseIf intIDXMin = 6 Then
          strメモリマップ２ = "?"
        ElseIf intIDXMin = 7 Then
          strメモリマップ２ = "?"
        End If
        ' One row per block: ROM offset range, the most-referenced page and the runner-up page.
        ArStr = {strROM_ADD, strメモリマップ１, strメモリマップ２}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))

      Next I

      'ASCII 16k
    Else

      ' The 16 KB variant of the loop above, one row per 16 KB block.
      For I = 0 To (Form1.ArDataPCE.Length) / 1024 / 16 - 1
        strメモリマップ１ = ""
        strメモリマップ２ = ""
        ' A 16 KB block spans four 4 KB units. The second block gives "$04000-07FFF".
        strROM_ADD = "$" & Hex(A).PadLeft(2, "0") & "000-" & Hex(A + 3).PadLeft(2, "0") & "FFF"
        A = A + 4
        ' Only four buckets are needed, because each now covers a 16 KB page.
        ReDim ArDataTmp(3)
        ' Scans up to two bytes before the block end, so the operand's high byte never comes from
        ' the next block.
        For J = C To C + (1024 * 16) - 3
          If (Form1.ArDataPCE(J) = &HC2 OrElse Form1.ArDataPCE(J) = &HC3 OrElse Form1.ArDataPCE(J) = &HC4 OrElse Form1.ArDataPCE(J) = &HCA OrElse Form1.ArDataPCE(J) = &HCC OrElse Form1.ArDataPCE(J) = &HCD OrElse Form1.ArDataPCE(J) = &HD2 OrElse Form1.ArDataPCE(J) = &HD4 OrElse Form1.ArDataPCE(J) = &HDA OrElse Form1.ArDataPCE(J) = &HDC OrElse Form1.ArDataPCE(J) = &HE2 OrElse Form1.ArDataPCE(J) = &HE4 OrElse Form1.ArDataPCE(J) = &HEA OrElse Form1.ArDataPCE(J) = &HEC OrElse Form1.ArDataPCE(J) = &HF2 OrElse Form1.ArDataPCE(J) = &HF4 OrElse Form1.ArDataPCE(J) = &HFA OrElse Form1.ArDataPCE(J) = &HFC) Then
            ' Buckets are 0x40 high-byte values wide. A target of $9A00 (high byte $9A) counts in
            ' bucket 2.
            If Form1.ArDataPCE(J + 2) >= &H0 AndAlso Form1.ArDataPCE(J + 2) <= &H3F Then
              ArDataTmp(0) = ArDataTmp(0) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &H40 AndAlso Form1.ArDataPCE(J + 2) <= &H7F Then
              ArDataTmp(1) = ArDataTmp(1) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &H80 AndAlso Form1.ArDataPCE(J + 2) <= &HBF Then
              ArDataTmp(2) = ArDataTmp(2) + 1
            ElseIf Form1.ArDataPCE(J + 2) >= &HC0 AndAlso Form1.ArDataPCE(J + 2) <= &HFF Then
              ArDataTmp(3) = ArDataTmp(3) + 1
            End If
          End If
          ProgressBar1.Step = 1
          ProgressBar1.PerformStep()
        Next J
        C = C + 1024 * 16
        Select Case True
          Case True
            '最大回数を求める
            intCntMax = ArDataTmp(0) : intIDXMax = 0
            For B = 1 To 3
              If ArDataTmp(B) > intCntMax Then intCntMax = ArDataTmp(B) : intIDXMax = B
            Next
            '二番目のカウント
            For B = 0 To 3
              If ArDataTmp(B) < intCntMax Then intCntMin = ArDataTmp(B) : intIDXMin = B : Exit For
            Next
            For B = 0 To 3
              If ArDataTmp(B) <> intCntMax AndAlso ArDataTmp(B) > intCntMin Then intCntMin = ArDataTmp(B) : intIDXMin = B
            Next
        End Select

        ' Only the two middle pages, $4000–$7FFF and $8000–$BFFF, produce an address. The outer
        ' ones show "?".
        If intIDXMax = 0 Then
          strメモリマップ１ = "?"
        ElseIf intIDXMax = 1 Then
          strメモリマップ１ = "$4000-7FFF"
        ElseIf intIDXMax = 2 Then
          strメモリマップ１ = "$8000-BFFF"
        ElseIf intIDXMax = 3 Then
          strメモリマップ１ = "?"
        End If

        If intIDXMin = 0 Then
          strメモリマップ２ = "?"
        ElseIf intIDXMin = 1 Then
          strメモリマップ２ = "$4000-7FFF"
        ElseIf intIDXMin = 2 Then
          strメモリマップ２ = "$8000-BFFF"
        ElseIf intIDXMin = 3 Then
          strメモリマップ２ = "?"
        End If
        ArStr = {strROM_ADD, strメモリマップ１, strメモリマップ２}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))

      Next I
    End If
    Label_コメント.Text = ""
    ProgressBar1.Value = 0
  End Sub

  ''' <summary>
  ''' Finds which ROM bank numbers the program writes to each switch address of the selected mapper.
  ''' It looks for "LD (nn),A" stores whose target is a bank register, then works out the value of A
  ''' from the bytes just before. Each page/bank pair with a non-zero count becomes a row of page,
  ''' ROM range and count.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

    Dim B As Integer
    Dim bolRet As Boolean : bolRet = False
    Dim Z80addr, ROMAddr, 回数 As String
    Dim ArStr() As String

    ListView_メモリマップ.Items.Clear()

    Z80addr = ""
    ROMAddr = ""
    回数 = ""

    'アスキー8k対策
    If RB_ASC_8K.Checked OrElse RB_KONAMI_8K.Checked OrElse RB_KONAMI_SCC_8K.Checked Then
      ' B is the number of banks: the image length divided by the mapper's bank size. For example,
      ' 128 KB gives 16 banks at 8 KB and 8 banks at 16 KB. If no radio button is checked, B stays
      ' 0 and no branch below runs.
      B = CInt((Form1.ArDataPCE.Length) / 1024 / 8)
    ElseIf RB_ASC_16K.Checked Then
      B = CInt((Form1.ArDataPCE.Length) / 1024 / 16)
    End If

    ' One counter per bank number for each switchable page. Which page each array stands for
    ' depends on the mapper branch.
    Dim ConAddr(B - 1) As Integer
    Dim A2Addr(B - 1) As Integer
    Dim FEAddr(B - 1) As Integer
    Dim MA8000H(B - 1) As Integer


    ReDim ConAddr(B - 1)
    ReDim A2Addr(B - 1)
    ReDim FEAddr(B - 1)
    ReDim MA8000H(B - 1)

    Dim i, j As Integer

    ' In ASCII 8K mode, each of the four 8 KB pages from $4000 to $BFFF has its own range of
    ' register addresses.
    If (Me.RB_ASC_8K.Checked = True) Then '<--------------アスキーの場合

      ' With four banks or fewer (32 KB or less), the image fits without switching, so no scan is
      ' done.
      If B <= 4 Then
        Z80addr = "なし"
        ArStr = {Z80addr}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        Exit Sub
      End If

      'BITTEST
      For j = 5 To Form1.ArDataPCE.Length - 3

        ' 0x32 is the Z80 "LD (nn),A" opcode, with the address low byte at j+1 and high byte at
        ' j+2. The loop starts at 5 so j-5 is valid and ends at Length-3 so j+2 is valid. This
        ' test accepts any store into $6000–$60FF, or exactly $6400, $67F8 or $67FF, and credits
        ' the page at $4000–$5FFF.
        If Form1.ArDataPCE(j) = &H32 Then
          If (Form1.ArDataPCE(j + 1) >= &H0 AndAlso Form1.ArDataPCE(j + 1) <= &HFF AndAlso Form1.ArDataPCE(j + 2) = &H60) _
          OrElse (Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H64) _
          OrElse (Form1.ArDataPCE(j + 1) = &HF8 AndAlso Form1.ArDataPCE(j + 2) = &H67) OrElse (Form1.ArDataPCE(j + 1) = &HFF AndAlso Form1.ArDataPCE(j + 2) = &H67) Then

            ' The bank value is taken from the first pattern that matches. First is "LD A,n" right
            ' before the store (3E n 32). Next is "LD A,n" followed by another store, then this
            ' one (3E n 32 lo hi 32). Last is "XOR A" (0xAF), which makes A zero and counts bank
            ' 0. The value is masked with 0x7F and ignored if it is not below B, which keeps the
            ' index inside the array.
            If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
              ConAddr(Form1.ArDataPCE(j - 1) And &H7F) = ConAddr(Form1.ArDataPCE(j - 1) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
              ConAddr(Form1.ArDataPCE(j - 4) And &H7F) = ConAddr(Form1.ArDataPCE(j - 4) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
              ConAddr(0) = ConAddr(0) + 1
            End If

          End If
        End If

        ' Stores to $68xx, $6A00, $6FF8 or $6FFF select the bank at $6000–$7FFF.
        If Form1.ArDataPCE(j) = &H32 Then
          If (Form1.ArDataPCE(j + 1) >= &H0 AndAlso Form1.ArDataPCE(j + 1) <= &HFF AndAlso Form1.ArDataPCE(j + 2) = &H68) _
          OrElse (Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H6A) _
          OrElse (Form1.ArDataPCE(j + 1) = &HF8 AndAlso Form1.ArDataPCE(j + 2) = &H6F) OrElse (Form1.ArDataPCE(j + 1) = &HFF AndAlso Form1.ArDataPCE(j + 2) = &H6F) Then

            If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
              A2Addr(Form1.ArDataPCE(j - 1) And &H7F) = A2Addr(Form1.ArDataPCE(j - 1) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
              A2Addr(Form1.ArDataPCE(j - 4) And &H7F) = A2Addr(Form1.ArDataPCE(j - 4) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
              A2Addr(0) = A2Addr(0) + 1
            End If

          End If
        End If

        ' Stores to $70xx, $7400, $77F8 or $77FF select the bank at $8000–$9FFF.
        If Form1.ArDataPCE(j) = &H32 Then
          If (Form1.ArDataPCE(j + 1) >= &H0 AndAlso Form1.ArDataPCE(j + 1) <= &HFF AndAlso Form1.ArDataPCE(j + 2) = &H70) _
          OrElse (Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H74) _
          OrElse (Form1.ArDataPCE(j + 1) = &HF8 AndAlso Form1.ArDataPCE(j + 2) = &H77) OrElse (Form1.ArDataPCE(j + 1) = &HFF AndAlso Form1.ArDataPCE(j + 2) = &H77) Then

            If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
              FEAddr(Form1.ArDataPCE(j - 1) And &H7F) = FEAddr(Form1.ArDataPCE(j - 1) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
              FEAddr(Form1.ArDataPCE(j - 4) And &H7F) = FEAddr(Form1.ArDataPCE(j - 4) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
              FEAddr(0) = FEAddr(0) + 1
            End If

          End If
        End If

        ' Stores to $78xx, $7A00, $7FF8 or $7FFF select the bank at $A000–$BFFF.
        If Form1.ArDataPCE(j) = &H32 Then
          If (Form1.ArDataPCE(j + 1) >= &H0 AndAlso Form1.ArDataPCE(j + 1) <= &HFF AndAlso Form1.ArDataPCE(j + 2) = &H78) _
          OrElse (Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H7A) _
          OrElse (Form1.ArDataPCE(j + 1) = &HF8 AndAlso Form1.ArDataPCE(j + 2) = &H7F) OrElse (Form1.ArDataPCE(j + 1) = &HFF AndAlso Form1.ArDataPCE(j + 2) = &H7F) Then

            If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
              MA8000H(Form1.ArDataPCE(j - 1) And &H7F) = MA8000H(Form1.ArDataPCE(j - 1) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
              MA8000H(Form1.ArDataPCE(j - 4) And &H7F) = MA8000H(Form1.ArDataPCE(j - 4) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
              MA8000H(0) = MA8000H(0) + 1
            End If

          End If
        End If

      Next j

      ' Rows are grouped by page, $4000 first, and within a page ordered by bank number. Banks
      ' never written do not appear.
      For i = 0 To B - 1

        If ConAddr(i) <> 0 Then
          bolRet = True
          Z80addr = "4000-5FFF"
          ' An 8 KB bank i starts at 4 KB unit 2i. For bank 5, this gives "[05] $0A000-0BFFF".
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = ConAddr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      For i = 0 To B - 1

        If A2Addr(i) <> 0 Then
          bolRet = True
          Z80addr = "6000-7FFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = A2Addr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      For i = 0 To B - 1

        If FEAddr(i) <> 0 Then
          bolRet = True
          Z80addr = "8000-9FFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = FEAddr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      For i = 0 To B - 1

        If MA8000H(i) <> 0 Then
          bolRet = True
          Z80addr = "A000-BFFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = MA8000H(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i
      ' If not one counted store was found in any page, a single "なし" row is shown instead.
      If bolRet = False Then
        ArStr = {"なし"}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        Exit Sub
      End If
    ElseIf RB_ASC_16K.Checked = True Then
      'アスキー16ｋ対策
      If B <= 2 Then
        ' Two banks or fewer (32 KB or less) need no switching in 16 KB mode, so nothing is
        ' scanned.
        Z80addr = "なし"
        ArStr = {Z80addr}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        Exit Sub
      End If

      'BITTEST
      For j = 5 To Form1.ArDataPCE.Length - 3

        ' ASCII 16K uses two 16 KB pages. Writes in the $60xx/$64xx/$67xx group go to the
        ' $4000–$7FFF counter. The $70xx/$74xx/$77xx group below goes to the $8000–$BFFF counter.
        If Form1.ArDataPCE(j) = &H32 Then
          If (Form1.ArDataPCE(j + 1) >= &H0 AndAlso Form1.ArDataPCE(j + 1) <= &HFF AndAlso Form1.ArDataPCE(j + 2) = &H60) _
          OrElse (Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H64) _
          OrElse (Form1.ArDataPCE(j + 1) = &HF8 AndAlso Form1.ArDataPCE(j + 2) = &H67) OrElse (Form1.ArDataPCE(j + 1) = &HFF AndAlso Form1.ArDataPCE(j + 2) = &H67) Then

            If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
              ConAddr(Form1.ArDataPCE(j - 1) And &H7F) = ConAddr(Form1.ArDataPCE(j - 1) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
              ConAddr(Form1.ArDataPCE(j - 4) And &H7F) = ConAddr(Form1.ArDataPCE(j - 4) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
              ConAddr(0) = ConAddr(0) + 1
            End If

          End If
        End If

        If Form1.ArDataPCE(j) = &H32 Then
          If (Form1.ArDataPCE(j + 1) >= &H0 AndAlso Form1.ArDataPCE(j + 1) <= &HFF AndAlso Form1.ArDataPCE(j + 2) = &H70) _
          OrElse (Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H74) _
          OrElse (Form1.ArDataPCE(j + 1) = &HF8 AndAlso Form1.ArDataPCE(j + 2) = &H77) OrElse (Form1.ArDataPCE(j + 1) = &HFF AndAlso Form1.ArDataPCE(j + 2) = &H77) Then

            If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
              FEAddr(Form1.ArDataPCE(j - 1) And &H7F) = FEAddr(Form1.ArDataPCE(j - 1) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
              FEAddr(Form1.ArDataPCE(j - 4) And &H7F) = FEAddr(Form1.ArDataPCE(j - 4) And &H7F) + 1
            ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
              FEAddr(0) = FEAddr(0) + 1
            End If

          End If
        End If
      Next j

      For i = 0 To B - 1
        If ConAddr(i) <> 0 Then
          bolRet = True
          Z80addr = "4000-7FFF"
          ' A 16 KB bank i starts at 4 KB unit 4i. Bank 3 gives "[03] $0C000-0FFFF".
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 4).PadLeft(2, "0") & "000-" & Hex(i * 4 + 3).PadLeft(2, "0") & "FFF"
          回数 = ConAddr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If
      Next

      For i = 0 To B - 1

        If FEAddr(i) <> 0 Then
          bolRet = True
          Z80addr = "8000-BFFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 4).PadLeft(2, "0") & "000-" & Hex(i * 4 + 3).PadLeft(2, "0") & "FFF"
          回数 = FEAddr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      If bolRet = False Then
        ArStr = {"なし"}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        Exit Sub
      End If


    ElseIf RB_KONAMI_8K.Checked Then
      'KONAMI 8K

      If B <= 4 Then
        Z80addr = "なし"
        ArStr = {Z80addr}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        Exit Sub
      End If

      'BITTEST
      For j = 5 To Form1.ArDataPCE.Length - 3

        ' In Konami 8K mode, only exact stores to $6000, $8000 or $A000 count. These switch the
        ' pages at $6000, $8000 and $A000 respectively. The ElseIf chain credits each store to one
        ' array only.
        If Form1.ArDataPCE(j) = &H32 AndAlso Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H60 Then
          'MEMORY の設定
          If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
            ConAddr(Form1.ArDataPCE(j - 1) And &H7F) = ConAddr(Form1.ArDataPCE(j - 1) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
            ConAddr(Form1.ArDataPCE(j - 4) And &H7F) = ConAddr(Form1.ArDataPCE(j - 4) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
            ConAddr(0) = ConAddr(0) + 1
          End If
        ElseIf Form1.ArDataPCE(j) = &H32 AndAlso Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H80 Then
          'MEMORY の設定
          If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
            A2Addr(Form1.ArDataPCE(j - 1) And &H7F) = A2Addr(Form1.ArDataPCE(j - 1) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
            A2Addr(Form1.ArDataPCE(j - 4) And &H7F) = A2Addr(Form1.ArDataPCE(j - 4) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
            A2Addr(0) = A2Addr(0) + 1
          End If

        ElseIf Form1.ArDataPCE(j) = &H32 AndAlso Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &HA0 Then
          'MEMORY の設定
          If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
            FEAddr(Form1.ArDataPCE(j - 1) And &H7F) = FEAddr(Form1.ArDataPCE(j - 1) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
            FEAddr(Form1.ArDataPCE(j - 4) And &H7F) = FEAddr(Form1.ArDataPCE(j - 4) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
            FEAddr(0) = FEAddr(0) + 1
          End If
        End If

      Next j

      ' ConAddr here holds the $6000 page and A2Addr the $8000 page, unlike in the ASCII branches,
      ' so the labels differ from theirs.
      For i = 0 To B - 1

        If ConAddr(i) <> 0 Then
          bolRet = True
          Z80addr = "6000-7FFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = ConAddr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      For i = 0 To B - 1

        If A2Addr(i) <> 0 Then
          bolRet = True
          Z80addr = "8000-9FFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = A2Addr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      For i = 0 To B - 1

        If FEAddr(i) <> 0 Then
          bolRet = True
          Z80addr = "A000-BFFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = FEAddr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      If bolRet = False Then
        ArStr = {"なし"}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        Exit Sub
      End If


    ElseIf RB_KONAMI_SCC_8K.Checked Then
      'KONAMI SCC 8K

      If B <= 4 Then
        Z80addr = "なし"
        ArStr = {Z80addr}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        Exit Sub
      End If

      'BITTEST
      For j = 5 To Form1.ArDataPCE.Length - 3

        ' In Konami SCC mode, exact stores to $5000, $7000, $9000 and $B000 switch the four 8 KB
        ' pages from $4000 to $BFFF, in that order. The bank value comes from the same three byte
        ' patterns.
        If Form1.ArDataPCE(j) = &H32 AndAlso Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H50 Then
          'MEMORY の設定
          If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
            ConAddr(Form1.ArDataPCE(j - 1) And &H7F) = ConAddr(Form1.ArDataPCE(j - 1) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
            ConAddr(Form1.ArDataPCE(j - 4) And &H7F) = ConAddr(Form1.ArDataPCE(j - 4) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
            ConAddr(0) = ConAddr(0) + 1
          End If
        ElseIf Form1.ArDataPCE(j) = &H32 AndAlso Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H70 Then
          'MEMORY の設定
          If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
            A2Addr(Form1.ArDataPCE(j - 1) And &H7F) = A2Addr(Form1.ArDataPCE(j - 1) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
            A2Addr(Form1.ArDataPCE(j - 4) And &H7F) = A2Addr(Form1.ArDataPCE(j - 4) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
            A2Addr(0) = A2Addr(0) + 1
          End If
        ElseIf Form1.ArDataPCE(j) = &H32 AndAlso Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &H90 Then
          'MEMORY の設定
          If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
            FEAddr(Form1.ArDataPCE(j - 1) And &H7F) = FEAddr(Form1.ArDataPCE(j - 1) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
            FEAddr(Form1.ArDataPCE(j - 4) And &H7F) = FEAddr(Form1.ArDataPCE(j - 4) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
            FEAddr(0) = FEAddr(0) + 1
          End If
        ElseIf Form1.ArDataPCE(j) = &H32 AndAlso Form1.ArDataPCE(j + 1) = &H0 AndAlso Form1.ArDataPCE(j + 2) = &HB0 Then
          'MEMORY の設定
          If Form1.ArDataPCE(j - 2) = &H3E AndAlso (Form1.ArDataPCE(j - 1) And &H7F) <= B - 1 Then
            MA8000H(Form1.ArDataPCE(j - 1) And &H7F) = MA8000H(Form1.ArDataPCE(j - 1) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 5) = &H3E AndAlso Form1.ArDataPCE(j - 3) = &H32 AndAlso (Form1.ArDataPCE(j - 4) And &H7F) <= B - 1 Then
            MA8000H(Form1.ArDataPCE(j - 4) And &H7F) = MA8000H(Form1.ArDataPCE(j - 4) And &H7F) + 1
          ElseIf Form1.ArDataPCE(j - 1) = &HAF Then
            MA8000H(0) = MA8000H(0) + 1
          End If
        End If

      Next j

      ' Rows use the same 8 KB bank-to-offset label as the other 8 KB modes. For bank 2, this
      ' gives "[02] $04000-05FFF".
      For i = 0 To B - 1

        If ConAddr(i) <> 0 Then
          bolRet = True
          Z80addr = "4000-5FFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = ConAddr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      For i = 0 To B - 1

        If A2Addr(i) <> 0 Then
          bolRet = True
          Z80addr = "6000-7FFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = A2Addr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      For i = 0 To B - 1

        If FEAddr(i) <> 0 Then
          bolRet = True
          Z80addr = "8000-9FFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = FEAddr(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      For i = 0 To B - 1

        If MA8000H(i) <> 0 Then
          bolRet = True
          Z80addr = "A000-BFFF"
          ROMAddr = "[" & Hex(i).PadLeft(2, "0") & "] $" & Hex(i * 2).PadLeft(2, "0") & "000-" & Hex(i * 2 + 1).PadLeft(2, "0") & "FFF"
          回数 = MA8000H(i)
          ArStr = {Z80addr, ROMAddr, 回数}
          Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
        End If

      Next i

      ' Being the last branch, it needs no Exit Sub after adding the "なし" row.
      If bolRet = False Then
        ArStr = {"なし"}
        Me.ListView_メモリマップ.Items.Add(New ListViewItem(ArStr))
      End If

    End If

  End Sub

End Class
