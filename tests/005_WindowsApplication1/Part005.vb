''' <summary>Drives the program's own default instances, as the program does.</summary>
Public Module Part005

    ''' <summary>Set by a test that changes the listings, so the next Disk() loads them again.</summary>
    Public Dirty As Boolean = True

    Public Function Main() As Global.WindowsApplication1.Form1
        Dim f = UI.NoProgress(Global.WindowsApplication1.My.MyProject.Forms.Form1)
        f.Show()
        Return f
    End Function

    ''' <summary>Form1 with disk.fds and bios.rom dropped on it (loaded once, then kept).</summary>
    Public Function Disk() As Global.WindowsApplication1.Form1
        Dim f = Main()
        If Dirty Then
            UI.Drop(f, Images.Bios("bios.rom"))
            UI.Drop(f, Images.Fds("disk.fds", True))
            Dirty = False
        End If
        f.TabControl1.SelectedIndex = 1
        Return f
    End Function

    ''' <summary>Selects the row of an address on the shown tab's list, as a click does.</summary>
    Public Function Pick(f As Global.WindowsApplication1.Form1, address As String) As ListView
        Dim list = f.リスト(f.TabControl1.SelectedIndex)
        list.FindItemWithText(address, False, 0, False).Selected = True
        UI.Raise(list, "Click", EventArgs.Empty)
        Return list
    End Function

    ''' <summary>Answers every window with OK (or Yes where asked).</summary>
    Public Sub Yes(f As Form)
        UI.Answer(f, If(f.Controls.OfType(Of Button).Any(Function(b) b.Text = "Yes"), DialogResult.Yes, DialogResult.OK))
    End Sub

End Module
