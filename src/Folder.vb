Imports System.Security
Imports System.Security.AccessControl
Imports System.Security.Cryptography
Imports System.IO
Imports System.Threading
Public Class Folder
    ''' <summary>
    ''' Shared with EncryptOrDecryptFile: BWEnCrypt_DoWork sets it to the current source path before
    ''' each call, and after a successful encryption the source is deleted through this field rather
    ''' than through the strInputFile parameter, so the two must name the same file.
    ''' </summary>
    Dim strFileToEncrypt As String
    Dim strFileToDecrypt As String
    Dim strOutputEncrypt As String
    Dim strOutputDecrypt As String

    ''' <summary>
    ''' Kept as fields rather than locals so the general Catch in EncryptOrDecryptFile can close
    ''' whichever stream was opened before deleting the partial output.
    ''' </summary>
    Dim fsInput As System.IO.FileStream
    Dim fsOutput As System.IO.FileStream
    Dim ThreadCheckFilesOnFolder As Thread
    ''' <summary>
    ''' Set to True only by btnCancel_Click on the UI thread. The workers poll it after each file,
    ''' and it is reset at the start of each DoWork and by btnBrowseFolder_Click.
    ''' </summary>
    Dim CancelAction As Boolean
    ''' <summary>
    ''' Total file count in the chosen folder and all its subfolders, written by BeginCheckFiles on
    ''' its own thread. It is the denominator in the "Files encrypted/decrypted: n/total" labels.
    ''' </summary>
    Dim filessource As Integer = 0
    ''' <summary>
    ''' Success counter, reset by the click handlers before RunWorkerAsync so each run starts from
    ''' zero.
    ''' </summary>
    Dim NumberOfFiles As Double
    Dim FilesFailed As Integer
    Private Enum CryptoAction
        ActionEncrypt = 1
        ActionDecrypt = 2
    End Enum
    Dim csCryptoStream As CryptoStream

    Private Sub Folder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Lets the worker threads read txtFolderPath.Text, txtPassEncryptDecrypt.Text and
        ' lblNameFileDestinationToEnCrypt.Text directly, while their writes to controls still go
        ' through Invoke.
        Control.CheckForIllegalCrossThreadCalls = False
        Me.Text = "Folder Lock And Unlock" & My.Application.Info.Version.ToString
        Show()
    End Sub

    ''' <summary>
    ''' The key depends only on the password, so decryption can rebuild it. Each character is cut to
    ''' its low 8 bits (for example 'A' gives 65) and the bytes are hashed with SHA-512, which gives
    ''' 64 bytes. The first 32 of those become a 256-bit key. For an empty password the upper bound
    ''' is -1, which declares an empty array, but both click handlers refuse an empty password
    ''' first.
    ''' </summary>
    Private Function CreateKey(ByVal strPassword As String) As Byte()
        Dim chrData() As Char = strPassword.ToCharArray
        Dim bytDataToHash(chrData.GetUpperBound(0)) As Byte

        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = CByte(Asc(chrData(i)) And 255)
        Next

        Dim SHA512 As New SHA512Managed
        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)

        Dim bytKey(31) As Byte

        For i As Integer = 0 To 31
            bytKey(i) = bytResult(i)
        Next

        Return bytKey
    End Function

    ''' <summary>
    ''' Uses the same hash as CreateKey but takes bytes 32 to 47, so the key and the IV never share
    ''' hash bytes: bytResult(32) becomes bytIV(0) and bytResult(47) becomes bytIV(15). Sixteen
    ''' bytes match the 128-bit block size that RijndaelManaged uses by default.
    ''' </summary>
    Private Function CreateIV(ByVal strPassword As String) As Byte()
        Dim chrData() As Char = strPassword.ToCharArray
        Dim bytDataToHash(chrData.GetUpperBound(0)) As Byte

        For i As Integer = 0 To chrData.GetUpperBound(0)
            bytDataToHash(i) = CByte(Asc(chrData(i)) And 255)
        Next

        Dim SHA512 As New SHA512Managed
        Dim bytResult As Byte() = SHA512.ComputeHash(bytDataToHash)

        Dim bytIV(15) As Byte

        For i As Integer = 32 To 47
            bytIV(i - 32) = bytResult(i)
        Next

        Return bytIV
    End Function

    ''' <summary>
    ''' Streams the input through a CryptoStream that writes into the output file and returns True
    ''' on success. It returns False after any caught exception, and it runs on a BackgroundWorker
    ''' thread, which is why every control update goes through Invoke. On success the source is
    ''' deleted. On a general failure the file named in lblNameFileDestinationToEnCrypt.Text is
    ''' deleted; the callers set that label to the output path just before calling.
    ''' </summary>
    Private Function EncryptOrDecryptFile(ByVal strInputFile As String, _
                                     ByVal strOutputFile As String, _
                                     ByVal bytKey() As Byte, _
                                     ByVal bytIV() As Byte, _
                                     ByVal Direction As CryptoAction) As Boolean
        Try
            fsInput = New System.IO.FileStream(strInputFile, IO.FileMode.Open, IO.FileAccess.Read)
            ' OpenOrCreate does not truncate, so without SetLength(0) the tail of an older, longer
            ' file at this path would remain after the new output.
            fsOutput = New System.IO.FileStream(strOutputFile, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
            fsOutput.SetLength(0)
            ' The upper bound 4096 declares 4097 elements; Read fills at most the first 4096.
            Dim bytBuffer(4096) As Byte 'holds a block of bytes for processing
            Dim lngBytesProcessed As Long = 0 'running count of bytes processed
            Dim lngFileLength As Long = fsInput.Length 'the input file's length
            Dim intBytesInCurrentBlock As Integer 'current bytes being processed

            ' RijndaelManaged defaults to a 128-bit block with CBC and PKCS7 padding. With the
            ' 32-byte key this is AES-256, and the encrypted output is padded to the next multiple
            ' of 16, so a 4096-byte file becomes 4112 bytes.
            Dim RMCrypto As New RijndaelManaged()
            Invoke(Sub() pbStatus.Value = 0)
            Invoke(Sub() pbStatus.Maximum = 100)
            ' Both directions use Write mode on the output stream. When decrypting, the ciphertext
            ' is pushed into the decryptor and the plaintext comes out into fsOutput.
            Select Case Direction
                Case CryptoAction.ActionEncrypt
                    csCryptoStream = _
                        New CryptoStream(fsOutput, _
                            RMCrypto.CreateEncryptor(bytKey, bytIV), _
                            CryptoStreamMode.Write)
                Case CryptoAction.ActionDecrypt
                    csCryptoStream = _
                        New CryptoStream(fsOutput, _
                            RMCrypto.CreateDecryptor(bytKey, bytIV), _
                            CryptoStreamMode.Write)
            End Select

            ' The loop stops once the running count reaches the length read at the start. For
            ' example, a 10000-byte file gives reads of 4096, 4096 and 1808, and CInt of 40.96,
            ' 81.92 and 100 sets the bar to 41, 82 and 100.
            While lngBytesProcessed < lngFileLength
                intBytesInCurrentBlock = fsInput.Read(bytBuffer, 0, 4096)
                csCryptoStream.Write(bytBuffer, 0, intBytesInCurrentBlock)
                lngBytesProcessed = lngBytesProcessed + intBytesInCurrentBlock
                Invoke(Sub() pbStatus.Value = CInt(lngBytesProcessed / lngFileLength * 100))
            End While

            ' Closing the CryptoStream flushes the final padded block. When decrypting with a
            ' wrong password, the padding check usually fails here, which jumps to the general
            ' Catch so the half-written output is removed.
            csCryptoStream.Close()
            fsInput.Close()
            fsOutput.Close()

            ' Deleting happens only after all streams are closed, because an open file cannot be
            ' deleted.
            If Direction = CryptoAction.ActionEncrypt Then
                Dim fileToDelete As New IO.FileInfo(strFileToEncrypt)
                fileToDelete.Delete()
            End If
            If Direction = CryptoAction.ActionDecrypt Then
                Dim fileToDelete As New IO.FileInfo(strInputFile)
                fileToDelete.Delete()
            End If

            If Direction = CryptoAction.ActionEncrypt Then

                Invoke(Sub() lblMessagesInfo.Text = "Encryption Complete. Total bytes processed = " & lngBytesProcessed.ToString)
                Invoke(Sub() pbStatus.Value = 0)

            Else
                Invoke(Sub() lblMessagesInfo.Text = "Decryption Complete. Total bytes processed = " & lngBytesProcessed.ToString)
                Invoke(Sub() pbStatus.Value = 0)
            End If
            Return True
        Catch ioEx As System.Exception When Err.Number = 53
            Invoke(Sub() lblMessagesInfo.Text = "Please check to make sure the path and filename are correct and if the file exists.")
        Catch ex As System.Exception

            ' The streams are closed first so the partial output file is no longer held open when
            ' it is deleted below.
            If fsInput IsNot Nothing Then fsInput.Close()
            If fsOutput IsNot Nothing Then fsOutput.Close()

            If Direction = CryptoAction.ActionDecrypt Then
                ' The label holds the output path set by the caller, so this removes the
                ' incomplete decrypted file and keeps the .encrypt source.
                Dim fileToDelete As New IO.FileInfo(lblNameFileDestinationToEnCrypt.Text)
                fileToDelete.Delete()
                Invoke(Sub() pbStatus.Value = 0)
                Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                Invoke(Sub() lblMessagesInfo.Text = "This file cannot be decrypted.")
            Else
                Dim fileToDelete As New IO.FileInfo(lblNameFileDestinationToEnCrypt.Text)
                fileToDelete.Delete()
                Invoke(Sub() pbStatus.Value = 0)
                Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                Invoke(Sub() lblMessagesInfo.Text = "This file cannot be encrypted.")
            End If

        End Try
        ' Reached only after one of the Catch branches.
        Return False
    End Function

    ''' <summary>
    ''' The counting thread and the worker start together, so the "n/total" label may show the
    ''' previous filessource until BeginCheckFiles finishes counting. The ControlBox and panel are
    ''' disabled to stop a second start while the worker is busy; RunWorkerCompleted turns them back
    ''' on.
    ''' </summary>
    Private Sub btnEncrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncrypt.Click
        If txtFolderPath.Text = "" Then
            MsgBox("Please choose a folder")
        ElseIf txtPassEncryptDecrypt.Text = "" Then
            MsgBox("Please enter encrypt password")
        ElseIf My.Computer.FileSystem.DirectoryExists(txtFolderPath.Text) Then
            Me.ThreadCheckFilesOnFolder = New Threading.Thread(AddressOf BeginCheckFiles)
            Me.ThreadCheckFilesOnFolder.Priority = Threading.ThreadPriority.Lowest
            Me.ThreadCheckFilesOnFolder.Start()
            Me.ControlBox = False
            Me.PanelEnDeCrypt.Enabled = False
            NumberOfFiles = 0
            FilesFailed = 0
            BWEnCrypt.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Processes the top-level files first, then every subfolder at any depth through
    ''' AllDirectories, each through its own GetFiles, so each file is visited once. Names
    ''' containing no underscore get their dots turned into underscores: "report.v2.txt" becomes
    ''' "report_v2_txt.encrypt", while "my_notes.txt" becomes "my_notes.txt.encrypt".
    ''' </summary>
    Private Sub BWEnCrypt_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWEnCrypt.DoWork
        CancelAction = False
        Dim DI As New IO.DirectoryInfo(txtFolderPath.Text)
        If DI.Exists Then
            For Each F As IO.FileInfo In DI.GetFiles
                ' Eight characters is the length of ".encrypt", so already-encrypted files are
                ' skipped rather than encrypted twice.
                Dim strRight As String = RightChar(F.FullName, 8)
                If strRight = ".encrypt" Then
                    Invoke(Sub() lblMessagesInfo.Text = "This file '" & F.FullName & "' not decrypted.")
                    Continue For
                End If
                strFileToEncrypt = F.FullName
                strOutputEncrypt = strFileToEncrypt
                Invoke(Sub() lblNameFileToEnCrypt.Text = strOutputEncrypt)
                'A name with an underscore keeps its dots, so that decrypting can give it back
                If Not F.Name.Contains("_") Then strOutputEncrypt = Path.Combine(Path.GetDirectoryName(strOutputEncrypt), Path.GetFileName(strOutputEncrypt).Replace("."c, "_"c))
                Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = strOutputEncrypt & ".encrypt")
                ' The key and IV are rebuilt from the password for every file; the same password
                ' always gives the same pair.
                Dim bytKey() As Byte = CreateKey(txtPassEncryptDecrypt.Text)
                Dim bytIV() As Byte = CreateIV(txtPassEncryptDecrypt.Text)
                ' The output path is read back from the label. Invoke above is synchronous, so the
                ' label already holds this file's destination.
                Dim Done As Boolean = EncryptOrDecryptFile(strFileToEncrypt, lblNameFileDestinationToEnCrypt.Text, bytKey, bytIV, CryptoAction.ActionEncrypt)
                ' Cancel is checked only after a file is fully processed, so the current file
                ' always finishes and is not counted in either total.
                If CancelAction = True Then
                    BWEnCrypt.CancelAsync()
                    Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = "")
                    Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                    Exit For
                End If
                If Done Then NumberOfFiles += 1 Else FilesFailed += 1
                Invoke(Sub() lblNumberOfFiles.Text = "Files encrypted: " & NumberOfFiles & "/" & filessource)
            Next


            ' The cancel check here is needed because the Exit For inside the file loop leaves
            ' only that inner loop.
            For Each S As IO.DirectoryInfo In DI.GetDirectories("*", SearchOption.AllDirectories)
                If CancelAction = True Then Exit For
                For Each F As IO.FileInfo In S.GetFiles
                    Dim strRight As String = RightChar(F.FullName, 8)
                    If strRight = ".encrypt" Then
                        Invoke(Sub() lblMessagesInfo.Text = "This file '" & F.FullName & "' not decrypted.")
                        Continue For
                    End If
                    strFileToEncrypt = F.FullName
                    strOutputEncrypt = strFileToEncrypt
                    Invoke(Sub() lblNameFileToEnCrypt.Text = strOutputEncrypt)
                    If Not F.Name.Contains("_") Then strOutputEncrypt = Path.Combine(Path.GetDirectoryName(strOutputEncrypt), Path.GetFileName(strOutputEncrypt).Replace("."c, "_"c))
                    Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = strOutputEncrypt & ".encrypt")
                    Dim bytKey() As Byte = CreateKey(txtPassEncryptDecrypt.Text)
                    Dim bytIV() As Byte = CreateIV(txtPassEncryptDecrypt.Text)
                    Dim Done As Boolean = EncryptOrDecryptFile(strFileToEncrypt, lblNameFileDestinationToEnCrypt.Text, bytKey, bytIV, CryptoAction.ActionEncrypt)
                    If CancelAction = True Then
                        BWEnCrypt.CancelAsync()
                        Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = "")
                        Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                        Exit For
                    End If
                    If Done Then NumberOfFiles += 1 Else FilesFailed += 1
                    Invoke(Sub() lblNumberOfFiles.Text = "Files encrypted: " & NumberOfFiles & "/" & filessource)
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread, so the labels are set directly. A cancel takes priority over
    ''' failures, and failures take priority over the success message.
    ''' </summary>
    Private Sub BWEnCrypt_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWEnCrypt.RunWorkerCompleted
        If CancelAction = True Then
            lblMessagesInfo.Text = "Decrypting cancel by user."
        ElseIf FilesFailed > 0 Then
            lblMessagesInfo.Text = FilesFailed & " file(s) cannot be encrypted."
        Else
            lblMessagesInfo.Text = "Encryption Complete."
        End If
        lblNameFileDestinationToEnCrypt.Text = ""
        lblNameFileToEnCrypt.Text = ""
        Me.ControlBox = True
        Me.PanelEnDeCrypt.Enabled = True
    End Sub

    ''' <summary>
    ''' Before decrypting, it removes the deny rule and clears the system, hidden and archive
    ''' attributes that btnLockFolder_Click adds, so files in a locked folder can be read. Shell
    ''' starts attrib.exe without waiting for it to finish.
    ''' </summary>
    Private Sub btnDecrypt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDecrypt.Click
        If txtFolderPath.Text = "" Then
            MsgBox("Please choose a folder...")
        ElseIf txtPassEncryptDecrypt.Text = "" Then
            MsgBox("Please enter decrypt password.")
        ElseIf My.Computer.FileSystem.DirectoryExists(txtFolderPath.Text) Then

            Dim path As String = txtFolderPath.Text
            Dim ac As FileSystemSecurity = IO.File.GetAccessControl(path)
            ' RemoveAccessRule removes a matching Deny FullControl rule for the current user name
            ' and does nothing when no such rule is present.
            ac.RemoveAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Environment.UserName, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Deny))

            IO.File.SetAccessControl(path, ac)

            Shell("attrib.exe -s -h -a " & ControlChars.Quote & txtFolderPath.Text & ControlChars.Quote, AppWinStyle.Hide)
            Shell("attrib.exe -s -h -a " & ControlChars.Quote & txtFolderPath.Text & ControlChars.Quote, AppWinStyle.Hide)


            Me.ThreadCheckFilesOnFolder = New Threading.Thread(AddressOf BeginCheckFiles)
            Me.ThreadCheckFilesOnFolder.Priority = Threading.ThreadPriority.Lowest
            Me.ThreadCheckFilesOnFolder.Start()
            Me.ControlBox = False
            Me.PanelEnDeCrypt.Enabled = False
            NumberOfFiles = 0
            FilesFailed = 0
            BWDecrypt.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors BWEnCrypt_DoWork but handles only files ending in ".encrypt". A name left with no
    ''' dot after the suffix is removed has its underscores turned back into dots:
    ''' "report_v2_txt.encrypt" gives "report.v2.txt", while "my_notes.txt.encrypt" gives
    ''' "my_notes.txt".
    ''' </summary>
    Private Sub BWDecrypt_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWDecrypt.DoWork
        CancelAction = False
        Dim DI As New IO.DirectoryInfo(txtFolderPath.Text)
        If DI.Exists Then
            For Each F As IO.FileInfo In DI.GetFiles
                Dim strRight As String = RightChar(F.FullName, 8)
                If strRight <> ".encrypt" Then
                    Invoke(Sub() lblMessagesInfo.Text = "This file '" & F.FullName & "' not encrypted.")
                    Continue For
                End If
                strFileToDecrypt = F.FullName
                strOutputDecrypt = strFileToDecrypt
                Invoke(Sub() lblNameFileToEnCrypt.Text = strOutputDecrypt)
                ' The check above guarantees the ".encrypt" suffix is present, so removing the
                ' last 8 characters strips exactly that suffix.
                strOutputDecrypt = strOutputDecrypt.Remove(strOutputDecrypt.Length - 8)
                'Underscores stand for dots only in a name without dots
                If Not Path.GetFileName(strOutputDecrypt).Contains(".") Then strOutputDecrypt = Path.Combine(Path.GetDirectoryName(strOutputDecrypt), Path.GetFileName(strOutputDecrypt).Replace("_"c, "."c))
                Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = strOutputDecrypt)
                Dim bytKey() As Byte = CreateKey(txtPassEncryptDecrypt.Text)
                Dim bytIV() As Byte = CreateIV(txtPassEncryptDecrypt.Text)
                ' On success the .encrypt input is deleted; on failure it is kept and the partial
                ' output is removed.
                Dim Done As Boolean = EncryptOrDecryptFile(strFileToDecrypt, lblNameFileDestinationToEnCrypt.Text, bytKey, bytIV, CryptoAction.ActionDecrypt)
                If CancelAction = True Then
                    BWDecrypt.CancelAsync()
                    Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = "")
                    Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                    Exit For
                End If
                If Done Then NumberOfFiles += 1 Else FilesFailed += 1
                Invoke(Sub() lblNumberOfFiles.Text = "Files decrypted: " & NumberOfFiles & "/" & filessource)
            Next
            For Each S As IO.DirectoryInfo In DI.GetDirectories("*", SearchOption.AllDirectories)
                If CancelAction = True Then Exit For
                For Each F As IO.FileInfo In S.GetFiles
                    Dim strRight As String = RightChar(F.FullName, 8)
                    If strRight <> ".encrypt" Then
                        Invoke(Sub() lblMessagesInfo.Text = "This file '" & F.FullName & "' not encrypted.")
                        Continue For
                    End If
                    strFileToDecrypt = F.FullName
                    strOutputDecrypt = strFileToDecrypt
                    Invoke(Sub() lblNameFileToEnCrypt.Text = strOutputDecrypt)
                    strOutputDecrypt = strOutputDecrypt.Remove(strOutputDecrypt.Length - 8)
                    If Not Path.GetFileName(strOutputDecrypt).Contains(".") Then strOutputDecrypt = Path.Combine(Path.GetDirectoryName(strOutputDecrypt), Path.GetFileName(strOutputDecrypt).Replace("_"c, "."c))
                    Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = strOutputDecrypt)
                    Dim bytKey() As Byte = CreateKey(txtPassEncryptDecrypt.Text)
                    Dim bytIV() As Byte = CreateIV(txtPassEncryptDecrypt.Text)
                    Dim Done As Boolean = EncryptOrDecryptFile(strFileToDecrypt, lblNameFileDestinationToEnCrypt.Text, bytKey, bytIV, CryptoAction.ActionDecrypt)
                    If CancelAction = True Then
                        BWDecrypt.CancelAsync()
                        Invoke(Sub() lblNameFileDestinationToEnCrypt.Text = "")
                        Invoke(Sub() lblNameFileToEnCrypt.Text = "")
                        Exit For
                    End If
                    If Done Then NumberOfFiles += 1 Else FilesFailed += 1
                    Invoke(Sub() lblNumberOfFiles.Text = "Files decrypted: " & NumberOfFiles & "/" & filessource)
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same priority as in BWEnCrypt_RunWorkerCompleted: cancel first, then the failure count, then
    ''' success.
    ''' </summary>
    Private Sub BWDecrypt_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWDecrypt.RunWorkerCompleted
        If CancelAction = True Then
            lblMessagesInfo.Text = "Decrypting cancel by user."
        ElseIf FilesFailed > 0 Then
            lblMessagesInfo.Text = FilesFailed & " file(s) cannot be decrypted."
        Else
            lblMessagesInfo.Text = "Decryption Complete."
        End If
        lblNameFileDestinationToEnCrypt.Text = ""
        lblNameFileToEnCrypt.Text = ""
        Me.ControlBox = True
        Me.PanelEnDeCrypt.Enabled = True
    End Sub

    ''' <summary>
    ''' Locking sets the system, hidden and archive attributes through attrib.exe, then adds a Deny
    ''' FullControl rule for the current user name. btnUnlockFolder_Click, btnDecrypt_Click and
    ''' BeginCheckFiles all remove that rule again.
    ''' </summary>
    Private Sub btnLockFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLockFolder.Click
        If txtFolderPath.Text = "" Then
            MsgBox("Please choose a folder...")
        Else
            Dim path As String = txtFolderPath.Text
            If My.Computer.FileSystem.DirectoryExists(path) Then

                Shell("attrib.exe +s +h +a " & ControlChars.Quote & txtFolderPath.Text & ControlChars.Quote, AppWinStyle.Hide)
                Shell("attrib.exe +s +h +a " & ControlChars.Quote & txtFolderPath.Text & ControlChars.Quote, AppWinStyle.Hide)

                Dim ac As FileSystemSecurity = IO.File.GetAccessControl(txtFolderPath.Text)

                ac.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Environment.UserName, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Deny))

                IO.File.SetAccessControl(txtFolderPath.Text, ac)
                lblMessagesInfo.Text = "Folder locked."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reverses btnLockFolder_Click in the opposite order: the deny rule is removed first, then the
    ''' attributes are cleared.
    ''' </summary>
    Private Sub btnUnlockFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnlockFolder.Click
        If txtFolderPath.Text = "" Then
            MsgBox("Please choose a folder...")
        Else
            Dim path As String = txtFolderPath.Text
            If My.Computer.FileSystem.DirectoryExists(path) Then

                Dim ac As FileSystemSecurity = IO.File.GetAccessControl(path)
                ac.RemoveAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Environment.UserName, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Deny))

                IO.File.SetAccessControl(path, ac)

                Shell("attrib.exe -s -h -a " & ControlChars.Quote & txtFolderPath.Text & ControlChars.Quote, AppWinStyle.Hide)
                Shell("attrib.exe -s -h -a " & ControlChars.Quote & txtFolderPath.Text & ControlChars.Quote, AppWinStyle.Hide)

                lblMessagesInfo.Text = "Folder unlocked."
            End If
        End If
    End Sub


    ''' <summary>
    ''' Copies SelectedPath without checking the dialog result, then recounts files. If the path is
    ''' empty or missing, BeginCheckFiles shows "Must select folder.".
    ''' </summary>
    Private Sub btnBrowseFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFolder.Click
        CancelAction = False
        FBD.ShowDialog()
        txtFolderPath.Text = FBD.SelectedPath
        Me.ThreadCheckFilesOnFolder = New Threading.Thread(AddressOf BeginCheckFiles)
        Me.ThreadCheckFilesOnFolder.Priority = Threading.ThreadPriority.Lowest
        Me.ThreadCheckFilesOnFolder.Start()

    End Sub

    ''' <summary>
    ''' The workers notice the flag only after the current file completes. The panel normally stays
    ''' disabled while a worker is busy, and RunWorkerCompleted enables it again.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CancelAction = True
        Me.PanelEnDeCrypt.Enabled = Not BWEnCrypt.IsBusy And Not BWDecrypt.IsBusy
        Me.ControlBox = True
    End Sub

    ''' <summary>
    ''' Runs on its own lowest-priority thread and also starts alongside each worker. It removes the
    ''' deny rule so the folder can be listed, then counts files recursively. It re-enables the
    ''' panel only when neither worker is busy, so it does not unlock the controls during a run.
    ''' </summary>
    Private Sub BeginCheckFiles()
        If My.Computer.FileSystem.DirectoryExists(txtFolderPath.Text) Then
            Invoke(Sub() Me.PanelEnDeCrypt.Enabled = False)


            Invoke(Sub() lblMessagesInfo.Text = "Checking files. Please wait...")
            Dim path As String = txtFolderPath.Text
            If txtFolderPath.Text = "" Then
                Exit Sub
            End If

            Dim ac As FileSystemSecurity = IO.File.GetAccessControl(path)
            ac.RemoveAccessRule(New System.Security.AccessControl.FileSystemAccessRule(Environment.UserName, System.Security.AccessControl.FileSystemRights.FullControl, System.Security.AccessControl.AccessControlType.Deny))
            IO.File.SetAccessControl(path, ac)

            ' The count includes files of any kind. A folder with 3 plain files and 2 .encrypt
            ' files shows "Files encrypted: 3/5" after encrypting.
            filessource = My.Computer.FileSystem.GetFiles(txtFolderPath.Text, FileIO.SearchOption.SearchAllSubDirectories).Count
            Invoke(Sub() lblNumberOfFiles.Text = "Files founded: " & filessource)
            Invoke(Sub() lblMessagesInfo.Text = "Files checked complete.")
            Invoke(Sub() Me.PanelEnDeCrypt.Enabled = Not BWEnCrypt.IsBusy And Not BWDecrypt.IsBusy)
        Else
            MsgBox("Must select folder.")
        End If
    End Sub

    ''' <summary>
    ''' The two password handlers are identical, so editing either box re-checks the match. Encrypt
    ''' and Decrypt are enabled only while both boxes hold the same text. When both are empty they
    ''' also match, but the click handlers then reject the empty password.
    ''' </summary>
    Private Sub txtPassEncryptDecrypt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassEncryptDecrypt2.TextChanged
        If txtPassEncryptDecrypt.Text = txtPassEncryptDecrypt2.Text Then
            lblInfoPassword.ForeColor = System.Drawing.Color.Red
            lblInfoPassword.Text = "Encrypt - Descrypt Key (match)"
            btnEncrypt.Enabled = True
            btnDecrypt.Enabled = True
        Else
            lblInfoPassword.ForeColor = System.Drawing.Color.DarkGreen
            lblInfoPassword.Text = "Encrypt - Descrypt Key"
            btnEncrypt.Enabled = False
            btnDecrypt.Enabled = False
        End If
    End Sub

    Private Sub txtPassEncryptDecrypt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassEncryptDecrypt.TextChanged
        If txtPassEncryptDecrypt.Text = txtPassEncryptDecrypt2.Text Then
            lblInfoPassword.ForeColor = System.Drawing.Color.Red
            lblInfoPassword.Text = "Encrypt - Descrypt Key (match)"
            btnEncrypt.Enabled = True
            btnDecrypt.Enabled = True
        Else
            lblInfoPassword.ForeColor = System.Drawing.Color.DarkGreen
            lblInfoPassword.Text = "Encrypt - Descrypt Key"
            btnEncrypt.Enabled = False
            btnDecrypt.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns the last length characters: "C:\a\b.encrypt" with 8 gives ".encrypt". Substring
    ''' throws ArgumentOutOfRangeException when value is shorter than length.
    ''' </summary>
    Public Function RightChar(ByVal value As String, ByVal length As Integer) As String
        Return value.Substring(value.Length - length)
    End Function

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
    End Sub
End Class
