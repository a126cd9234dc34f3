Imports System.Text

Public Class Form2
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' The bitmap drawn from the file is what both Button2 and HideMessage work on.
            PictureBox1.Image = New Bitmap(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If PictureBox1.Image Is Nothing Then
            MsgBox("Please choose an image.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TextBox1.Text = "" Then
            MsgBox("Please enter a message.", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' HideMessage writes into a copy, so the picture on screen keeps its original bits, and
        ' Nothing means the message did not fit.
        Dim result As Bitmap = HideMessage(PictureBox1.Image, TextBox1.Text)
        If result Is Nothing Then
            MsgBox("The message is too long for this image.", MsgBoxStyle.OkOnly)
        ElseIf SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' PNG is lossless, so every changed lowest bit survives saving; a lossy format would
            ' alter them.
            result.Save(SaveFileDialog1.FileName, Imaging.ImageFormat.Png)
            MsgBox("The message is hidden in " & SaveFileDialog1.FileName, MsgBoxStyle.OkOnly)
        End If
    End Sub

    'Hides the message's UTF-8 bytes, after their 32-bit length, one bit in the lowest bit of each colour of each pixel in turn.
    'Returns Nothing when the message does not fit the image.
    Public Function HideMessage(ByVal image As Bitmap, ByVal message As String) As Bitmap
        Dim text As Byte() = Encoding.UTF8.GetBytes(message)
        ' BitConverter puts the length first in the machine's byte order, so "Hi" becomes 4 length
        ' bytes plus 2 text bytes, 48 bits in all.
        Dim data As Byte() = BitConverter.GetBytes(text.Length).Concat(text).ToArray()
        ' Each pixel carries three bits: a 10 x 10 image holds 300, so at most 37 bytes fit.
        If data.Length * 8L > image.Width * image.Height * 3L Then Return Nothing

        Dim result As New Bitmap(image)
        For i As Integer = 0 To data.Length * 8 - 1
            ' Bit i goes to pixel i \ 3 in row order: with width 40, bit 125 lands in pixel 41,
            ' that is x = 1, y = 1, blue channel.
            Dim x As Integer = (i \ 3) Mod result.Width
            Dim y As Integer = (i \ 3) \ result.Width
            Dim c As Color = result.GetPixel(x, y)
            Dim rgb() As Integer = {c.R, c.G, c.B}
            ' Bytes are written most significant bit first: bit 9 is bit 6 of byte 1.
            rgb(i Mod 3) = (rgb(i Mod 3) And &HFE) Or ((data(i \ 8) >> (7 - i Mod 8)) And 1)
            ' Alpha is carried over untouched; only R, G and B take bits.
            result.SetPixel(x, y, Color.FromArgb(c.A, rgb(0), rgb(1), rgb(2)))
        Next
        Return result
    End Function
End Class
