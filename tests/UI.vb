Imports System.Reflection

' The forms are thread-bound and share their default instances, so no two tests run at once.
<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Drives the forms as a user does: events raised through their own On... methods.</summary>
Public Module UI

    ''' <summary>Raises a control's event, e.g. Raise(list, "ColumnClick", New ColumnClickEventArgs(1)).</summary>
    Public Sub Raise(target As Control, eventName As String, e As EventArgs)
        target.GetType().GetMethod("On" & eventName, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public,
                                   Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>Drops files on a control (DragEnter, then DragDrop).</summary>
    Public Sub Drop(target As Control, ParamArray files As String())
        Dim data As New DataObject(DataFormats.FileDrop, files)
        Raise(target, "DragEnter", New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None))
        Raise(target, "DragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy))
    End Sub

    ''' <summary>Runs act; each modal window it opens (a dialog, a MessageBox) is handed to answer,
    ''' which must close it. Returns each answered window's caption and texts (a MessageBox's message
    ''' first), as "caption:text|text".</summary>
    Public Function WithModal(act As Action, answer As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String)
        Dim answered As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 50}
        ' The answer runs after the tick, so that a window it opens in turn is answered too.
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal AndAlso f.Visible AndAlso answered.Add(f) Then
                                       seen.Add(f.Text & ":" & String.Join("|", Texts(f)))
                                       f.BeginInvoke(Sub()
                                                         Try
                                                             answer(f)
                                                         Catch ex As Exception
                                                             ' A wrong answer fails the test instead of leaving the window open.
                                                             seen.Add("answer failed: " & ex.Message)
                                                             f.DialogResult = DialogResult.Cancel
                                                         End Try
                                                     End Sub)
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function

    ''' <summary>Closes a modal window with the given result, e.g. OK on a MessageBox.</summary>
    Public Sub Answer(f As Form, result As DialogResult)
        f.DialogResult = result
    End Sub

    ''' <summary>Answers Mono's open or save dialog with a full path.</summary>
    Public Sub ChooseFile(f As Form, path As String)
        Dim all = Controls(f)
        Dim name = all.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
        Dim ok = all.OfType(Of Button).First(Function(b) b.Text = "Save" OrElse b.Text = "Open")
        ' Mono's dialog starts on the desktop folder and refuses to leave it if it is missing.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
        name.Text = path
        ok.PerformClick()
    End Sub

    ''' <summary>Hides a window's progress bars and returns the window. Mono repaints a bar at each
    ''' step of a listing, which took most of the tests' time; no test reads a bar.</summary>
    Public Function NoProgress(Of T As Control)(window As T) As T
        For Each bar In Controls(window).OfType(Of ProgressBar)()
            bar.Visible = False
        Next
        Return window
    End Function

    ''' <summary>A list row as its columns joined by "|".</summary>
    Public Function Cells(item As ListViewItem) As String
        Return String.Join("|", item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
    End Function

    ''' <summary>Every row of a list, as Cells gives it.</summary>
    Public Function Rows(list As ListView) As List(Of String)
        Return list.Items.Cast(Of ListViewItem).Select(AddressOf Cells).ToList()
    End Function

    ''' <summary>The row whose first column is address, as Cells gives it, or Nothing.</summary>
    Public Function Row(list As ListView, address As String) As String
        Dim item = list.FindItemWithText(address, False, 0, False)
        Return If(item Is Nothing, Nothing, Cells(item))
    End Function

    ''' <summary>The first column of the first selected row, or Nothing.</summary>
    Public Function Selected(list As ListView) As String
        Return If(list.SelectedItems.Count = 0, Nothing, list.SelectedItems(0).Text)
    End Function

    ''' <summary>True in the child runner that EndsInChild starts.</summary>
    Public ReadOnly Property InChild As Boolean
        Get
            Return Environment.GetEnvironmentVariable("UI_CHILD") = "1"
        End Get
    End Property

    ''' <summary>For a click that ends the whole process (End): runs the test again in a child test
    ''' runner, where InChild is True and the test clicks. True when that runner started the test and
    ''' ended with code 0 before it could finish its run.</summary>
    Public Function EndsInChild(testClass As Type, method As String) As Boolean
        Dim start As New Diagnostics.ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" -method {2}.{3}",
            Environment.GetCommandLineArgs()(0), New Uri(testClass.Assembly.CodeBase).LocalPath, testClass.FullName, method)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("UI_CHILD") = "1"
        Using child = Diagnostics.Process.Start(start)
            Dim output = child.StandardOutput.ReadToEnd()
            Return child.WaitForExit(120000) AndAlso child.ExitCode = 0 AndAlso
                output.Contains("Starting:") AndAlso Not output.Contains("Finished:")
        End Using
    End Function

    Private Function Controls(c As Control) As List(Of Control)
        Dim all As New List(Of Control)
        For Each child As Control In c.Controls
            all.Add(child)
            all.AddRange(Controls(child))
        Next
        Return all
    End Function

    Private Function Texts(f As Form) As List(Of String)
        Dim all As New List(Of String)
        Dim message = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
        If message IsNot Nothing Then all.Add(CStr(message.GetValue(f)))
        all.AddRange(Controls(f).Select(Function(c) c.Text).Where(Function(s) s <> ""))
        Return all
    End Function

End Module
