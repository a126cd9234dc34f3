Imports Xunit

Public Class SteganographyTests
    Private Shared Function Opaque(ByVal width As Integer, ByVal height As Integer, ByVal colour As Color) As Bitmap
        Dim image As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(image)
            g.Clear(colour)
        End Using
        Return image
    End Function

    <Fact>
    Sub HiddenMessageReadsBack()
        ' Mixed scripts make many characters take two to four UTF-8 bytes, testing the byte-level
        ' round trip.
        Const message As String = "Grüße aus Köln, ¿qué tal? Привет 秘密"
        ' 40 x 30 pixels give 3600 bits, plenty for this message.
        Using image As Bitmap = Opaque(40, 30, Color.SteelBlue)
            Assert.Equal(message, New Form4().ReadMessage(New Form2().HideMessage(image, message)))
        End Using
    End Sub

    <Fact>
    Sub NoMessageAndTooLongAMessageAreRefused()
        ' 10 x 10 pixels hold 300 bits: the 32-bit length and 33 bytes.
        Using image As Bitmap = Opaque(10, 10, Color.White)
            ' White pixels have every low bit set, so the length reads as -1 and is refused.
            Assert.Null(New Form4().ReadMessage(image))
            Assert.Null(New Form2().HideMessage(image, New String("x"c, 34)))
            ' 33 bytes fit exactly and read back intact.
            Assert.Equal(New String("x"c, 33), New Form4().ReadMessage(New Form2().HideMessage(image, New String("x"c, 33))))
        End Using
        Using image As Bitmap = Opaque(3, 3, Color.White)
            ' 3 x 3 pixels hold 27 bits, fewer than the length needs.
            Assert.Null(New Form4().ReadMessage(image))
        End Using
    End Sub
End Class
