Imports System.Text

Public Class Form4
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            PictureBox1.Image = New Bitmap(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If PictureBox1.Image Is Nothing Then
            MsgBox("Please choose an image.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' ReadMessage only looks at low bits, so any image yields either some text or Nothing.
        Dim message As String = ReadMessage(PictureBox1.Image)
        If message Is Nothing Then
            MsgBox("This image holds no message.", MsgBoxStyle.OkOnly)
        Else
            TextBox1.Text = message
        End If
    End Sub

    'Reads back what Form2.HideMessage hid: a 32-bit length, then that many UTF-8 bytes.
    'Returns Nothing when the length is zero or does not fit the image's pixels.
    Public Function ReadMessage(ByVal image As Bitmap) As String
        ' Capacity is in bits, three per pixel, counted as Long.
        Dim capacity As Long = image.Width * image.Height * 3L
        ' A 3 x 3 image gives 27 bits, too few for the 32-bit length.
        If capacity < 32 Then Return Nothing

        Dim data(3) As Byte
        Dim i As Integer = 0
        ' The bound grows once the length is known and data is enlarged, so the same loop goes on
        ' through the message bits.
        Do While i < data.Length * 8
            ' Uses the same pixel and channel order as HideMessage, so the bits come back in the
            ' order they were written.
            Dim c As Color = image.GetPixel((i \ 3) Mod image.Width, (i \ 3) \ image.Width)
            Dim rgb() As Byte = {c.R, c.G, c.B}
            ' Each byte starts at zero and takes its bits most significant first by Or.
            data(i \ 8) = data(i \ 8) Or CByte((rgb(i Mod 3) And 1) << (7 - i Mod 8))
            i += 1
            If i = 32 Then
                Dim length As Integer = BitConverter.ToInt32(data, 0)
                ' An all-white image reads four bytes of all ones, a length of -1, and is refused;
                ' 33 bytes need (4 + 33) * 8 = 296 bits, within 300 for 10 x 10.
                If length <= 0 OrElse (4L + length) * 8 > capacity Then Return Nothing
                ' Preserve keeps the four length bytes and adds room for exactly length more.
                ReDim Preserve data(3 + length)
            End If
        Loop
        ' Skips the length prefix and decodes only the message bytes.
        Return Encoding.UTF8.GetString(data, 4, data.Length - 4)
    End Function
End Class
