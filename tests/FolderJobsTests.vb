Imports System.IO
Imports Mono.Unix
Imports Xunit

Public Class FolderJobsTests
    Private Shared Function FilesIn(ByVal folder As String) As String()
        ' Paths are cut to what follows the folder, keeping their leading slash, and sorted so
        ' assertions do not depend on enumeration order.
        Return Directory.GetFiles(folder, "*", SearchOption.AllDirectories).Select(Function(f) f.Substring(folder.Length)).OrderBy(Function(f) f).ToArray()
    End Function

    ''' <summary>
    ''' Both key boxes get the same key, since differing keys leave the buttons disabled.
    ''' </summary>
    Private Shared Sub Run(ByVal form As Form1, ByVal key As String, ByVal button As Button)
        form.txtPassEncryptDecrypt.Text = key
        form.txtPassEncryptDecrypt2.Text = key
        button.PerformClick()
        ' Waits until both workers are idle and the panel is enabled again, which ends a run.
        PumpUntil(Function() Not form.BWEnCrypt.IsBusy AndAlso Not form.BWDecrypt.IsBusy AndAlso form.PanelEnDeCrypt.Enabled)
    End Sub

    <Fact>
    Sub Form1EncryptsAndDecryptsAFolderWithASubfolder()
        Dim folder As String = NewFolder()
        ' The subfolder's name contains ".encrypted" to check that folder names are left as they
        ' are.
        Directory.CreateDirectory(Path.Combine(folder, "sub/deeper.encrypted"))
        Dim data As New Dictionary(Of String, Byte()) From {
            {"/a.txt", Text.Encoding.UTF8.GetBytes("plain text")},
            {"/b.bin", Enumerable.Range(0, 10000).Select(Function(i) CByte(i * 7 Mod 256)).ToArray()},
            {"/my_file.txt", Text.Encoding.UTF8.GetBytes("underscore")},
            {"/sub/c.txt", Text.Encoding.UTF8.GetBytes("in the subfolder")},
            {"/sub/deeper.encrypted/d.txt", Text.Encoding.UTF8.GetBytes("two levels down")}}
        For Each item In data
            FileIO.FileSystem.WriteAllBytes(folder & item.Key, item.Value, False)
        Next

        Using form As Form1 = Shown(New Form1())
            ' Mono's Windows Forms does not carry a worker's change over to the form's thread: the form must.
            Dim threads As New Concurrent.ConcurrentBag(Of Integer)
            ' Each change to these labels records the thread it ran on.
            For Each label As Label In {form.lblMessagesInfo, form.lblNumberOfFiles, form.lblNameFileToEnCrypt, form.lblNameFileDestinationToEnCrypt}
                AddHandler label.TextChanged, Sub() threads.Add(Threading.Thread.CurrentThread.ManagedThreadId)
            Next
            form.txtFolderPath.Text = folder
            Run(form, "secret", form.btnEncrypt)
            ' Encrypted files have the dot before the extension turned into an underscore plus
            ' ".encrypt", except the name that already holds an underscore, which keeps its dot.
            Assert.Equal({"/a_txt.encrypt", "/b_bin.encrypt", "/my_file.txt.encrypt", "/sub/c_txt.encrypt", "/sub/deeper.encrypted/d_txt.encrypt"}, FilesIn(folder))
            ' A size different from the plain file shows the content was transformed rather than
            ' copied.
            Assert.NotEqual(data("/b.bin").Length, New FileInfo(folder & "/b_bin.encrypt").Length)

            Run(form, "secret", form.btnDecrypt)
            ' Decryption brings back every original name.
            Assert.Equal(data.Keys.OrderBy(Function(k) k), FilesIn(folder))
            For Each item In data
                Assert.Equal(item.Value, FileIO.FileSystem.ReadAllBytes(folder & item.Key))
            Next
            Assert.NotEmpty(threads)
            ' Every label change ran on the test's thread, which is the form's thread.
            Assert.All(threads, Sub(id) Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, id))
        End Using
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Sub Form1KeysThatDifferAWrongKeyAndClear()
        Dim folder As String = NewFolder()
        FileIO.FileSystem.WriteAllText(Path.Combine(folder, "a.txt"), "keep me", False)

        Using form As Form1 = Shown(New Form1())
            form.txtPassEncryptDecrypt.Text = "one"
            form.txtPassEncryptDecrypt2.Text = "two"
            ' Differing keys disable both buttons before any folder is chosen.
            Assert.False(form.btnEncrypt.Enabled)
            Assert.False(form.btnDecrypt.Enabled)

            form.txtFolderPath.Text = folder
            Run(form, "right", form.btnEncrypt)
            Dim messages As New List(Of String)
            ' Only messages from the wrong-key run are collected.
            AddHandler form.lblMessagesInfo.TextChanged, Sub() messages.Add(form.lblMessagesInfo.Text)
            Run(form, "wrong", form.btnDecrypt)
            ' With the wrong key the encrypted file stays in place.
            Assert.Equal({"/a_txt.encrypt"}, FilesIn(folder))
            Assert.Contains("1 file(s) cannot be decrypted.", messages)
            Assert.DoesNotContain("Decryption Complete.", messages)
            Run(form, "right", form.btnDecrypt)
            ' The right key then restores the original text.
            Assert.Equal("keep me", FileIO.FileSystem.ReadAllText(Path.Combine(folder, "a.txt")))

            ' Button1 empties the path, both keys and both labels.
            form.Button1.PerformClick()
            For Each field As Control In {form.txtFolderPath, form.txtPassEncryptDecrypt, form.txtPassEncryptDecrypt2, form.lblMessagesInfo, form.lblNumberOfFiles}
                Assert.Equal("", field.Text)
            Next
        End Using
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Sub Form1GoesOnPastAFileItCannotOpen()
        Dim folder As String = NewFolder()
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        FileIO.FileSystem.WriteAllText(Path.Combine(folder, "a.txt"), "in use", False)
        FileIO.FileSystem.WriteAllText(Path.Combine(folder, "sub/b.txt"), "free", False)

        ' FileShare.None holds a.txt open for the whole block, so the form cannot open it while
        ' the other file still gets encrypted.
        Using form As Form1 = Shown(New Form1()), inUse As New FileStream(Path.Combine(folder, "a.txt"), FileMode.Open, FileAccess.Read, FileShare.None)
            form.txtFolderPath.Text = folder
            Run(form, "key", form.btnEncrypt)
            Assert.Equal({"/a.txt", "/sub/b_txt.encrypt"}, FilesIn(folder))
            Assert.Equal("1 file(s) cannot be encrypted.", form.lblMessagesInfo.Text)
        End Using
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Sub Form1CancelStopsEveryFolderAndTheNextRunStartsAfresh()
        Dim folder As String = NewFolder()
        For Each name As String In {"a.txt", "s1/x.txt", "s2/y.txt"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(folder, name)))
            FileIO.FileSystem.WriteAllText(Path.Combine(folder, name), name, False)
        Next

        Using form As Form1 = Shown(New Form1())
            Dim openWhileBusy As Boolean = False
            ' Records whether the panel was re-enabled while the encrypt worker still ran.
            AddHandler form.PanelEnDeCrypt.EnabledChanged, Sub() openWhileBusy = openWhileBusy Or (form.PanelEnDeCrypt.Enabled And form.BWEnCrypt.IsBusy)
            ' Cancel as the first file starts: the run ends after it.
            Dim cancel As EventHandler = Sub() If form.lblNameFileToEnCrypt.Text <> "" Then form.btnCancel.PerformClick()
            ' Once the first file's name shows, the cancel button is clicked from within the
            ' label's change.
            AddHandler form.lblNameFileToEnCrypt.TextChanged, cancel
            form.txtFolderPath.Text = folder
            Run(form, "key", form.btnEncrypt)
            ' Only a.txt is encrypted: cancelling stops the subfolders too.
            Assert.Equal({"/a_txt.encrypt", "/s1/x.txt", "/s2/y.txt"}, FilesIn(folder))
            Assert.False(openWhileBusy)

            RemoveHandler form.lblNameFileToEnCrypt.TextChanged, cancel
            ' The next run encrypts the rest and leaves a_txt.encrypt as it was.
            Run(form, "key", form.btnEncrypt)
            Assert.Equal({"/a_txt.encrypt", "/s1/x_txt.encrypt", "/s2/y_txt.encrypt"}, FilesIn(folder))
        End Using
        Directory.Delete(folder, True)
    End Sub

    Private Shared Function OwnerBits(ByVal folder As String) As FileAccessPermissions
        ' Only the owner's read, write and execute bits are compared.
        Return New UnixFileInfo(folder).FileAccessPermissions And FileAccessPermissions.UserReadWriteExecute
    End Function

    Private Shared Function Attributes(ByVal folder As String) As String
        ' getfattr prints just the value of the folder's user.attrib extended attribute.
        Dim getfattr As Process = Process.Start(New ProcessStartInfo("getfattr", "--only-values -n user.attrib """ & folder & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Dim value As String = getfattr.StandardOutput.ReadToEnd()
        getfattr.WaitForExit()
        ' A nonzero exit, such as when the attribute is absent, gives Nothing.
        Return If(getfattr.ExitCode = 0, value, Nothing)
    End Function

    <Fact>
    Sub FolderLocksAndUnlocks()
        Dim folder As String = NewFolder()
        Using form As Folder = Shown(New Folder())
            form.txtFolderPath.Text = folder
            form.btnLockFolder.PerformClick()
            ' Locking clears all three owner bits.
            Assert.Equal(CType(0, FileAccessPermissions), OwnerBits(folder))
            ' The attribute is polled, since it may be written after the click returns.
            PumpUntil(Function() Attributes(folder) = "ahs")

            form.btnUnlockFolder.PerformClick()
            Assert.Equal(FileAccessPermissions.UserReadWriteExecute, OwnerBits(folder))
            ' Unlocking removes the attribute again.
            PumpUntil(Function() Attributes(folder) Is Nothing)
        End Using
        Directory.Delete(folder, True)
    End Sub
End Class
