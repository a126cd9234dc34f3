Imports System.IO
Imports System.Threading
Public Class FrmEncryptDecrypt
    ''' <summary>
    ''' Kept parallel to CheckedListBoxListFiles: index i here matches list item i, which Encrypt
    ''' and Decrypt rely on when checking items by index.
    ''' </summary>
    Dim LstFiles As New List(Of FileInfo)
    ''' <summary>
    ''' One shared instance, so every file is encrypted and decrypted with the same derived key.
    ''' </summary>
    Dim EncryptDecryptFiles As New ClsEncryptDecryptFiles("VB.NET")
    Private Sub ToolStripFolder_Click(sender As Object, e As EventArgs) Handles ToolStripFolder.Click
        Dim FileOpen As New OpenFileDialog
        FileOpen.Multiselect = True
        FileOpen.Filter = "Application|*.exe|Icon|*.ico|Image|*.jpg"
        If FileOpen.ShowDialog() = DialogResult.OK Then
            ' Selections are appended, so picking a file twice lists it twice and a run processes
            ' it twice.
            For Each FileItem As String In FileOpen.FileNames
                Dim infoFileItem = New FileInfo(FileItem)
                LstFiles.Add(infoFileItem)
                CheckedListBoxListFiles.Items.Add(infoFileItem.Name)
            Next
            LblCountFile.Text = "عدد الملفات: " & LstFiles.Count
        End If
    End Sub

    Private Sub ToolStripButtonEncrypt_Click(sender As Object, e As EventArgs) Handles ToolStripButtonEncrypt.Click
        ' Work runs on a separate thread so the form stays responsive; control updates go through
        ' Invoke.
        Dim Thr As New Thread(AddressOf Encrypt)
        Thr.Start()
    End Sub

    Private Sub ToolStripDecrypt_Click(sender As Object, e As EventArgs) Handles ToolStripDecrypt.Click
        Dim Thr As New Thread(AddressOf Decrypt)
        Thr.Start()
    End Sub

    Private Sub FrmEncryptDecrypt_Load(sender As Object, e As EventArgs) Handles Me.Load
        CheckForIllegalCrossThreadCalls = False
    End Sub

    Public Sub Encrypt()
        ' Toggling the buttons steers the user toward alternating runs, since encrypting a file
        ' twice needs two decryptions to restore it.
        Invoke(Sub() ToolStripButtonEncrypt.Enabled = False)
        Invoke(Sub() ToolStripDecrypt.Enabled = True)
        ' Files are processed in list order; a failure on one shows its message and the loop moves
        ' on.
        For i As Integer = 0 To LstFiles.Count - 1
            Try
                Dim FileBytes() As Byte = EncryptDecryptFiles.Encryption(LstFiles(i).FullName)
                If FileBytes.Length > 0 Then
                    ' Overwrites the original in place (append False), so its content is
                    ' recoverable only by decrypting with the same passphrase.
                    My.Computer.FileSystem.WriteAllBytes(LstFiles(i).FullName, FileBytes, False)
                    ' Copying the loop index gives each lambda its own value rather than the
                    ' shared loop variable.
                    Dim Item As Integer = i
                    Invoke(Sub() CheckedListBoxListFiles.SetItemCheckState(Item, CheckState.Checked))
                    Invoke(Sub() CheckedListBoxListFiles.SetSelected(Item, True))
                End If
            Catch ex As Exception
                Invoke(Sub() MsgBox(ex.Message))
            End Try
            Thread.Sleep(100)
        Next
    End Sub

    Public Sub Decrypt()
        Invoke(Sub() ToolStripButtonEncrypt.Enabled = True)
        Invoke(Sub() ToolStripDecrypt.Enabled = False)
        For i As Integer = 0 To LstFiles.Count - 1
            Try
                Dim FileBytes() As Byte = EncryptDecryptFiles.Decryption(LstFiles(i).FullName)
                If FileBytes.Length > 0 Then
                    ' Writes the recovered original bytes back over the encrypted file.
                    My.Computer.FileSystem.WriteAllBytes(LstFiles(i).FullName, FileBytes, False)
                    Dim Item As Integer = i
                    Invoke(Sub() CheckedListBoxListFiles.SetItemCheckState(Item, CheckState.Checked))
                    Invoke(Sub() CheckedListBoxListFiles.SetSelected(Item, True))
                End If
            Catch ex As Exception
                Invoke(Sub() MsgBox(ex.Message))
            End Try
            Thread.Sleep(100)
        Next
    End Sub

    Private Sub CheckedListBoxListFiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBoxListFiles.SelectedIndexChanged

    End Sub
End Class
