Imports System.IO
Imports System.Text

''' <summary>Builds small .spc dumps in a temp folder and drives Form1 the way the user does.</summary>
Public Module Spc

    Public ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "part003")).FullName

    ' $0200: MOV $F4,#$AA / MOV A,$F4 / CALL $0210 / DBNZ Y,$0208 / CBNE $12+X,$0200 / JMP $0200 /
    ' $0210: SET1 $34.0 / CLR1 $34.0 / TSET1 $00F2 / MOV A,#$12 / MOV $F5,$F4 / RET / NOP /
    ' TCALL0 / OR A,(X) / JMP [$1234+X] / BRA $0228 / BBS $F4.0,$022E / MOV1 C,$00F3.5 /
    ' MOV1 $00F3.5,C / PCALL $FF12 / RETI
    Public ReadOnly Program As Byte() = {&H8F, &HAA, &HF4, &HE4, &HF4, &H3F, &H10, &H2, &HFE, &HFE, &HDE, &H12, &HF3, &H5F, &H0, &H2,
                                         &H2, &H34, &H12, &H34, &HE, &HF2, &H0, &HE8, &H12, &HFA, &HF4, &HF5, &H6F, &H0,
                                         &H1, &H6, &H1F, &H34, &H12, &H2F, &H3, &H3, &HF4, &H6, &HAA, &HF3, &HA0, &HCA, &HF3, &HA0,
                                         &H4F, &H12, &H7F}

    ''' <summary>A dump: header (PC $0200, A $12, X $34, Y $56, PSW $02, SP $EF), 64 KB of memory
    ''' holding Program at $0200, CALL $0210 at $0300, CALL $0200 at $0FFD (the last that fits
    ''' block 0) and CALL's opcode at $FFFE, then the 128 DSP bytes when dsp is set.</summary>
    Public Function Dump(name As String, Optional dsp As Boolean = True) As String
        Dim d(&H10100 + If(dsp, &H100, 0) - 1) As Byte
        Encoding.ASCII.GetBytes("SNES-SPC700 Sound File Data v0.30").CopyTo(d, 0)
        d(&H25) = &H0 : d(&H26) = &H2 : d(&H27) = &H12 : d(&H28) = &H34 : d(&H29) = &H56 : d(&H2A) = &H2 : d(&H2B) = &HEF
        Program.CopyTo(d, &H100 + &H200)
        d(&H100 + &H300) = &H3F : d(&H100 + &H301) = &H10 : d(&H100 + &H302) = &H2
        d(&H100 + &HFFD) = &H3F : d(&H100 + &HFFF) = &H2
        d(&H100 + &HFFFE) = &H3F
        If dsp Then d(&H10100 + &HC) = &H7F : d(&H10100 + &H37) = &H5 : d(&H10100 + &H4C) = &H1
        Return Save(name, d)
    End Function

    Public Function Save(name As String, data As Byte()) As String
        Dim p = Path.Combine(Folder, name)
        File.WriteAllBytes(p, data)
        Return p
    End Function

    Public Function Main() As Global.WindowsApplication1.Form1
        Dim f = UI.NoProgress(Global.WindowsApplication1.My.MyProject.Forms.Form1)
        f.Show()
        Return f
    End Function

    ''' <summary>Set by a test that changes list 1 or the loaded file, so the next Listed starts over.</summary>
    Public Dirty As Boolean = True

    ''' <summary>The main window with the demo dump disassembled into list 1 (a listing takes the
    ''' program some 20 seconds, so tests that only read it share one).</summary>
    Public Function Listed() As Global.WindowsApplication1.Form1
        Dim f = Main()
        f.TabControl1.SelectedIndex = 0
        f.CheckBox_検索毎にクリア.Checked = True
        If Dirty Then
            UI.Drop(f, Dump("demo.spc"))
            f.Button_アセンブラ表示.PerformClick()
            Dirty = False
        End If
        Return f
    End Function

    ''' <summary>Selects a row of the list 1 and raises its Click, which enables the context items.</summary>
    Public Function Pick(f As Global.WindowsApplication1.Form1, address As String) As ListViewItem
        Dim i = f.ListView_リスト1_アセンブラ表示.FindItemWithText(address, False, 0, False)
        i.Selected = True
        UI.Raise(f.ListView_リスト1_アセンブラ表示, "Click", EventArgs.Empty)
        Return i
    End Function

    Public Sub Yes(f As Form)
        UI.Answer(f, DialogResult.Yes)
    End Sub

End Module
