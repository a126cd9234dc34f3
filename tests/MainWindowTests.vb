Imports Xunit

Public Class MainWindowTests
    <Fact>
    Sub EachButtonPutsItsScreenIntoThePanel()
        Using main As Form3 = Shown(New Form3())
            main.Button1.PerformClick()
            ' Each click leaves exactly one control in the panel, of the screen's type.
            Assert.IsType(Of Form1)(Assert.Single(main.Panel2.Controls.Cast(Of Control)()))
            main.Button2.PerformClick()
            Dim folder As Control = Assert.Single(main.Panel2.Controls.Cast(Of Control)())
            Assert.IsType(Of Folder)(folder)
            ' The hosted screen sits at the panel's corner, not where its start position would put
            ' it.
            Assert.Equal(Point.Empty, folder.Location)
            main.Button3.PerformClick()
            Dim screen As Control = Assert.Single(main.Panel2.Controls.Cast(Of Control)())
            Assert.IsType(Of stenohome)(screen)
            ' The screen is shown, not only added.
            Assert.True(screen.Visible)
        End Using
    End Sub
End Class
