''' <summary>Drives the program's own default instances, as the program does.</summary>
Public Module Part005

    ''' <summary>Set by a test that changes the listings, so the next Disk() loads them again.</summary>
    Public Dirty As Boolean = True

    Public Function Main() As Global.WindowsApplication1.Form1
        Dim f = Global.WindowsApplication1.My.MyProject.Forms.Form1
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

    Public Function Cells(item As ListViewItem) As String
        Return String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
    End Function

    ''' <summary>The row whose address is the given one, as "address|bytes|mnemonic|operand|note".</summary>
    Public Function Row(list As ListView, address As String) As String
        Dim item = list.FindItemWithText(address, False, 0, False)
        Return If(item Is Nothing, Nothing, Cells(item))
    End Function

    Public Function Rows(list As ListView) As List(Of String)
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) Cells(i)).ToList()
    End Function

    ''' <summary>Selects the row of an address on the shown tab's list, as a click does.</summary>
    Public Function Pick(f As Global.WindowsApplication1.Form1, address As String) As ListView
        Dim list = f.リスト(f.TabControl1.SelectedIndex)
        list.FindItemWithText(address, False, 0, False).Selected = True
        UI.Raise(list, "Click", EventArgs.Empty)
        Return list
    End Function

    Public Function Selected(list As ListView) As String
        Return If(list.SelectedItems.Count = 0, Nothing, list.SelectedItems(0).Text)
    End Function

    ''' <summary>Answers every window with OK (or Yes where asked).</summary>
    Public Sub Yes(f As Form)
        UI.Answer(f, If(f.Controls.OfType(Of Button).Any(Function(b) b.Text = "Yes"), DialogResult.Yes, DialogResult.OK))
    End Sub

End Module
