<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A new temporary working directory with pvastrumento.tpl in it, for konfigdatei.cfg. FrmMain's
''' konfigdateifehlermeldung is set, so a missing konfigdatei.cfg shows no message. Every modal
''' dialog (Mono's own forms) that opens meanwhile is answered, so that nothing waits: inside
''' Answering by its answers, else it is closed, and Dispose fails the test. Dispose closes the
''' forms' default instances of this thread and returns to the previous directory.
''' </summary>
Friend NotInheritable Class Workdir
    Implements IDisposable

    Private ReadOnly previous As String = Environment.CurrentDirectory
    Public ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly timer As New Timer With {.Interval = 100}
    Private ReadOnly pending As New Queue(Of Action(Of Form))
    Private ReadOnly current As New Dictionary(Of Form, Action(Of Form))
    Private ReadOnly unexpected As New List(Of String)
    Private said As List(Of String) = unexpected
    Private ticks As Integer

    Public Sub New()
        IO.Directory.CreateDirectory(Path)
        Environment.CurrentDirectory = Path
        IO.File.WriteAllText("pvastrumento.tpl", "")
        MyProject.Forms.FrmMain.konfigdateifehlermeldung = True
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
    End Sub

    Public Function NewFile(ByVal name As String) As String
        IO.File.WriteAllText(name, "")
        Return IO.Path.Combine(Path, name)
    End Function

    Public Function NewFolder(ByVal name As String) As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(Path, name)).FullName
    End Function

    ''' <summary>
    ''' Runs the action; the dialogs it opens get the answers in turn, the newest dialog first.
    ''' Returns what each dialog said: a message box its message, any other dialog its title.
    ''' </summary>
    Public Function Answering(ByVal action As Action, ByVal ParamArray answers As Action(Of Form)()) As List(Of String)
        said = New List(Of String)
        Array.ForEach(answers, AddressOf pending.Enqueue)
        ' A common dialog shows the same form each time.
        current.Clear()
        ticks = 0
        action()
        pending.Clear()
        Answering = said
        said = unexpected
    End Function

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If dialog Is Nothing Then Return
        Dim answer As Action(Of Form) = Nothing
        If Not current.TryGetValue(dialog, answer) Then
            Dim message = dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            said.Add(If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog))))
            answer = If(pending.Count > 0, pending.Dequeue(), Sub(f As Form) f.Close())
            current(dialog) = answer
        End If
        ' An answer that leaves its dialog open (its folder tree still filling, say) is given
        ' again on the next tick, for ten seconds at most. It runs after the tick, so that a dialog
        ' it opens is answered too.
        ticks += 1
        If ticks > 100 Then dialog.Close() Else dialog.BeginInvoke(answer, dialog)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
        MyProject.Forms.FrmConfig = Nothing
        MyProject.Forms.FrmMain = Nothing
        Environment.CurrentDirectory = previous
        IO.Directory.Delete(Path, True)
        Assert.Empty(unexpected)
    End Sub

End Class

Friend Module Dialogs

    Public Function Click(ByVal button As String) As Action(Of Form)
        Return Sub(dialog) dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick()
    End Function

    ''' <summary>Types the file's path as its name into an open file dialog and opens it.</summary>
    Public Function OpenFile(ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Click("Open")(dialog)
               End Sub
    End Function

    ''' <summary>Opens a control's context menu as a right-click does, with WM_CONTEXTMENU.</summary>
    Public Sub RightClick(ByVal control As Control)
        Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        wndProc.Invoke(control, {Message.Create(control.Handle, &H7B, control.Handle, New IntPtr(-1))})
    End Sub

End Module
