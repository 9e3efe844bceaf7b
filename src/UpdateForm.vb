Imports System.IO
Imports System.Net

Public Class UpdateForm
    'The program's own file and version: the JallaVel assembly's, not the process's.
    Private ReadOnly program As System.Reflection.AssemblyName = GetType(UpdateForm).Assembly.GetName()
    ''' <summary>
    ''' Only CheckForAppUpdate sets this. It stays Nothing until the first check, and it keeps the
    ''' last value read if a later check throws before assigning.
    ''' </summary>
    Private published As Version

    'Reads version.txt on the update site: 1 when it names a newer version than the program's, else 0.
    'Throws when the site can't be reached.
    Public Function CheckForAppUpdate() As Integer
        Using client As New WebClient()
            ' Trim drops the trailing line break, so the text must parse as a Version of two to
            ' four dot-separated numbers. Any other text throws, and the caller treats that the
            ' same as an unreachable site.
            published = New Version(client.DownloadString(My.Settings.UpdateSite & "version.txt").Trim())
        End Using
        Return If(published > program.Version, 1, 0)
    End Function

    Private Sub UpdateForm_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        ' The event also fires when the form hides, and returning early keeps a hidden form from
        ' checking the site.
        If Not Visible Then Return
        Installata.Text = "Versione installata: " & program.Version.ToString
        Try
            Aggiorna.Enabled = CheckForAppUpdate() = 1
            ' This runs only after the check returns, because only then does published hold the
            ' value just read.
            Pubblicata.Text = "Versione pubblicata: " & published.ToString
        Catch ex As Exception
            Aggiorna.Enabled = False
            Pubblicata.Text = "Sito di aggiornamento non raggiungibile"
        End Try
    End Sub

    Private Sub Aggiorna_Click(sender As Object, e As EventArgs) Handles Aggiorna.Click
        ' Location is the file the assembly was loaded from, so with shadow copying it names the
        ' copy.
        Dim exe As String = GetType(UpdateForm).Assembly.Location
        Try
            Using client As New WebClient()
                ' The download goes to a side file first, so a failed download leaves the program
                ' file as it was.
                client.DownloadFile(My.Settings.UpdateSite & "JallaVel.exe", exe & ".new")
            End Using
            ' File.Move fails when the target exists, so any earlier backup has to be removed
            ' first.
            If File.Exists(exe & ".old") Then File.Delete(exe & ".old")
            ' The current file is moved aside instead of being overwritten, and the downloaded
            ' file then takes its name. The running process goes on with the old code until it is
            ' restarted.
            File.Move(exe, exe & ".old")
            File.Move(exe & ".new", exe)
            MsgBox("Aggiornamento completato. Riavvia il programma per usare la nuova versione.", MsgBoxStyle.Information, "Aggiornamento")
            Me.Close()
        Catch ex As Exception
            ' A failure at any step keeps the dialog open, and a .new file may be left behind.
            MsgBox("Aggiornamento non riuscito: " & ex.Message, MsgBoxStyle.Exclamation, "Aggiornamento")
        End Try
    End Sub
End Class
