Imports System.Reflection
Imports System.Text.RegularExpressions

'One test for each job of the main window, then the error paths of Esegui.
Public Class MainFormTests
    ''' <summary>
    ''' xUnit creates a new instance for each test, so each test gets its own folder and never sees
    ''' another test's files.
    ''' </summary>
    Private ReadOnly dir As String = NewFolder()

    ''' <summary>
    ''' Writes the text to a file of that name in the test's folder, overwriting any earlier one,
    ''' and returns the full path.
    ''' </summary>
    Private Function NewFile(name As String, text As String) As String
        Dim file As String = Path.Combine(dir, name)
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    ''' <summary>
    ''' Puts the same password in both boxes, since Go refuses passwords that differ, and then
    ''' clicks Go.
    ''' </summary>
    Private Sub Esegui(f As MainForm, password As String)
        f.pass1.Text = password
        f.pass2.Text = password
        f.Go.PerformClick()
    End Sub

    <Fact>
    Public Sub StartGreetsWithTheTime()
        'The program's own start: the My application opens MainForm; a timer reads its log and closes it.
        Dim log As String = Nothing
        ' The timer ticks on the message loop that Run starts, so it finds MainForm already open.
        ' Closing the form lets Run return.
        Using hand As New Timer With {.Interval = 200}
            AddHandler hand.Tick, Sub()
                                      Dim f As MainForm = Application.OpenForms.OfType(Of MainForm)().Single()
                                      log = f.eventloggerbox.Text
                                      f.Close()
                                  End Sub
            hand.Start()
            ' Starts the application through its My startup with an empty argument array.
            JallaVel.My.Application.Run({})
        End Using
        ' The log must hold exactly one line break followed by one stamped greeting. Seventeen
        ' characters is the length of a yy-MM-dd HH:mm:ss stamp.
        Dim greeting As Match = Regex.Match(log, "^\r\n\[(.{17})\] - Ciao!$")
        Assert.True(greeting.Success, log)
        Dim at As Date = Date.ParseExact(greeting.Groups(1).Value, "yy-MM-dd HH:mm:ss", Nothing)
        ' The stamp has to fall within the last minute.
        Assert.InRange(at, Now.AddMinutes(-1), Now)
    End Sub

    <Fact>
    Public Sub OpenWithPutsTheCommandLineInTheList()
        ' Keeping the command line leaves the one path the runner was started with in the list.
        Using f As MainForm = Start(keepCommandLine:=True)
            'The runner's command line names its quoted path alone.
            Assert.Equal("JallaVel.Tests.dll, ", f.OriginFile.Text)
            ' The Rimuovi button's text counts the entries in the list.
            Assert.Equal("Rimuovi 1 file", f.rimuovi.Text)
            Assert.True(f.Go.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SfogliaFileAddsTheChosenFiles()
        NewFile("a.txt", "a")
        NewFile("b.txt", "b")
        Using f As MainForm = Start()
            ' The dialog opens in the test folder with two quoted names already in its file name
            ' box, so clicking Open picks both files.
            f.OpenFileDialog1.InitialDirectory = dir
            f.OpenFileDialog1.FileName = """a.txt"" ""b.txt"""
            ' The dialog is modal, so the hand clicks Open while PerformClick is still waiting for
            ' it.
            Answering(AddressOf f.SfogliaToolStripMenuItem.PerformClick, "Open")
            ' Each entry is shown as the file name in brackets, followed by a comma and a space.
            Assert.Equal("[a.txt], [b.txt], ", f.OriginFile.Text)
            Assert.Equal("Rimuovi 2 file", f.rimuovi.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SelezionaCartellaAddsSubFoldersToo()
        NewFile("a.txt", "a")
        Directory.CreateDirectory(Path.Combine(dir, "sub"))
        NewFile(Path.Combine("sub", "c.txt"), "c")
        Using f As MainForm = Start()
            f.FolderBrowserDialog1.SelectedPath = dir
            Answering(AddressOf f.FolderListBtn.PerformClick, "OK")
            ' The order the file system returns is not fixed, so the names are sorted before they
            ' are compared. The presence of c.txt from sub shows that the folder is searched
            ' recursively.
            Assert.Equal({"[a.txt]", "[c.txt]"}, f.OriginFile.Text.Split({", "}, StringSplitOptions.RemoveEmptyEntries).OrderBy(Function(s) s))
            Assert.Equal("Rimuovi 2 file", f.rimuovi.Text)
        End Using
    End Sub

    <Fact>
    Public Sub DroppedFilesJoinTheList()
        Using f As MainForm = Start()
            Drop(f, NewFile("a.txt", "a"), NewFile("b.txt", "b"))
            Assert.Equal("[a.txt], [b.txt], ", f.OriginFile.Text)
            ' The last log line counts the files imported by the drop.
            Assert.EndsWith("2 File importati", LastEvent(f))
            Assert.True(f.Go.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RimuoviEmptiesTheList()
        Using f As MainForm = Start()
            Drop(f, NewFile("a.txt", "a"))
            f.rimuovi.PerformClick()
            Assert.Equal("", f.OriginFile.Text)
            Assert.EndsWith("File rimossi", LastEvent(f))
            ' A run with an empty list counts zero files and leaves the file on disk untouched.
            Esegui(f, "p")
            Assert.EndsWith("0 su 0 Elaborati. (0 criptati e 0 decriptati)", LastEvent(f))
            Assert.True(File.Exists(Path.Combine(dir, "a.txt")))
        End Using
    End Sub

    <Fact>
    Public Sub EseguiEncryptsThenDecrypts()
        Dim plain As String = NewFile("a.txt", "testo segreto")
        Using f As MainForm = Start()
            Drop(f, plain)
            Esegui(f, "p")
            ' Encryption replaces a.txt with a.txt.sbcf.
            Assert.False(File.Exists(plain))
            Assert.NotEqual("testo segreto", File.ReadAllText(plain & ".sbcf"))
            ' 13 Bytes is the size of the plain text, since "testo segreto" has 13 characters.
            Assert.Contains("a.txt Criptato (13 Bytes)", f.eventloggerbox.Text)
            Assert.EndsWith("1 su 1 Elaborati. (1 criptati e 0 decriptati)", LastEvent(f))

            Drop(f, plain & ".sbcf")
            ' The same button now turns a.txt.sbcf back into a.txt.
            Esegui(f, "p")
            Assert.False(File.Exists(plain & ".sbcf"))
            Assert.Equal("testo segreto", File.ReadAllText(plain))
            Assert.Contains("a.txt.sbcf Decriptato", f.eventloggerbox.Text)
            Assert.EndsWith("1 su 1 Elaborati. (0 criptati e 1 decriptati)", LastEvent(f))
        End Using
    End Sub

    <Fact>
    Public Sub EseguiErrors()
        Dim plain As String = NewFile("a.txt", "testo segreto")
        Using f As MainForm = Start()
            'A file that can't be opened, such as a dropped folder, first in the list and after one that was decrypted.
            Drop(f, dir)
            ' The folder goes into the list but fails when the run tries to open it.
            Esegui(f, "p")
            Drop(f, plain)
            Esegui(f, "p")
            ' After the two runs above, a.txt exists only as a.txt.sbcf. This run decrypts it
            ' first and then reaches the folder.
            Drop(f, plain & ".sbcf", dir)
            Esegui(f, "p")
            ' The folder's error is the second-to-last log line, because the run's count comes
            ' last.
            Assert.EndsWith(Path.GetFileName(dir) & " File non valido", f.eventloggerbox.Lines.Reverse().ElementAt(1))
            ' The error that came later did not undo the decryption that came before it.
            Assert.Equal("testo segreto", File.ReadAllText(plain))

            'The two passwords differ: nothing is done.
            Drop(f, plain)
            f.pass1.Text = "p"
            f.pass2.Text = "q"
            ' Passwords that differ bring up exactly one box, which is answered with OK.
            Assert.Single(Answering(AddressOf f.Go.PerformClick, "OK"))
            Assert.EndsWith("Errore password", LastEvent(f))
            Assert.Equal("testo segreto", File.ReadAllText(plain))

            'A wrong password on decrypt leaves no output behind.
            Esegui(f, "p")
            Drop(f, plain & ".sbcf")
            Esegui(f, "q")
            Assert.Contains("a.txt.sbcf Password errata", f.eventloggerbox.Text)
            ' No plain a.txt appears, and the encrypted file is kept.
            Assert.False(File.Exists(plain))
            Assert.True(File.Exists(plain & ".sbcf"))

            'A file that is gone.
            Drop(f, Path.Combine(dir, "gone.txt"))
            ' A path that was never created gets its own log message.
            Esegui(f, "p")
            Assert.Contains("gone.txt File non trovato", f.eventloggerbox.Text)

            'A file over 30 MB asks first; No skips it.
            Dim big As String = Path.Combine(dir, "big.bin")
            Using s As New FileStream(big, FileMode.Create)
                ' Sets the length without writing any content. 30000001 is one byte over
                ' 30,000,000, the limit the log calls 30 MB.
                s.SetLength(30000001)
            End Using
            Drop(f, big)
            f.pass1.Text = "p"
            f.pass2.Text = "p"
            ' Go is clicked directly rather than through Esegui, so the hand can answer No to the
            ' size question. That question is the only box shown.
            Assert.Equal({"Continuare?"}, Answering(AddressOf f.Go.PerformClick, "No"))
            Assert.Contains("big.bin saltato (> 30 MB)", f.eventloggerbox.Text)
            Assert.False(File.Exists(big & ".sbcf"))
        End Using
    End Sub

    <Fact>
    Public Sub CtrlZReversesTheLastRun()
        Dim a As String = NewFile("a.txt", "uno")
        Dim b As String = NewFile("b.txt", "due")
        Using f As MainForm = Start()
            Drop(f, a, b)
            Esegui(f, "p")
            Assert.True(File.Exists(a & ".sbcf") AndAlso File.Exists(b & ".sbcf"))

            'Ctrl+Z, as the window's keys reach the hidden menu's item, with the password typed again.
            Dim processCmdKey As MethodInfo = GetType(Control).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' &H100 is WM_KEYDOWN, and keyData carries Control together with Z.
            Dim ctrlZ As Object() = {Message.Create(f.pass2.Handle, &H100, New IntPtr(Keys.Z), IntPtr.Zero), Keys.Control Or Keys.Z}
            f.pass1.Text = "p"
            f.pass2.Text = "p"
            processCmdKey.Invoke(f.pass2, ctrlZ)
            Assert.Contains("Inverto operazione", f.eventloggerbox.Text)
            ' Both files are back to their plain text.
            Assert.Equal("uno", File.ReadAllText(a))
            Assert.Equal("due", File.ReadAllText(b))
            Assert.False(File.Exists(a & ".sbcf") OrElse File.Exists(b & ".sbcf"))

            'And back again, after a decryption.
            f.pass1.Text = "p"
            f.pass2.Text = "p"
            ' A second Ctrl+Z reverses the decryption, so only the encrypted files remain.
            processCmdKey.Invoke(f.pass2, ctrlZ)
            Assert.True(File.Exists(a & ".sbcf") AndAlso File.Exists(b & ".sbcf"))
            Assert.False(File.Exists(a) OrElse File.Exists(b))

            'Ctrl+Z with passwords that differ leaves the list as it was.
            f.pass1.Text = "p"
            f.pass2.Text = "q"
            Answering(Sub() processCmdKey.Invoke(f.pass2, ctrlZ), "OK")
            Esegui(f, "p")
            Assert.True(File.Exists(a & ".sbcf") AndAlso File.Exists(b & ".sbcf"))
        End Using
    End Sub

    <Fact>
    Public Sub PasswordReminderShowsOnlyOnce()
        ' 0 marks the reminder as not yet shown. NewFolder sets it to 1 for every other test.
        JallaVel.My.Settings.firstUse = 0
        Using f As MainForm = Start()
            ' Only the first change to pass1 brings up the reminder.
            Assert.Equal({"Ricorda la password"}, Answering(Sub() f.pass1.Text = "pa", "OK"))
            Assert.Empty(Answering(Sub() f.pass1.Text = "pas", "OK"))
        End Using
        ' Reload reads the stored settings again, so getting 1 shows the value was saved and not
        ' only held in memory.
        JallaVel.My.Settings.Reload()
        Assert.Equal(1, JallaVel.My.Settings.firstUse)
        Using f As MainForm = Start()
            ' A new window, with firstUse now 1, shows no reminder.
            Assert.Empty(Answering(Sub() f.pass1.Text = "pa", "OK"))
        End Using
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutDialog()
        Using f As MainForm = Start()
            ' The About dialog is the only box answered, and its caption begins with Informazioni
            ' su.
            Assert.StartsWith("Informazioni su ", Answering(AddressOf f.InformazionisuToolStripMenuItem.PerformClick, "OK").Single())
        End Using
    End Sub

    <Fact>
    Public Sub EsciClosesTheWindow()
        Using f As MainForm = Start()
            f.EsciToolStripMenuItem.PerformClick()
            ' A form opened with Show is disposed when it closes.
            Assert.True(f.IsDisposed)
        End Using
    End Sub
End Class
