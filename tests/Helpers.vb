Imports System.Reflection

'One test at a time: they share the window's settings and the display.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'What the tests share: a temporary folder for each test, the window as the program shows it,
'and a hand that answers the modal boxes a job shows.
Friend Module Helpers
    Private ReadOnly home As String = NewFolder()

    'A new empty temporary folder. The first call also moves the settings of the test process into one,
    'away from the user's own, points the update site at a folder that holds nothing and marks the
    'password reminder as shown. Each test class takes its folder from here before anything else.
    Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "JallaVel.Tests", Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        If home Is Nothing Then
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", dir)
            JallaVel.My.Settings.UpdateSite = New Uri(dir).AbsoluteUri & "/"
            JallaVel.My.Settings.firstUse = 1
        End If
        Return dir
    End Function

    'Shows a new MainForm; unless told to keep it, the file that the runner's command line put in the list is removed.
    Function Start(Optional keepCommandLine As Boolean = False) As MainForm
        Dim f As New MainForm()
        f.Show()
        Application.DoEvents()
        If Not keepCommandLine Then f.rimuovi.PerformClick()
        Return f
    End Function

    'Drops files on the window, as a drag and drop from a file manager does.
    Sub Drop(f As MainForm, ParamArray files() As String)
        Dim data As New DataObject(DataFormats.FileDrop, files)
        Dim onDragDrop As MethodInfo = GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance)
        onDragDrop.Invoke(f, {New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
    End Sub

    'Runs a job while a timer answers each modal box it shows, the newest first: clicks its button
    'labelled with one of the answers, or closes it when none is given. Returns the titles of the boxes answered.
    Function Answering(job As Action, ParamArray answers() As String) As List(Of String)
        Dim titles As New List(Of String)
        Using hand As New Timer With {.Interval = 200}
            AddHandler hand.Tick,
                Sub()
                    Dim box As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(o) o.Modal AndAlso o.Visible)
                    If box Is Nothing Then Return
                    titles.Add(box.Text)
                    Dim button As Button = box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) answers.Contains(b.Text.Replace("&", "")) AndAlso b.Enabled)
                    'Posted, so that a box that the click opens is answered by the next tick.
                    box.BeginInvoke(If(button Is Nothing, New MethodInvoker(AddressOf box.Close), AddressOf button.PerformClick))
                End Sub
            hand.Start()
            job()
        End Using
        Return titles
    End Function

    'Lets the window's own timers run for a while.
    Sub Wait(milliseconds As Integer)
        Dim till As Date = Now.AddMilliseconds(milliseconds)
        While Now < till
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    'The last line of the event log box.
    Function LastEvent(f As MainForm) As String
        Return f.eventloggerbox.Lines.Last()
    End Function
End Module
