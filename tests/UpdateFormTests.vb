'The update: the check against the update site, Aggiorna, and the check one second after the start.
'The site is a temporary folder that the setting points at while each test runs.
Public Class UpdateFormTests
    Implements IDisposable

    Private ReadOnly site As String = NewFolder()
    ''' <summary>
    ''' Keeps the empty-folder site that NewFolder set, so Dispose can restore it and later tests
    ''' never reach this test's files.
    ''' </summary>
    Private ReadOnly emptySite As String = JallaVel.My.Settings.UpdateSite
    Private ReadOnly installed As Version = GetType(UpdateForm).Assembly.GetName().Version

    ''' <summary>
    ''' Writes version.txt with a trailing line feed, which the check trims, and the program file
    ''' when one is given. It then points the setting at this folder as a file URI ending in a
    ''' slash, so names can be appended to it.
    ''' </summary>
    Private Sub Publish(version As String, Optional program As Byte() = Nothing)
        File.WriteAllText(Path.Combine(site, "version.txt"), version & vbLf)
        If program IsNot Nothing Then File.WriteAllBytes(Path.Combine(site, "JallaVel.exe"), program)
        JallaVel.My.Settings.UpdateSite = New Uri(site).AbsoluteUri & "/"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        JallaVel.My.Settings.UpdateSite = emptySite
    End Sub

    <Fact>
    Public Sub CheckComparesThePublishedVersion()
        Using u As New UpdateForm()
            ' Build + 1 gives a version just above the installed one.
            Publish(New Version(installed.Major, installed.Minor, installed.Build + 1, 0).ToString)
            Assert.Equal(1, u.CheckForAppUpdate())
            Publish(installed.ToString)
            Assert.Equal(0, u.CheckForAppUpdate())
            ' This folder does not exist, so the download throws.
            JallaVel.My.Settings.UpdateSite = New Uri(Path.Combine(site, "nessuno")).AbsoluteUri & "/"
            Assert.ThrowsAny(Of Exception)(Function() u.CheckForAppUpdate())
        End Using
    End Sub

    <Fact>
    Public Sub AggiornaReplacesTheProgramFile()
        'The runner shadow-copies the program into a temporary folder: that copy is the one replaced.
        Assert.True(AppDomain.CurrentDomain.ShadowCopyFiles)
        Dim program As String = GetType(UpdateForm).Assembly.Location
        ' The bytes are only compared, never run.
        Dim served As Byte() = {77, 90, 1, 2, 3}
        Publish("9.0.0.0", served)
        Using u As New UpdateForm()
            ' The first box answered is the dialog itself, through its Aggiorna button. The second
            ' is the completion message, answered with OK, after which the dialog closes.
            Assert.Equal({"Aggiornamento", "Aggiornamento"}, Answering(Sub() u.ShowDialog(), "Aggiorna", "OK"))
            Assert.Equal("Versione pubblicata: 9.0.0.0", u.Pubblicata.Text)
        End Using
        ' The shadow copy now holds the served bytes, with the backup beside it.
        Assert.Equal(served, File.ReadAllBytes(program))
        Assert.True(File.Exists(program & ".old"))
    End Sub

    <Fact>
    Public Sub StartAsksWhenANewerVersionIsPublished()
        Publish("9.0.0.0")
        Using f As MainForm = Start()
            ' Waiting 1.5 seconds lets the check that runs a second after start fire. Yes opens
            ' the update dialog, which is answered with Chiudi.
            Assert.Equal({"Aggiornamento disponibile - Update Available", "Aggiornamento"}, Answering(Sub() Wait(1500), "Yes", "Chiudi"))
            Assert.Contains("Update Available", f.eventloggerbox.Text)
            ' The menu item opens the same dialog directly.
            Assert.Equal({"Aggiornamento"}, Answering(AddressOf f.ToolStripMenuUpdate.PerformClick, "Chiudi"))
        End Using
    End Sub
End Class
