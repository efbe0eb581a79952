Imports System.IO

''' <summary>Drives the program's own default instances, as the program does.</summary>
Public Module Part009

    ''' <summary>Set by a test that changes the listings, so the next Loaded() lists them again.</summary>
    Public Dirty As Boolean = True

    Public Function Main() As Global.WindowsApplication1.Form1
        Dim f = UI.NoProgress(Global.WindowsApplication1.My.MyProject.Forms.Form1)
        f.Show()
        Return f
    End Function

    ''' <summary>Form1 with mmc3.nes (mapper 4) dropped on it and listed into lists 1-4.</summary>
    Public Function Loaded() As Global.WindowsApplication1.Form1
        Dim f = Main()
        If Dirty Then
            UI.Drop(f, Nes("mmc3.nes", 4, Prg()))
            f.Button_アセンブラ表示.PerformClick()
            Dirty = False
        End If
        Return f
    End Function

    ''' <summary>Writes hex bytes ("A9 80 8D 00 20") into an image at an offset.</summary>
    Public Sub Put(image As Byte(), offset As Integer, hexBytes As String)
        For Each b In hexBytes.Split(" "c)
            image(offset) = Convert.ToByte(b, 16)
            offset += 1
        Next
    End Sub

    ''' <summary>32 KB of PRG seen at $8000-$FFFF: RESET $E000 (STA $2000, JSR $C000, STA $8000),
    ''' the subroutine $C000, RTI at NMI $8000 and IRQ $A000; the rest $AD (LDA $ADAD).</summary>
    Public Function Prg() As Byte()
        Dim p(&H7FFF) As Byte
        For i = 0 To p.Length - 1 : p(i) = &HAD : Next
        Put(p, &H6000, "78 D8 A2 FF 9A A9 80 8D 00 20 20 00 C0 8D 00 80 4C 10 E0")
        Put(p, &H4000, "18 69 7F F0 02 A0 01 60")
        Put(p, &H0, "40")
        Put(p, &H2000, "40")
        Put(p, &H7FFA, "00 80 00 E0 00 A0")
        Return p
    End Function

    ''' <summary>An iNES file in the temp folder: header, PRG, then chr8k 8 KB blocks of CHR,
    ''' whose last four bytes are set so the image (PRG+CHR) has the CRC-32 crc when one is given.</summary>
    Public Function Nes(name As String, mapper As Integer, prgImage As Byte(), Optional chr8k As Integer = 1, Optional crc As UInteger = 0) As String
        Dim head As Byte() = {&H4E, &H45, &H53, &H1A, CByte(prgImage.Length \ &H4000), CByte(chr8k),
                              CByte((mapper And &HF) << 4), CByte(mapper And &HF0), 0, 0, 0, 0, 0, 0, 0, 0}
        Dim image = prgImage.Concat(New Byte(chr8k * &H2000 - 1) {}).ToArray()
        If crc <> 0 Then ForceCrc(image, crc)
        Return Save(name, head.Concat(image).ToArray())
    End Function

    Public Function Save(name As String, bytes As Byte()) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "part009", name)
        Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        File.WriteAllBytes(path, bytes)
        Return path
    End Function

    ''' <summary>Sets the last four bytes of data so that its CRC-32 is crc: the table indexes that
    ''' give crc are found backwards from it, then the bytes that select them forwards.</summary>
    Private Sub ForceCrc(data As Byte(), crc As UInteger)
        Dim t(255) As UInteger
        For i As UInteger = 0 To 255
            Dim c = i
            For k = 1 To 8 : c = If((c And 1UI) <> 0, &HEDB88320UI Xor (c >> 1), c >> 1) : Next
            t(CInt(i)) = c
        Next
        Dim reg = &HFFFFFFFFUI
        For i = 0 To data.Length - 5 : reg = (reg >> 8) Xor t(CInt((reg Xor data(i)) And &HFFUI)) : Next
        Dim want = crc Xor &HFFFFFFFFUI
        Dim idx(3) As Integer
        For k = 3 To 0 Step -1
            idx(k) = Array.FindIndex(t, Function(v) (v >> 24) = (want >> 24))
            want = (want Xor t(idx(k))) << 8
        Next
        For k = 0 To 3
            data(data.Length - 4 + k) = CByte((reg Xor CUInt(idx(k))) And &HFFUI)
            reg = (reg >> 8) Xor t(idx(k))
        Next
    End Sub

    ''' <summary>Shows a list's tab and selects the row of an address, as a click does.</summary>
    Public Function Pick(f As Global.WindowsApplication1.Form1, tab As Integer, address As String) As ListView
        f.TabControl1.SelectedIndex = tab
        Dim list = f.リスト(tab)
        list.FindItemWithText(address, False, 0, False).Selected = True
        UI.Raise(list, "Click", EventArgs.Empty)
        Return list
    End Function

    ''' <summary>Like UI.WithModal, but hands answer the newest modal window, so a dialog opened
    ''' from another dialog is answered first.</summary>
    Public Sub Newest(act As Action, answer As Action(Of Form))
        UI.WithModal(act, Sub(f) answer(Application.OpenForms.Cast(Of Form).Last(Function(o) o.Modal AndAlso o.Visible)))
    End Sub

    ''' <summary>Answers Yes (a window that only informs just closes).</summary>
    Public Sub Yes(f As Form)
        UI.Answer(f, DialogResult.Yes)
    End Sub

End Module
