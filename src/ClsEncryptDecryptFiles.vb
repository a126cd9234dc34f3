Imports System.IO
Imports System.Text
Imports System.Security.Cryptography
Public Class ClsEncryptDecryptFiles
    ''' <summary>
    ''' Holds the passphrase; each call to Encryption or Decryption hashes it again, so changing
    ''' KeyStr between calls changes the key used for the next file.
    ''' </summary>
    Private KeyValue As String
    Public Sub New(_KEY As String)
        Me.KeyStr = _KEY
    End Sub

    Public Property KeyStr As String
        Get
            Return Me.KeyValue
        End Get
        Set
            Me.KeyValue = Value
        End Set
    End Property


    ''' <summary>
    ''' Reads the whole file into memory and returns the ciphertext without writing anything, so the
    ''' caller decides where the bytes go.
    ''' </summary>
    Public Function Encryption(Path As String) As Byte()
        Dim input As Byte() = File.ReadAllBytes(Path)
        Dim rm As New RijndaelManaged()
        Dim SHA256 As New SHA256Cng()
        Dim Key() As Byte
        Try
            ' Hashing the ASCII bytes of the passphrase with SHA-256 always yields 32 bytes, a
            ' 256-bit key whatever the passphrase length.
            Key = SHA256.ComputeHash(ASCIIEncoding.ASCII.GetBytes(KeyStr))
            rm.Key = Key
            ' ECB needs no IV, so the same key alone reverses it; default PKCS7 padding rounds
            ' output up to whole 16-byte blocks, e.g. a 100-byte file becomes 112 bytes and an
            ' empty file 16.
            rm.Mode = CipherMode.ECB
            Using cTransform As ICryptoTransform = rm.CreateEncryptor()
                Dim cipherText() As Byte = cTransform.TransformFinalBlock(input, 0, input.Length)
                Return cipherText
            End Using
        Catch ex As Exception

        Finally
            ' Finally also runs after the Return inside Using, so both algorithm objects are
            ' released on every path.
            rm.Dispose()
            SHA256.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Input must be Encryption output under the same passphrase; a wrong key or unencrypted file
    ''' usually fails the padding check with a CryptographicException, rethrown to the caller.
    ''' </summary>
    Public Function Decryption(Path As String) As Byte()
        Dim input As Byte() = File.ReadAllBytes(Path)
        Dim RM As New RijndaelManaged()
        Dim SHA256 As New SHA256Cng()
        Dim Key() As Byte
        Try
            Key = SHA256.ComputeHash(ASCIIEncoding.ASCII.GetBytes(KeyStr))
            RM.Key = Key
            RM.Mode = CipherMode.ECB
            Using cTransform As ICryptoTransform = RM.CreateDecryptor()
                Dim plainText() As Byte = cTransform.TransformFinalBlock(input, 0, input.Length)
                Return plainText
            End Using
        Catch ex As Exception
            Throw
        Finally
            RM.Dispose()
            SHA256.Dispose()
        End Try
    End Function

End Class
