Imports System.IO
Imports System.Security.Cryptography


''' <summary>
''' Main window of a folder encryption tool: one password is hashed into an AES key and IV, every
''' file under the chosen folder is streamed through that key, and each source file is deleted once
''' its counterpart has been written. Two BackgroundWorkers handle encryption and decryption. A
''' separate thread counts the files. The folder can also be hidden and denied to the current user.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' This is the current source path set by BWEnCrypt_DoWork. After a successful encryption,
    ''' EncryptOrDecryptFile deletes this field's path rather than its own input parameter, so it
    ''' must be assigned before each encrypt call.
    ''' </summary>
    Private strFileToEncrypt As String
    Private strFileToDecrypt As String
    Private strOutputEncrypt As String
    Private strOutputDecrypt As String
    ''' <summary>
    ''' Both streams are kept as fields so the general Catch in EncryptOrDecryptFile can close
    ''' whichever streams were opened before the failure.
    ''' </summary>
    Private fsInput As FileStream
    Private fsOutput As FileStream
    ''' <summary>
    ''' A new thread running BeginCheckFiles is created each time a folder is browsed or a run
    ''' starts. It works concurrently with the BackgroundWorkers.
    ''' </summary>
    Private ThreadCheckFilesOnFolder As System.Threading.Thread
    ''' <summary>
    ''' btnCancel_Click sets this on the UI thread. The workers poll it only after each file
    ''' finishes, and reset it to False at the start of every run.
    ''' </summary>
    Private CancelAction As Boolean
    ''' <summary>
    ''' This is the total file count computed by BeginCheckFiles and used as the denominator in the
    ''' "n/total" labels. It is filled on its own thread, so early progress lines may still show the
    ''' previous folder's count.
    ''' </summary>
    Private filessource As Integer = 0
    ''' <summary>
    ''' This counts files processed successfully in the current run and is reset to 0.0 by both
    ''' start buttons. As a whole-number Double it concatenates as plain digits, e.g. "3".
    ''' </summary>
    Private NumberOfFiles As Double
    ''' <summary>
    ''' This counts calls to EncryptOrDecryptFile that returned False. RunWorkerCompleted reports it
    ''' when greater than zero.
    ''' </summary>
    Private FilesFailed As Integer
    Private csCryptoStream As CryptoStream

    ''' <summary>
    ''' The action selects between the encryptor and decryptor transforms, and decides which file
    ''' EncryptOrDecryptFile deletes and which messages it shows.
    ''' </summary>
    Private Enum CryptoAction
        ActionEncrypt = 1
        ActionDecrypt = 2
    End Enum

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Turns off WinForms cross-thread checking, so the background threads here can read
        ' control properties such as txtFolderPath.Text directly; updates mostly go through
        ' Invoke.
        Form.CheckForIllegalCrossThreadCalls = False

        Me.Text = "Encrypt - Decrypt Files " & My.Application.Info.Version.ToString

        Me.Show()
    End Sub

    ''' <summary>
    ''' Derives a 256-bit key from the password: one byte per character, a SHA-512 digest, then the
    ''' first 32 of its 64 bytes. The same password always yields the same key, so decryption needs
    ''' nothing stored besides the password.
    ''' </summary>
    Private Function CreateKey(ByVal strPassword As String) As Byte()
        ''SHA hash is twice as big as AES key so cut in half
        Dim chrData As Char() = strPassword.ToCharArray
        ' The array gets one byte per character; the upper bound of an empty string is -1, giving
        ' a zero-length array.
        Dim bytDataToHash(chrData.GetUpperBound(0)) As Byte

        ''Loop through characters and convert them to bytes
        For i = 0 To chrData.GetUpperBound(0)
            ' Only the low 8 bits of each Asc code are kept, so each character contributes exactly
            ' one byte; for "ab" the bytes are 97 and 98.
            bytDataToHash(i) = CByte(Asc(chrData(i)) And 255)
        Next

        ''SHA512 returns 512 bit hash value. The first 256 bits are our key
        Dim SHA512 As New SHA512Managed

        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)

        ' Thirty-two bytes make a 256-bit key, a size RijndaelManaged accepts.
        Dim bytKey(31) As Byte

        ''Hash is too large for key - Need to resize it
        For i = 0 To 31
            bytKey(i) = bytResult(i)
        Next

        Return bytKey

    End Function

    ''' <summary>
    ''' This repeats CreateKey's byte conversion and hash, but takes digest bytes 32 to 47. Key and
    ''' IV therefore come from disjoint parts of one digest, and the 16-byte IV matches Rijndael's
    ''' default 128-bit block size.
    ''' </summary>
    Private Function CreateIV(ByVal strPassword As String) As Byte()
        Dim chrData As Char() = strPassword.ToCharArray
        Dim bytDataToHash(chrData.GetUpperBound(0)) As Byte

        ''Loop through characters and convert them to bytes
        For i = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = CByte(Asc(chrData(i)) And 255)
        Next

        ''SHA512 returns 512 bit hash value
        Dim SHA512 As New SHA512Managed

        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)

        ''This is our IV
        Dim bytIV(15) As Byte

        ''Grab the 128 bits (16 bytes) that follow the key bytes
        ''for our IV
        For i = 32 To 47
            ' The offset maps digest positions 32..47 onto IV positions 0..15.
            bytIV(i - 32) = bytResult(i)
        Next

        Return bytIV

    End Function

    ''we must create and IV from the password. An IV of 1234567890123456 would not create the same encrypted file as an IV of 2345678901234561
    Private Function EncryptOrDecryptFile(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal bytKey As Byte(), ByVal bytIV As Byte(), ByVal Direction As CryptoAction) As Boolean
        ' The method streams the input through a CryptoStream into the output, updates pbStatus,
        ' then deletes the input and returns True. On any failure it closes the streams and
        ' deletes the file named in lblNameFileDestinationToEnCrypt, then returns False. Both
        ' workers pass that label's text as strOutputFile, so cleanup hits the file just being
        ' written.
        Dim fiDeleteFile As System.IO.FileInfo

        Dim fiDeleteFileDecrypt As System.IO.FileInfo

        Dim fiDeleteFileEncrypt As System.IO.FileInfo


        Try 'Try to open the input and output files
            ' FileMode.Open throws if the input no longer exists, so nothing is created for a
            ' missing source.
            fsInput = New FileStream(strInputFile, FileMode.Open, FileAccess.Read)

            ' OpenOrCreate plus the truncation below means an existing longer output file leaves
            ' no stale trailing bytes.
            fsOutput = New FileStream(strOutputFile, FileMode.OpenOrCreate, FileAccess.Write)
            fsOutput.SetLength(0) 'Delete everything in the file if anything already exists.

            'We use these two variables to monitor progress
            Dim bytBuffer(4096) As Byte
            ' This running total drives both the loop end and the percentage shown.
            Dim lngBytesProcessed As Long = 0
            ' The length is read once. A zero-length input skips the loop, yet encrypting it still
            ' yields one padded 16-byte block when the CryptoStream closes.
            Dim lngFileLength As Long = fsInput.Length
            Dim intBytesInCurrentBlock As Integer

            'Initialize our Crypto objects
            Dim CSP As New RijndaelManaged

            ' The bar is used as a 0-100 percentage regardless of file size.
            Invoke(Sub() pbStatus.Value = 0)
            Invoke(Sub() pbStatus.Maximum = 100)


            ' Both directions wrap the output stream in write mode: ciphertext written through the
            ' decryptor arrives in fsOutput as plaintext.
            Select Case Direction
                Case CryptoAction.ActionEncrypt
                    ' RijndaelManaged defaults to CBC mode with PKCS7 padding, so the output
                    ' length rounds up to the next multiple of 16.
                    csCryptoStream = New CryptoStream(fsOutput, CSP.CreateEncryptor(bytKey, bytIV), CryptoStreamMode.Write)
                Case CryptoAction.ActionDecrypt
                    csCryptoStream = New CryptoStream(fsOutput, CSP.CreateDecryptor(bytKey, bytIV), CryptoStreamMode.Write)
            End Select
            'Read file with FileStream, encrypt with CryptoStream

            'Loop through the file until EOF
            While lngBytesProcessed < lngFileLength

                'Read a block of bytes from the input file
                intBytesInCurrentBlock = fsInput.Read(bytBuffer, 0, 4096)

                'Pass bytes to cryptostream (encrypts then writes to output FileStream)
                csCryptoStream.Write(bytBuffer, 0, intBytesInCurrentBlock)

                ' Worked example: after 8192 of 10000 bytes, 8192/10000*100 = 81.92, which CInt
                ' rounds to 82.
                lngBytesProcessed = lngBytesProcessed + intBytesInCurrentBlock
                Invoke(Sub() pbStatus.Value = CInt(lngBytesProcessed / lngFileLength * 100))

            End While
            'The file is now encrypted.
            csCryptoStream.Close()
            ' The CryptoStream has already been closed, which flushes the final padded block; when
            ' decrypting with a wrong password, the padding check there usually throws and control
            ' lands in the general Catch.
            fsInput.Close()
            fsOutput.Close()

            ' After encrypting, the source is removed through the strFileToEncrypt field, which
            ' the worker set to the same path as strInputFile.
            If Direction = CryptoAction.ActionEncrypt Then
                'Delete unencrypted input file
                fiDeleteFileEncrypt = New FileInfo(strFileToEncrypt)
                fiDeleteFileEncrypt.Delete()
            End If

            ' After decrypting, the .encrypt input is removed so only the restored file remains.
            If Direction = CryptoAction.ActionDecrypt Then
                'Delete encrypted input file
                fiDeleteFileDecrypt = New FileInfo(strInputFile)
                fiDeleteFileDecrypt.Delete()
            End If
            If Direction = CryptoAction.ActionEncrypt Then
                ' This text is replaced by the RunWorkerCompleted summary once the whole folder is
                ' done.
                Invoke(Sub() lblMessagesInfo.Text = "Encryption Complete. Total bytes processed = " & lngBytesProcessed.ToString)
                Invoke(Sub() pbStatus.Value = 0)
            Else
                Invoke(Sub() lblMessagesInfo.Text = "Decryption Complete. Total bytes processed = " & lngBytesProcessed.ToString)
                Invoke(Sub() pbStatus.Value = 0)

            End If
            ' True is returned only after the input file has been deleted. Any exception from the
            ' delete also falls into the Catch.
            Return True

        Catch ioEx As Exception When Err.Number = 53
            'This code runs if the file isn't found
            Invoke(Sub() lblMessagesInfo.Text = "Please check to make sure the path and filename are correct and if the file exists.")

        Catch ex As Exception

            ' These fields may still reference streams from a previous file; closing an already
            ' closed FileStream has no effect.
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsOutput IsNot Nothing Then fsOutput.Close()

            ' Only the output is removed, via FileInfo.Delete, which does nothing if the file was
            ' never created. The input stays, so a failed decrypt keeps its .encrypt file intact.
            If Direction = CryptoAction.ActionDecrypt Then
                'Delete the half-written decrypted output file
                fiDeleteFileDecrypt = New FileInfo(lblNameFileDestinationToEnCrypt.Text)
                fiDeleteFileDecrypt.Delete()
                Invoke(Sub() pbStatus.Value = 0)
                ' Clearing the source label leaves the progress display empty until the worker
                ' sets the next file.
                Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                Invoke(Sub() lblMessagesInfo.Text = "This file cannot be decrypted.")
            Else
                'Delete the half-written encrypted output file
                fiDeleteFile = New FileInfo(lblNameFileDestinationToEnCrypt.Text)
                fiDeleteFile.Delete()
                Invoke(Sub() pbStatus.Value = 0)
                Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                Invoke(Sub() lblMessagesInfo.Text = "This file cannot be encrypted.")

            End If

        End Try
        ' Reached after either Catch; the calling worker counts this as a failed file.
        Return False

    End Function

    ''' <summary>
    ''' Validates the folder and password, then starts the counting thread and BWEnCrypt together.
    ''' The panel and close box stay disabled until BWEnCrypt_RunWorkerCompleted restores them;
    ''' nothing happens if the folder does not exist.
    ''' </summary>
    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        'Make sure the folder and the password aren't empty
        If txtFolderPath.Text = "" Then
            MsgBox("Please choose a folder", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If txtPassEncryptDecrypt.Text = "" Then
            MsgBox("Please enter encrypt password", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If My.Computer.FileSystem.DirectoryExists(txtFolderPath.Text) Then

            ' The counting thread also removes the folder's deny rule before counting.
            ThreadCheckFilesOnFolder = New System.Threading.Thread(AddressOf BeginCheckFiles)
            ThreadCheckFilesOnFolder.Priority = Threading.ThreadPriority.Lowest
            ThreadCheckFilesOnFolder.Start()

            ControlBox = False
            PanelEnDeCrypt.Enabled = False
            ' Counters are reset before RunWorkerAsync so the worker starts from zero.
            NumberOfFiles = 0.0
            FilesFailed = 0

            BWEnCrypt.RunWorkerAsync()


        End If
    End Sub

    ''' <summary>
    ''' The worker encrypts the top-level files first, then the files of every nested directory.
    ''' GetDirectories with AllDirectories lists each subfolder once and each GetFiles is
    ''' non-recursive, so each file is visited once. Files already ending in ".encrypt" are reported
    ''' and skipped.
    ''' </summary>
    Private Sub BWEnCrypt_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWEnCrypt.DoWork

        CancelAction = False

        Dim DirInfo As New IO.DirectoryInfo(txtFolderPath.Text)

        If DirInfo.Exists Then

            For Each F As IO.FileInfo In DirInfo.GetFiles 'return the files for encrypt and rename.
                ' Eight characters is exactly the length of ".encrypt".
                Dim strRight As String = RightChar(F.FullName, 8)

                If strRight = ".encrypt" Then

                    Invoke(Sub() lblMessagesInfo.Text = "This file '" & F.FullName & "' not decrypted.")

                Else
                    ' This must be set before EncryptOrDecryptFile runs, because that method
                    ' deletes this path on success.
                    strFileToEncrypt = F.FullName

                    strOutputEncrypt = strFileToEncrypt
                    Invoke(Sub() lblNameFileToEnCrypt.Text = strOutputEncrypt)
                    'A name with an underscore keeps its dots, so that decrypting can give it back
                    If Not F.Name.Contains("_") Then strOutputEncrypt = Path.Combine(Path.GetDirectoryName(strOutputEncrypt), Path.GetFileName(strOutputEncrypt).Replace(".", "_"))
                    ' Example: "C:\data\report.txt" has no underscore, becomes "report_txt", and
                    ' is written as "C:\data\report_txt.encrypt". A name like "my_notes.v2.txt"
                    ' keeps its dots: "my_notes.v2.txt.encrypt". The label then serves as the
                    ' destination for both writing and error cleanup.
                    Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = strOutputEncrypt & ".encrypt")

                    ' Key and IV are recomputed per file from the same password, so every file
                    ' uses an identical key and IV.
                    Dim bytKey As Byte() = CreateKey(txtPassEncryptDecrypt.Text)
                    Dim bytIV As Byte() = CreateIV(txtPassEncryptDecrypt.Text)


                    Dim Done As Boolean = EncryptOrDecryptFile(strFileToEncrypt, lblNameFileDestinationToEnCrypt.Text, bytKey, bytIV, CryptoAction.ActionEncrypt)
                    ' Cancellation is seen only after the current file has fully finished. Exit
                    ' For leaves this file loop, and the directory loop below checks the flag
                    ' again before continuing.
                    If CancelAction Then
                        BWEnCrypt.CancelAsync()
                        Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = "")
                        Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                        Exit For
                    End If

                    If Done Then NumberOfFiles = NumberOfFiles + 1 Else FilesFailed = FilesFailed + 1
                    Invoke(Sub() lblNumberOfFiles.Text = "Files encrypted: " & NumberOfFiles & "/" & filessource)
                End If
            Next

            For Each SD As IO.DirectoryInfo In DirInfo.GetDirectories("*", SearchOption.AllDirectories)
                ' This stops before entering the next directory once cancel has been requested,
                ' including when the inner loop exited for it.
                If CancelAction Then Exit For
                For Each F As IO.FileInfo In SD.GetFiles 'return the files for encrypt and rename.
                    Dim strRight As String = RightChar(F.FullName, 8)

                    If strRight = ".encrypt" Then

                        Invoke(Sub() lblMessagesInfo.Text = "This file '" & F.FullName & "' not decrypted.")

                    Else

                        strFileToEncrypt = F.FullName
                        strOutputEncrypt = strFileToEncrypt
                        Invoke(Sub() lblNameFileToEnCrypt.Text = strOutputEncrypt)
                        If Not F.Name.Contains("_") Then strOutputEncrypt = Path.Combine(Path.GetDirectoryName(strOutputEncrypt), Path.GetFileName(strOutputEncrypt).Replace(".", "_"))
                        Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = strOutputEncrypt & ".encrypt")

                        Dim bytKey As Byte() = CreateKey(txtPassEncryptDecrypt.Text)
                        Dim bytIV As Byte() = CreateIV(txtPassEncryptDecrypt.Text)

                        Dim Done As Boolean = EncryptOrDecryptFile(strFileToEncrypt, lblNameFileDestinationToEnCrypt.Text, bytKey, bytIV, CryptoAction.ActionEncrypt)

                        If CancelAction Then
                            BWEnCrypt.CancelAsync()
                            Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = "")
                            Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                            Exit For
                        End If

                        If Done Then NumberOfFiles = NumberOfFiles + 1 Else FilesFailed = FilesFailed + 1
                        Invoke(Sub() lblNumberOfFiles.Text = "Files encrypted: " & NumberOfFiles & "/" & filessource)
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' This runs back on the UI thread: it picks one summary (cancelled, some failures, or
    ''' complete), then clears the file labels and re-enables the controls disabled at start.
    ''' </summary>
    Private Sub BWEnCrypt_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWEnCrypt.RunWorkerCompleted
        If CancelAction = True Then
            lblMessagesInfo.Text = "Decrypting cancel by user."
        ElseIf FilesFailed > 0 Then
            lblMessagesInfo.Text = FilesFailed & " file(s) cannot be encrypted."
        Else

            lblMessagesInfo.Text = "Encryption Complete."

        End If
        lblNameFileDestinationToEnCrypt.Text = ""
        lblNameFileToEnCrypt.Text = ""
        ControlBox = True
        PanelEnDeCrypt.Enabled = True
    End Sub

    ''' <summary>
    ''' First this undoes btnLockFolder_Click: it removes the current user's deny FullControl rule
    ''' and clears the system, hidden and archive attributes, so the files become readable. Then it
    ''' starts counting and decryption like btnEncrypt_Click.
    ''' </summary>
    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecrypt.Click
        ''Make sure the folder and the password aren't empty

        If txtFolderPath.Text = "" Then
            MsgBox("Please choose a folder...", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If txtPassEncryptDecrypt.Text = "" Then
            MsgBox("Please enter decrypt password.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If My.Computer.FileSystem.DirectoryExists(txtFolderPath.Text) Then

            Dim strPath = txtFolderPath.Text
            Dim ac As System.Security.AccessControl.FileSystemSecurity = IO.File.GetAccessControl(strPath)
            ' RemoveAccessRule removes a matching deny rule if present; otherwise the ACL is
            ' unchanged.
            ac.RemoveAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Environment.UserName, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Deny))
            IO.File.SetAccessControl(strPath, ac)

            ' Shell does not wait here, so attrib may still be running when the worker starts.
            Shell("attrib.exe -s -h -a """ & txtFolderPath.Text & """", AppWinStyle.Hide)
            Shell("attrib.exe -s -h -a """ & txtFolderPath.Text & """", AppWinStyle.Hide)

            ThreadCheckFilesOnFolder = New System.Threading.Thread(AddressOf BeginCheckFiles)
            ThreadCheckFilesOnFolder.Priority = Threading.ThreadPriority.Lowest
            ThreadCheckFilesOnFolder.Start()

            ControlBox = False
            PanelEnDeCrypt.Enabled = False
            NumberOfFiles = 0.0
            FilesFailed = 0


            BWDecrypt.RunWorkerAsync()
        End If


    End Sub

    ''' <summary>
    ''' This mirrors BWEnCrypt_DoWork with the same traversal, but it acts only on files ending in
    ''' ".encrypt" and reports every other file as not encrypted.
    ''' </summary>
    Private Sub BWDecrypt_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWDecrypt.DoWork

        CancelAction = False

        Dim DirInfo As New IO.DirectoryInfo(txtFolderPath.Text)

        If DirInfo.Exists Then

            For Each F As IO.FileInfo In DirInfo.GetFiles 'return the files for decrypt and rename.
                Dim strRight As String = RightChar(F.FullName, 8)

                If strRight <> ".encrypt" Then

                    Invoke(Sub() lblMessagesInfo.Text = "This file '" & F.FullName & "' not encrypted.")

                Else
                    strFileToDecrypt = F.FullName

                    strOutputDecrypt = strFileToDecrypt

                    Invoke(Sub() lblNameFileToEnCrypt.Text = strOutputDecrypt)
                    ' The last 8 characters, ".encrypt", are removed to get the stored name.
                    strOutputDecrypt = strOutputDecrypt.Remove(strOutputDecrypt.Length - 8)
                    'Underscores stand for dots only in a name without dots
                    If Not Path.GetFileName(strOutputDecrypt).Contains(".") Then strOutputDecrypt = Path.Combine(Path.GetDirectoryName(strOutputDecrypt), Path.GetFileName(strOutputDecrypt).Replace("_", "."))
                    ' Example: "report_txt.encrypt" becomes "report_txt", which has no dot, so it
                    ' is restored as "report.txt". "my_notes.v2.txt.encrypt" becomes
                    ' "my_notes.v2.txt" and keeps its underscore.
                    Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = strOutputDecrypt)

                    Dim bytKey As Byte() = CreateKey(txtPassEncryptDecrypt.Text)
                    Dim bytIV As Byte() = CreateIV(txtPassEncryptDecrypt.Text)

                    ' With a wrong password the padding check fails: the partial output is
                    ' deleted, the .encrypt file stays, and the file counts as failed.
                    Dim Done As Boolean = EncryptOrDecryptFile(strFileToDecrypt, lblNameFileDestinationToEnCrypt.Text, bytKey, bytIV, CryptoAction.ActionDecrypt)

                    If CancelAction Then
                        BWDecrypt.CancelAsync()
                        Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = "")
                        Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                        Exit For
                    End If

                    If Done Then NumberOfFiles = NumberOfFiles + 1 Else FilesFailed = FilesFailed + 1
                    Invoke(Sub() lblNumberOfFiles.Text = "Files decrypted: " & NumberOfFiles & "/" & filessource)

                End If
            Next

            ' As in encryption, every nested directory is visited once and its own files are read
            ' non-recursively.
            For Each SD As IO.DirectoryInfo In DirInfo.GetDirectories("*", SearchOption.AllDirectories) 'Check if exists directories on the folder main.
                If CancelAction Then Exit For

                For Each F As IO.FileInfo In SD.GetFiles 'return the files for decrypt and rename.

                    Dim strRight As String = RightChar(F.FullName, 8)

                    If strRight <> ".encrypt" Then

                        Invoke(Sub() lblMessagesInfo.Text = "This file '" & F.FullName & "' not encrypted.")

                    Else

                        strFileToDecrypt = F.FullName
                        strOutputDecrypt = strFileToDecrypt
                        Invoke(Sub() lblNameFileToEnCrypt.Text = strOutputDecrypt)
                        strOutputDecrypt = strOutputDecrypt.Remove(strOutputDecrypt.Length - 8)
                        If Not Path.GetFileName(strOutputDecrypt).Contains(".") Then strOutputDecrypt = Path.Combine(Path.GetDirectoryName(strOutputDecrypt), Path.GetFileName(strOutputDecrypt).Replace("_", "."))
                        Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = strOutputDecrypt)
                        Dim bytKey As Byte() = CreateKey(txtPassEncryptDecrypt.Text)
                        Dim bytIV As Byte() = CreateIV(txtPassEncryptDecrypt.Text)


                        Dim Done As Boolean = EncryptOrDecryptFile(strFileToDecrypt, lblNameFileDestinationToEnCrypt.Text, bytKey, bytIV, CryptoAction.ActionDecrypt)

                        If CancelAction Then
                            BWDecrypt.CancelAsync()
                            Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = "")
                            Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                            Exit For
                        End If
                        If Done Then NumberOfFiles = NumberOfFiles + 1 Else FilesFailed = FilesFailed + 1
                        Invoke(Sub() lblNumberOfFiles.Text = "Files decrypted: " & NumberOfFiles & "/" & filessource)
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same summary and control restore as the encryption handler, using the decryption wording for
    ''' failures and success.
    ''' </summary>
    Private Sub BWDecrypt_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWDecrypt.RunWorkerCompleted
        If CancelAction = True Then
            lblMessagesInfo.Text = "Decrypting cancel by user."
        ElseIf FilesFailed > 0 Then
            lblMessagesInfo.Text = FilesFailed & " file(s) cannot be decrypted."
        Else

            lblMessagesInfo.Text = "Decryption Complete."

        End If

        lblNameFileDestinationToEnCrypt.Text = ""
        lblNameFileToEnCrypt.Text = ""
        ControlBox = True
        PanelEnDeCrypt.Enabled = True
    End Sub

    ''' <summary>
    ''' Sets the system, hidden and archive attributes, then adds a deny FullControl rule for the
    ''' current user name. BeginCheckFiles, btnDecrypt_Click and btnUnlockFolder_Click each remove
    ''' that rule again.
    ''' </summary>
    Private Sub btnLockFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtFolderPath.Text = "" Then
            MsgBox("Please choose a folder...", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim strPath = txtFolderPath.Text
        If My.Computer.FileSystem.DirectoryExists(strPath) Then

            Shell("attrib.exe +s +h +a """ & txtFolderPath.Text & """", AppWinStyle.Hide)
            Shell("attrib.exe +s +h +a """ & txtFolderPath.Text & """", AppWinStyle.Hide)

            Dim ac As System.Security.AccessControl.FileSystemSecurity = IO.File.GetAccessControl(txtFolderPath.Text)
            ac.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Environment.UserName, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Deny))

            IO.File.SetAccessControl(txtFolderPath.Text, ac)
            lblMessagesInfo.Text = "Folder locked."

        Else
        End If
    End Sub

    ''' <summary>
    ''' Reverses btnLockFolder_Click in the opposite order: the deny rule is removed first, then the
    ''' attributes are cleared.
    ''' </summary>
    Private Sub btnUnlockFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txtFolderPath.Text = "" Then
            MsgBox("Please choose a folder...", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim strPath = txtFolderPath.Text
        If My.Computer.FileSystem.DirectoryExists(strPath) Then

            Dim ac As System.Security.AccessControl.FileSystemSecurity = IO.File.GetAccessControl(strPath)
            ac.RemoveAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Environment.UserName, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Deny))
            IO.File.SetAccessControl(strPath, ac)

            Shell("attrib.exe -s -h -a """ & txtFolderPath.Text & """", AppWinStyle.Hide)
            Shell("attrib.exe -s -h -a """ & txtFolderPath.Text & """", AppWinStyle.Hide)
            lblMessagesInfo.Text = "Folder unlocked."

        Else
        End If
    End Sub
    ''' <summary>
    ''' After the dialog, the selected path is copied into the box and counted. BeginCheckFiles
    ''' shows "Must select folder." when the path does not exist, for example when it is empty.
    ''' </summary>
    Private Sub btnBrowseFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFolder.Click

        CancelAction = False
        FBD.ShowDialog()

        txtFolderPath.Text = FBD.SelectedPath

        ThreadCheckFilesOnFolder = New System.Threading.Thread(AddressOf BeginCheckFiles)
        ThreadCheckFilesOnFolder.Priority = Threading.ThreadPriority.Lowest
        ThreadCheckFilesOnFolder.Start()

    End Sub

    ''' <summary>
    ''' Emptying both password boxes fires their TextChanged handlers; two empty boxes match and
    ''' enable the buttons, but the click handlers still refuse an empty password.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        txtFolderPath.Text = ""
        txtPassEncryptDecrypt.Text = ""
        txtPassEncryptDecrypt2.Text = ""
        lblMessagesInfo.Text = ""
        lblNumberOfFiles.Text = ""
    End Sub

    ''' <summary>
    ''' Only the flag is set here: the running worker finishes its current file first. The panel
    ''' stays disabled while either worker is busy, and RunWorkerCompleted re-enables it.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CancelAction = True
        PanelEnDeCrypt.Enabled = Not BWEnCrypt.IsBusy And Not BWDecrypt.IsBusy
        ControlBox = True
    End Sub

    ''' <summary>
    ''' Runs on its own thread: it removes the deny rule, counts every file under the folder into
    ''' filessource and updates the labels. It re-enables the panel only when neither worker is
    ''' busy, since it can run alongside an active run.
    ''' </summary>
    Private Sub BeginCheckFiles()
        If My.Computer.FileSystem.DirectoryExists(txtFolderPath.Text) Then
            Dim strPath As String

            Invoke(Sub() PanelEnDeCrypt.Enabled = False)
            Invoke(Sub() lblMessagesInfo.Text = "Checking files. Please wait...")

            strPath = txtFolderPath.Text

            If txtFolderPath.Text = "" Then
                Exit Sub
            End If

            Dim ac As System.Security.AccessControl.FileSystemSecurity = IO.File.GetAccessControl(strPath)
            ac.RemoveAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Environment.UserName, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Deny))
            IO.File.SetAccessControl(strPath, ac)

            ' The count includes every file at any depth, skipped ones too. Example: with 10 files
            ' of which 4 already end in ".encrypt", an encryption run reaches at most "Files
            ' encrypted: 6/10".
            filessource = My.Computer.FileSystem.GetFiles(txtFolderPath.Text, FileIO.SearchOption.SearchAllSubDirectories).Count

            Invoke(Sub() lblNumberOfFiles.Text = "Files founded: " & filessource)
            Invoke(Sub() lblMessagesInfo.Text = "Files checked complete.")


            Invoke(Sub() PanelEnDeCrypt.Enabled = Not BWEnCrypt.IsBusy And Not BWDecrypt.IsBusy)

        Else
            MsgBox("Must select folder.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Only txtPassEncryptDecrypt feeds CreateKey and CreateIV. This second box is a confirmation,
    ''' and both buttons stay disabled until the two texts are equal.
    ''' </summary>
    Private Sub txtPassEncryptDecrypt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassEncryptDecrypt2.TextChanged
        If txtPassEncryptDecrypt.Text = txtPassEncryptDecrypt2.Text Then
            lblInfoPassword.ForeColor = Color.Red
            lblInfoPassword.Text = "Encrypt - Descrypt Key (match)"
            btnEncrypt.Enabled = True
            btnDecrypt.Enabled = True

        Else
            lblInfoPassword.ForeColor = Color.DarkGreen
            lblInfoPassword.Text = "Encrypt - Descrypt Key"
            btnEncrypt.Enabled = False
            btnDecrypt.Enabled = False

        End If
    End Sub


    ''' <summary>
    ''' The same comparison runs from both boxes so that typing in either one re-evaluates the
    ''' match.
    ''' </summary>
    Private Sub txtPassEncryptDecrypt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassEncryptDecrypt.TextChanged
        If txtPassEncryptDecrypt.Text = txtPassEncryptDecrypt2.Text Then
            lblInfoPassword.ForeColor = Color.Red
            lblInfoPassword.Text = "Encrypt - Descrypt Key (match)"
            btnEncrypt.Enabled = True
            btnDecrypt.Enabled = True
        Else
            lblInfoPassword.ForeColor = Color.DarkGreen
            lblInfoPassword.Text = "Encrypt - Descrypt Key"
            btnEncrypt.Enabled = False
            btnDecrypt.Enabled = False
        End If
    End Sub

    'Function to return the right string based on the length given by the user.
    Function RightChar(ByVal value As String, ByVal length As Integer) As String
        ' Returns the last length characters; Substring throws ArgumentOutOfRangeException when
        ' value is shorter than length.
        Return value.Substring(value.Length - length)
    End Function
End Class
