Imports System.IO

''' <summary>Builds the small images the tests load: zeros (NOP) with code put at chosen offsets.</summary>
Friend Module Rom

    Friend ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "part011")).FullName

    Friend Function Image(size As Integer, ParamArray at() As Object) As Byte()
        ' at: offset, bytes, offset, bytes ...
        Dim data(size - 1) As Byte
        For i = 0 To at.Length - 1 Step 2
            CType(at(i + 1), Byte()).CopyTo(data, CInt(at(i)))
        Next
        Return data
    End Function

    Friend Function Save(data As Byte(), name As String) As String
        Dim file = Path.Combine(Folder, name)
        System.IO.File.WriteAllBytes(file, data)
        Return file
    End Function

    ''' <summary>The main window, shown, with the image dropped on it and listed.</summary>
    Friend Function Listed(file As String) As WindowsApplication1.Form1
        Dim form = UI.NoProgress(WindowsApplication1.My.MyProject.Forms.Form1)
        form.Show()
        UI.Drop(form, file)
        form.Button_アセンブラ表示.PerformClick()
        Return form
    End Function

    Friend Sub Pick(list As ListView, address As String)
        Dim item = list.FindItemWithText(address, False, 0, False)
        item.Selected = True
        list.Select()
    End Sub

    ''' <summary>The test program: one instruction of each addressing mode, listed from 0000.</summary>
    Friend ReadOnly Program As Byte() = {
        &H3E, &H2,              ' 0000 LD A,#$02
        &H32, &HFF, &HFF,       ' 0002 LD ($FFFF),A
        &H3A, &HFE, &HFF,       ' 0005 LD A,($FFFE)
        &HD3, &HBE,             ' 0008 OUT (#$BE),A
        &HDB, &H7E,             ' 000A IN A,(#$7E)
        &HCD, &H30, &H0,        ' 000C CALL $0030
        &HEA, &H30, &H0,        ' 000F JP PE,$0030
        &H18, &H1C,             ' 0012 JR $0030
        &H20, &HFE,             ' 0014 JR NZ,$0014
        &HDD, &H7E, &H80,       ' 0016 LD A,(IX-80)
        &HFD, &H5E, &H5,        ' 0019 LD E,(IY+05)
        &HDD, &HCB, &H80, &H6,  ' 001C RLC (IX-80)
        &HFD, &H36, &HFF, &H12, ' 0020 LD (IY-01),#$12
        &HED, &HB3,             ' 0024 OTIR
        &HED, &H78,             ' 0026 IN A,(C)
        &HED, &H43, &H0, &HC0,  ' 0028 LD ($C000),BC
        &HCB, &H7,              ' 002C RLC A
        &HCB, &H37,             ' 002E undefined: DB, then 002F SCF
        &HC9}                   ' 0030 RET

End Module
