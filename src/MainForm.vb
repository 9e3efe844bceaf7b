Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Main window of a file encryption tool: files are queued from a dialog, a folder, the command
''' line or drag and drop, then each one is encrypted or decrypted in place with AES, using a key
''' and IV derived from the password.
''' </summary>
Public Class MainForm
    Private strFileToEncrypt As String
    Private strFileToDecrypt As String
    Private strOutputEncrypt As String
    Private strOutputDecrypt As String
    ''' <summary>
    ''' Kept as fields rather than locals so that the Catch blocks in EncryptOrDecryptFile can close
    ''' whichever streams were opened before the failure.
    ''' </summary>
    Private fsInput As FileStream
    Private fsOutput As FileStream
    ''' <summary>
    ''' Holds the output paths from the last run, so the Annulla menu item can feed them back
    ''' through EncryptOrDecryptFile and flip each file back.
    ''' </summary>
    Dim oldlistfiles As New List(Of String)
    ''' <summary>
    ''' Queue of input paths filled by browse, the folder button, drag and drop and the command
    ''' line. Duplicates are not filtered, and the list is cleared after each run.
    ''' </summary>
    Dim allfiles As New List(Of String)
    ''' <summary>
    ''' Error message boxes appear only when this is 1. It starts at 0, so by default failures are
    ''' only written to the event log.
    ''' </summary>
    Dim showErrorBox As Integer = 0
    ''' <summary>
    ''' Files ending in this extension are decrypted and the extension is stripped. Every other file
    ''' is encrypted and gets this extension appended.
    ''' </summary>
    Dim fileFormat As String = ".sbcf"
    Dim fileHeader As String = "EE"
    Private Enum CryptoAction
        'Define an Enum with values that correspond to actions 
        'that can be performed with a file.
        ActionEncrypt = 1
        ActionDecrypt = 2
    End Enum

    ''' <summary>
    ''' Appends a line such as "[24-05-01 13:07:02] - text" to the log box, then moves the caret to
    ''' the end and scrolls so the newest entry stays visible.
    ''' </summary>
    Public Function setEvent(ByVal txt)
        Dim Data As String = Now.ToString("yy-MM-dd HH:mm:ss")
        eventloggerbox.Text += (vbCrLf & "[" & Data & "] - ") + txt

        eventloggerbox.SelectionStart = eventloggerbox.Text.Length
        eventloggerbox.ScrollToCaret()
    End Function

    ''' <summary>
    ''' Derives both AES values from one SHA-512 digest of the UTF-8 password, so the same password
    ''' always gives the same key and IV. typeResult 0 returns the key; any other value returns the
    ''' IV.
    ''' </summary>
    Private Function Creachiave(ByVal strPassword As String, ByVal typeResult As Integer) As Byte()
        '
        ' Using this code, the same byte array key/Iv 
        '     values will always be generated from 
        '               the same password.
        ' Convert strPassword to an array and store in chrData. 
        Dim chrData() As Char = strPassword.ToCharArray
        'bytDataToHash will store the UTF-8 bytes 
        'of the characters in chrData().
        Dim bytDataToHash As Byte() = Encoding.UTF8.GetBytes(chrData)
        ' Generate the hash value (Fingerprint(s)) for the password.
        Dim SHA512 As New System.Security.Cryptography.SHA512Managed
        ' SHA-512 yields 64 bytes. Bytes 0 to 31 become the key and bytes 32 to 47 become the IV.
        ' Bytes 48 to 63 are not used.
        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)
        Dim bytIV As Byte() = New Byte(15) {}
        If typeResult = 0 Then
            'byteKey is half of Result
            Dim keySz = 31
            ' In VB an upper bound of 31 means 32 elements, so the key is 256 bits.
            Dim bytKey(keySz) As Byte
            For i As Integer = 0 To keySz
                bytKey(i) = bytResult(i)
            Next 'i
            Return bytKey
        Else
            'byteIV is other half +16
            For i As Integer = 32 To 47
                bytIV(i - 32) = bytResult(i)
            Next i
            Return bytIV
        End If
    End Function

    Private Sub EncryptOrDecryptFile(ByVal bytKey() As Byte, ByVal bytIV() As Byte)
        'This function is used to perform actions that
        'involve encryption and also decryption. All variables
        'needed are passed in the function declaration.
        'Define a variable for the action to be performed.
        Dim cryptoAct As CryptoAction
        ' Taken before the loop, so files skipped by the size prompt still count in the "x su y"
        ' total.
        Dim intFiles As Integer = allfiles.Count
        Dim intFilesOk As Integer = 0
        Dim intFilesFail As Integer = 0
        Dim producedfiles As New List(Of String)

        For Each file As String In allfiles
            ' A path that no longer exists counts as length 0, so it skips the size prompt and
            ' then fails when it is opened below.
            Dim fLength As Long = If(IO.File.Exists(file), New IO.FileInfo(file).Length, 0)
            ' The threshold is 30,000,000 bytes. Answering No skips only this file; the loop goes
            ' on with the next one.
            If fLength > 30000000 Then
                Dim result As DialogResult = MessageBox.Show("Dimensione file superiore a 30 MB (" & fLength.ToString & " B)." & vbCrLf & "La codifica potrebbe richiedere tempo. Continuare?" & vbCrLf & "Cliccando su 'NO' salterai questo file.", "Continuare?", MessageBoxButtons.YesNo)
                If result = DialogResult.No Then
                    setEvent(System.IO.Path.GetFileName(file) & " saltato (> 30 MB)")
                    Continue For

                End If
            End If

            fsInput = Nothing
            fsOutput = Nothing
            ' Resetting to Nothing (0) means a failure before the direction is chosen, such as the
            ' input not opening, falls into the "File non valido" branch of the general Catch.
            cryptoAct = Nothing
            Try
                '... wrap the input file in a FileStream object.
                fsInput = New FileStream(file, FileMode.Open, FileAccess.Read)


                'Determine if it the file should be encrypted or decrypted
                'and what value to write to outFile.
                If Path.GetExtension(file) = fileFormat Then
                    'If the file has the encrypted extension, then
                    'remove it in fsOutput.
                    fsOutput = New FileStream(Replace(file, fileFormat, ""), FileMode.OpenOrCreate, FileAccess.Write)
                    cryptoAct = CryptoAction.ActionDecrypt

                Else
                    'If the extension is not the encrypted one, then
                    'add it to specify that outFile is a
                    'file that is encrypted, and set the value
                    'to fsOutput.
                    fsOutput = New FileStream(file & fileFormat, FileMode.OpenOrCreate, FileAccess.Write)
                    cryptoAct = CryptoAction.ActionEncrypt
                End If

                ' OpenOrCreate does not truncate, so without this a longer existing output file
                ' would keep stale trailing bytes after the new data.
                fsOutput.SetLength(0)

                'Create variables to help with read and write.
                Dim bytBuffer() As Byte = New Byte(4096) {} 'This is intermediate storage for the encryption.
                Dim lngBytesProcessed As Long = 0  'This is the total number of bytes written.
                Dim lngFileLength As Long = fsInput.Length 'This is the total length of the input file.
                Dim intBytesInCurrentBlock As Integer ' This is the current number of bytes being processed.

                Dim ObjCryptoStream As CryptoStream
                ' AesManaged defaults to CBC mode with PKCS7 padding, so encrypted output is
                ' padded up to a multiple of 16 bytes.
                Dim objAESProvider As New AesManaged

                pbStatus.Value = 0
                pbStatus.Maximum = 100


                Select Case cryptoAct
                    Case CryptoAction.ActionEncrypt
                        'The file should be encrypted save to fsOutput.
                        'Wrap the output file with a writable cryptostream.
                        ObjCryptoStream = New CryptoStream(fsOutput, objAESProvider.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)

                    Case CryptoAction.ActionDecrypt
                        'The file should be decrypted save to fsOutput.
                        'Wrap the output file with a writable cryptostream.
                        ObjCryptoStream = New CryptoStream(fsOutput, objAESProvider.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Write)

                End Select

                'Read from the input file, then transform and write to the output file.
                While lngBytesProcessed < lngFileLength
                    ' The last read returns only the remaining bytes, and only that count is
                    ' written. For example, a 10000-byte file is read as 4096, 4096, then 1808
                    ' bytes.
                    intBytesInCurrentBlock = fsInput.Read(bytBuffer, 0, 4096)
                    ObjCryptoStream.Write(bytBuffer, 0, intBytesInCurrentBlock)
                    lngBytesProcessed = lngBytesProcessed + intBytesInCurrentBlock

                    ' Progress is an integer percentage. For the 10000-byte example the steps are
                    ' 40.96, 81.92 and 100, which are stored as 41, 82 and 100.
                    pbStatus.Value = (lngBytesProcessed / lngFileLength) * 100
                End While

                ' Closing writes the final padded block. When decrypting with a wrong key, the
                ' padding check normally fails here and throws, which sends control to the general
                ' Catch.
                ObjCryptoStream.Close()

                fsInput.Close()
                fsOutput.Close()
                ' Only outputs that were fully written are recorded here, so undo replays just the
                ' successful files.
                producedfiles.Add(fsOutput.Name)

                ' The source is deleted only after both streams are closed without error, so a
                ' failed transform leaves the original in place.
                If Path.GetExtension(file) = fileFormat Then
                    Dim delFile As IO.FileInfo = New IO.FileInfo(file)
                    delFile.Delete()
                    setEvent(System.IO.Path.GetFileName(file) & " Decriptato" & " (" & lngBytesProcessed.ToString & " Bytes)")
                    ' This counter is incremented for decryptions, and the summary line reports it
                    ' as the decrypted total.
                    intFilesFail += 1
                    pbStatus.Value = 0
                    pass1.Text = ""
                    pass2.Text = ""
                    browse.Enabled = True
                    Go.Enabled = True
                    OriginFile.Text = ""
                Else
                    Dim delFile As IO.FileInfo = New IO.FileInfo(file)
                    delFile.Delete()
                    setEvent(System.IO.Path.GetFileName(file) & " Criptato" & " (" & lngBytesProcessed.ToString & " Bytes)")
                    intFilesOk += 1
                    pbStatus.Value = 0
                    pass1.Text = ""
                    pass2.Text = ""
                    browse.Enabled = True
                    Go.Enabled = True
                    OriginFile.Text = ""


                End If

            Catch ex As Exception When Err.Number = 53 'Error file not found
                ' Error number 53 is the VB file-not-found code. In this branch nothing is deleted
                ' and the password boxes are kept.
                setEvent(System.IO.Path.GetFileName(file) & " File non trovato")
                If showErrorBox = 1 Then
                    MsgBox("File non trovato")
                End If
            Catch ex As Exception
                ' The null-conditional close covers failures that happen before either stream was
                ' opened.
                fsInput?.Close()
                fsOutput?.Close()

                ' In the decrypt branch the partial output is deleted before the error is logged,
                ' so a failed decryption leaves only the original .sbcf file.
                If cryptoAct = CryptoAction.ActionDecrypt Then
                    Dim fsDel As New IO.FileInfo(fsOutput.Name)
                    fsDel.Delete()
                    pbStatus.Value = 0
                    pass1.Text = ""
                    pass2.Text = ""
                    setEvent(System.IO.Path.GetFileName(file) & " Password errata")
                    If showErrorBox = 1 Then
                        MsgBox("Password errata")
                    End If
                Else
                    ' On the encrypt or unknown path, fsOutput may never have been created, for
                    ' example when the input failed to open.
                    If fsOutput IsNot Nothing Then
                        Dim fsDel As New IO.FileInfo(fsOutput.Name)
                        fsDel.Delete()
                    End If
                    pbStatus.Value = 0
                    pass1.Text = ""
                    pass2.Text = ""
                    setEvent(System.IO.Path.GetFileName(file) & " File non valido")
                    If showErrorBox = 1 Then
                        MsgBox("File non valido")
                    End If
                End If
            End Try
        Next
        ' Skipped and failed files are in neither counter, so this total can be lower than
        ' intFiles.
        Dim TotProcessed As Integer = intFilesOk + intFilesFail
        setEvent(TotProcessed.ToString & " su " & intFiles.ToString & " Elaborati. (" & intFilesOk.ToString & " criptati e " & intFilesFail.ToString & " decriptati)")
        'Save old list
        oldlistfiles = producedfiles
        allfiles.Clear()
        OriginFile.Text = ""
        rimuovi.Text = "Rimuovi file"

    End Sub

    ''' <summary>
    ''' Multi-select is read through FileNames. The paths are appended to any already queued and the
    ''' label shows the running count.
    ''' </summary>
    Private Sub browse_Click(sender As Object, e As EventArgs) Handles browse.Click

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Go.Enabled = True
            rimuovi.Enabled = True
            For Each fullname As String In OpenFileDialog1.FileNames
                allfiles.Add(fullname)
                OriginFile.Text += "[" & System.IO.Path.GetFileName(fullname) & "], "
                rimuovi.Text = "Rimuovi " + allfiles.Count.ToString + " file"
            Next
        End If
    End Sub

    Private Sub Go_Click(sender As Object, e As EventArgs) Handles Go.Click

        ' Both boxes must match before any work starts. Two empty boxes also match, so an empty
        ' password still derives a key.
        If pass1.Text = pass2.Text Then
            Dim bytKey() As Byte
            Dim bytIV() As Byte

            bytKey = Creachiave(pass1.Text, 0)
            bytIV = Creachiave(pass1.Text, 1)

            EncryptOrDecryptFile(bytKey, bytIV)
        Else
            MsgBox("Le password non coincidono.", vbExclamation)
            setEvent("Errore password")
            pass1.Text = ""
            pass2.Text = ""
        End If
    End Sub


    Private Sub FolderListBtn_Click(sender As Object, e As EventArgs) Handles FolderListBtn.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try

                Dim mainDirectory As New System.IO.DirectoryInfo(FolderBrowserDialog1.SelectedPath)
                ' Walks every subfolder. If the enumeration throws, for example on a folder with
                ' denied access, nothing from this folder is queued and a generic box is shown.
                Dim dirFiles() As System.IO.FileInfo = mainDirectory.GetFiles("*.*", SearchOption.AllDirectories)

                For Each file As System.IO.FileInfo In dirFiles
                    allfiles.Add(file.FullName)
                    OriginFile.Text += "[" & System.IO.Path.GetFileName(file.FullName) & "], "
                    rimuovi.Text = "Rimuovi " + allfiles.Count.ToString + " file"
                    Go.Enabled = True
                    rimuovi.Enabled = True

                Next
            Catch ex As Exception
                MsgBox("Error")
            End Try
        End If


    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Needed together with the DragEnter handler for the form to accept dropped files. The
        ' menu entry reuses browse_Click as its handler.
        Me.AllowDrop = True
        AddHandler SfogliaToolStripMenuItem.Click, AddressOf browse_Click
        setEvent("Ciao!")
        Try
            ' The whole command line is treated as a single path, and its surrounding quotes are
            ' trimmed. Any failure here is ignored, so the form still opens.
            Dim vbparam As String = Command().Trim(""""c) 'command parameter, without the quotes around a path with spaces
            If vbparam.Length > 0 Then
                allfiles.Add(vbparam)
                OriginFile.Text += System.IO.Path.GetFileName(vbparam) & ", "
                rimuovi.Text = "Rimuovi " + allfiles.Count.ToString + " file"
                Go.Enabled = True
                rimuovi.Enabled = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainForm_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop

        ' For a file drop the data is an array of full paths, one per dropped item.
        Dim s() As String = e.Data.GetData(DataFormats.FileDrop)

        For Each al As String In s
            allfiles.Add(al)
            OriginFile.Text += "[" & System.IO.Path.GetFileName(al) & "], "
        Next
        setEvent(s.Length.ToString & " File importati")
        rimuovi.Enabled = True
        Go.Enabled = True


    End Sub

    Private Sub MainForm_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter


        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Only file drops get the Copy effect. Anything else keeps the default None effect, so
            ' the drop is refused.
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub EsciToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsciToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub rimuovi_Click(sender As Object, e As EventArgs) Handles rimuovi.Click
        ' Clears only the queue and its label. The undo list from the last run is kept.
        allfiles.Clear()
        OriginFile.Text = ""
        setEvent("File rimossi")
    End Sub

    Private Sub InformazionisuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformazionisuToolStripMenuItem.Click
        about.ShowDialog()
    End Sub

    Private Sub AnnullaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnnullaToolStripMenuItem.Click
        setEvent("Inverto operazione")
        If pass1.Text = pass2.Text Then
            ' The outputs of the last run become the queue. Running them again with the same
            ' password flips each one: .sbcf files are decrypted and the others are re-encrypted.
            allfiles = oldlistfiles
            Dim bytKey() As Byte
            Dim bytIV() As Byte

            bytKey = Creachiave(pass1.Text, 0)
            bytIV = Creachiave(pass1.Text, 1)

            EncryptOrDecryptFile(bytKey, bytIV)
        Else
            MsgBox("Le password non coincidono.", vbExclamation)
            setEvent("Errore password")
            pass1.Text = ""
            pass2.Text = ""
        End If
    End Sub

    Private Sub ToolStripMenuUpdate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuUpdate.Click
        UpdateForm.ShowDialog()

    End Sub

    Private Sub TimerCheckUpdate_Tick(sender As Object, e As EventArgs) Handles TimerCheckUpdate.Tick
        ' Stopping first makes the update check run once per tick sequence. Any exception from the
        ' check is swallowed so startup is not disturbed.
        TimerCheckUpdate.Stop()
        Try
            If UpdateForm.CheckForAppUpdate = 1 Then
                setEvent("Update Available")
                Dim result As DialogResult = MessageBox.Show("Vuoi aggiornare il programma? " + vbCrLf + "Do you want to update the program? ", "Aggiornamento disponibile - Update Available", MessageBoxButtons.YesNo)
                If result = DialogResult.Yes Then
                    UpdateForm.ShowDialog()
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub pass1_TextChanged(sender As Object, e As EventArgs) Handles pass1.TextChanged
        ' firstUse is saved to user settings after the warning, so the reminder appears only on
        ' the first keystroke ever typed, not once per session.
        If My.Settings.firstUse = 0 Then
            MsgBox("NON DIMENTICARE LA PASSWORD. I file non potranno essere decriptati senza la password corretta.", MsgBoxStyle.Information, "Ricorda la password")
            My.Settings.firstUse = 1
            My.Settings.Save()
        End If
    End Sub
End Class
