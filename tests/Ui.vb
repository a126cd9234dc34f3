Imports System.IO
Imports System.Threading
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ui
    ' Shows the form on this thread as the program's message loop would: its Load runs, and its
    ' BackgroundWorkers report back through the messages that PumpUntil pumps.
    Function Shown(Of T As Form)(ByVal form As T) As T
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        form.Show()
        Return form
    End Function

    ' Pumps messages until the condition has held for half a second (a file-check thread may still be starting).
    Sub PumpUntil(ByVal condition As Func(Of Boolean))
        Dim total As Stopwatch = Stopwatch.StartNew()
        Dim held As Stopwatch = Stopwatch.StartNew()
        Do While held.ElapsedMilliseconds < 500
            Application.DoEvents()
            Thread.Sleep(10)
            If Not condition() Then held.Restart()
            If total.Elapsed.TotalSeconds > 30 Then Throw New TimeoutException("The form did not finish.")
        Loop
    End Sub

    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "security-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
