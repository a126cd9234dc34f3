Imports System.Threading
Imports Xunit

Public Class FrmEncryptDecryptTests
    <Fact>
    Sub EncryptChangesItsButtonsOnTheFormsThread()
        Using form As FrmEncryptDecrypt = Shown(New FrmEncryptDecrypt())
            Dim threads As New Concurrent.ConcurrentBag(Of Integer)
            ' Records the thread each Enabled change of the encrypt button runs on.
            AddHandler form.ToolStripButtonEncrypt.EnabledChanged, Sub() threads.Add(Thread.CurrentThread.ManagedThreadId)
            form.ToolStripButtonEncrypt.PerformClick()
            ' Pumping lets changes queued from a worker reach the form.
            PumpUntil(Function() Not threads.IsEmpty)
            Assert.All(threads, Sub(id) Assert.Equal(Thread.CurrentThread.ManagedThreadId, id))
        End Using
    End Sub
End Class
