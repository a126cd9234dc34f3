' Stand-in for Windows folder security (README: "Stand-ins"), compiled into the program only when not
' building on Windows. Mono cannot read or change a folder's access rules, so these types, declared
' under the framework's names, take the place of the framework's in this program: a Deny rule for
' full control stands as the owner's read, write and execute bits cleared (Mono.Posix reads and sets them).
Imports Mono.Unix

Namespace Global.System.IO
    Friend NotInheritable Class File
        Public Shared Function GetAccessControl(ByVal path As String) As Global.System.Security.AccessControl.FileSystemSecurity
            Dim security As New Global.System.Security.AccessControl.FileSystemSecurity
            security.Denied = (New UnixFileInfo(path).FileAccessPermissions And FileAccessPermissions.UserReadWriteExecute) = 0
            Return security
        End Function

        Public Shared Sub SetAccessControl(ByVal path As String, ByVal security As Global.System.Security.AccessControl.FileSystemSecurity)
            Dim info As New UnixFileInfo(path)
            If security.Denied Then
                info.FileAccessPermissions = info.FileAccessPermissions And Not FileAccessPermissions.UserReadWriteExecute
            Else
                info.FileAccessPermissions = info.FileAccessPermissions Or FileAccessPermissions.UserReadWriteExecute
            End If
        End Sub

        ' This type hides the framework's File in this program, so ClsEncryptDecryptFiles's call is passed on.
        Public Shared Function ReadAllBytes(ByVal path As String) As Byte()
            Return Global.Microsoft.VisualBasic.FileIO.FileSystem.ReadAllBytes(path)
        End Function
    End Class
End Namespace

Namespace Global.System.Security.AccessControl
    Friend Class FileSystemSecurity
        ' True while a Deny rule for full control stands.
        Public Denied As Boolean

        Public Sub AddAccessRule(ByVal rule As FileSystemAccessRule)
            If rule.AccessControlType = AccessControlType.Deny AndAlso rule.FileSystemRights = FileSystemRights.FullControl Then Denied = True
        End Sub

        Public Sub RemoveAccessRule(ByVal rule As FileSystemAccessRule)
            If rule.AccessControlType = AccessControlType.Deny AndAlso rule.FileSystemRights = FileSystemRights.FullControl Then Denied = False
        End Sub
    End Class
End Namespace
