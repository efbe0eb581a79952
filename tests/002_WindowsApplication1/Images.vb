Imports System.Text

''' <summary>Cartridge images built in code: filler, a few lines of 65816 code, an internal header.</summary>
Public Module Images

    ''' <summary>The code at the image's first byte: listed from 00:8000 in LoROM, 40:0000 in HiROM.</summary>
    Public ReadOnly Code As Byte() = {
        &H78, &HC2, &H30, &HA9, &H34, &H12, &HA2, &H0, &H1, &HE2, &H20, &HA9, &H12, &H8D, &H0, &H21,
        &H20, &H18, &H80, &H4C, &H18, &H80, &H80, &HFE, &H8C, &H0, &H21, &HB9, &H0, &H21, &HDD, &H0,
        &H21, &H60, &H80, &HF4}

    ''' <summary>An image of size bytes filled with JML ($5C, four bytes a line), the code at 0, and
    ''' a header at header: mode, 2 Mbit ROM, 8 KB SRAM, checksum and complement that sum to $FF,
    ''' native NMI $8010, emulation RESET $8000 and IRQ $8021.</summary>
    Public Function Image(size As Integer, header As Integer, mode As Byte) As Byte()
        Dim rom(size - 1) As Byte
        For i = 0 To size - 1
            rom(i) = &H5C
        Next
        Code.CopyTo(rom, 0)
        Array.Clear(rom, header, &H40)
        Encoding.ASCII.GetBytes("TEST IMAGE           ").CopyTo(rom, header)
        rom(header + &H15) = mode
        rom(header + &H17) = 8
        rom(header + &H18) = 3
        rom(header + &H1D) = &HFF
        rom(header + &H1E) = &HFF
        rom(header + &H2A) = &H10
        rom(header + &H2B) = &H80
        rom(header + &H3D) = &H80
        rom(header + &H3E) = &H21
        rom(header + &H3F) = &H80
        Return rom
    End Function

    ''' <summary>Writes data to a temporary file and returns its path.</summary>
    Public Function Save(name As String, data As Byte()) As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "part002")
        IO.Directory.CreateDirectory(dir)
        Dim path = IO.Path.Combine(dir, name)
        IO.File.WriteAllBytes(path, data)
        Return path
    End Function

End Module
