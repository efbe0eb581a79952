Imports WindowsApplication1

''' <summary>Test images built in code, and the steps a user takes to open and list one.</summary>
Friend Module Pce

    Friend ReadOnly Property Main As Form1
        Get
            Return UI.NoProgress(Global.WindowsApplication1.My.MyProject.Forms.Form1)
        End Get
    End Property

    Private Sub Put(b As Byte(), at As Integer, ParamArray bytes As Integer())
        For i = 0 To bytes.Length - 1
            b(at + i) = CByte(bytes(i))
        Next
    End Sub

    ''' <summary>
    ''' 16 KB. Bank 0 (listed at $E000 in list 6) is code with I/O, bank and block-transfer forms and
    ''' the five vectors ($E000); bank 1 (listed from $4000 in lists 1-5) holds one instruction per
    ''' addressing mode, two bank-switch sequences at $4050 and an LDA opcode as its last byte.
    ''' </summary>
    Friend Function Image() As Byte()
        Dim b(&H3FFF) As Byte
        Put(b, 0, &H78, &HA9, &HFF, &H53, &H1, &H73, &H0, &H20, &H10, &H20, &H10, &H0, &H3, &H5, &H8D, &H2, &H4,
            &H8F, &H10, &H3, &H20, &H20, &HE0, &H4C, &H0, &HE0)
        Put(b, &H20, &H93, &HF, &H0, &H8, &HB9, &H0, &H10, &H60, &H20, &HB, &HE0)
        Put(b, &H1FF6, 0, &HE0, 0, &HE0, 0, &HE0, 0, &HE0, 0, &HE0)
        Put(b, &H2000, &HEA, &HA, &HA9, &H12, &H83, &H12, &H34, &H93, &H12, &H0, &H8, &HA3, &H12, &H34, &HB3, &H12, &H2, &H4,
            &HA5, &H34, &HB5, &H34, &HB6, &H34, &HF, &H34, &HFE, &HB2, &H34, &HA1, &H34, &HB1, &H34, &HAD, &H0, &H10,
            &HBD, &H3, &H14, &H99, &H0, &H18, &H6C, &H0, &HE0, &H7C, &H0, &HE0, &HD3, &H0, &H20, &H10, &H20, &H10, &H0,
            &HD0, &HFE, &H80, &H4, &H13, &H0, &H23, &H1, &H43, &H80)
        Put(b, &H2050, &HA9, &H3, &H53, &H4, &HA9, &HFF, &H53, &H8, &H1A, &H53, &H10)
        b(&H3FFF) = &HA9
        Return b
    End Function

    ''' <summary>An image of n banks, each starting with LDA #bank.</summary>
    Friend Function Banks(n As Integer) As Byte()
        Dim b(n * &H2000 - 1) As Byte
        For i = 0 To n - 1
            Put(b, i * &H2000, &HA9, i)
        Next
        Return b
    End Function

    Friend Function Write(name As String, bytes As Byte()) As String
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "part010", name)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        IO.File.WriteAllBytes(path, bytes)
        Return path
    End Function

    ''' <summary>
    ''' Drops the image on the main window and starts the disassembly, as a user does; unless all
    ''' is set, only lists 1 ($4000) and 6 ($E000) are ticked. No message may come up.
    ''' </summary>
    Friend Function Listed(Optional bytes As Byte() = Nothing, Optional all As Boolean = False) As Form1
        Main.Show()
        Dim seen = Modal(Sub()
                             UI.Drop(Main, Write("test.pce", If(bytes, Image())))
                             For Each box In {Main.CkBox_リスト2, Main.CkBox_リスト3, Main.CkBox_リスト4, Main.CkBox_リスト5}
                                 box.Checked = all
                             Next
                             Main.Button_アセンブラ表示.PerformClick()
                         End Sub, Sub(d) UI.Answer(d, DialogResult.OK))
        Xunit.Assert.Empty(seen)
        Return Main
    End Function

    ''' <summary>Rows from the one at address on, as many as count.</summary>
    Friend Function RowsFrom(list As ListView, address As String, count As Integer) As List(Of String)
        Return Rows(list).SkipWhile(Function(r) Not r.StartsWith(address & "|")).Take(count).ToList()
    End Function

    ''' <summary>Shows list 6 (or another tab) and selects the row at address, then clicks it.</summary>
    Friend Function Pick(address As String, Optional tab As Integer = 5) As ListView
        Main.TabControl1.SelectedIndex = tab
        Dim list = Main.リスト(tab)
        list.FindItemWithText(address, False, 0, False).Selected = True
        UI.Raise(list, "Click", EventArgs.Empty)
        Return list
    End Function

    Friend Function Found() As List(Of String)
        Return Rows(Main.ListView_ROMアドレス検索)
    End Function

    ''' <summary>
    ''' UI.WithModal, then disposes the windows it answered: the program leaves them to the
    ''' finalizer, which under Mono can run after the drawing library has closed.
    ''' </summary>
    Friend Function Modal(act As Action, answer As Action(Of Form)) As List(Of String)
        Dim answered As New List(Of Form)
        Dim seen = UI.WithModal(act, Sub(f)
                                         If Not answered.Contains(f) Then answered.Add(f)
                                         answer(f)
                                     End Sub)
        answered.ForEach(Sub(f) f.Dispose())
        Return seen
    End Function

    ''' <summary>
    ''' For a modal window that opens another one: press runs once the first window is up, each
    ''' window it opens in turn gets inner, and then the first window is closed.
    ''' </summary>
    Friend Function Nested(act As Action, press As Action(Of Form), inner As Action(Of Form)) As List(Of String)
        Dim first As Form = Nothing
        Return Modal(act,
            Sub(f)
                If first Is Nothing Then
                    first = f
                    f.BeginInvoke(New Action(Sub()
                                                 press(f)
                                                 f.Close()
                                             End Sub))
                ElseIf f IsNot first Then
                    inner(f)
                End If
            End Sub)
    End Function

End Module
