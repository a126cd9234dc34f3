''' <summary>
''' Form3 shows one of three other forms inside Panel2, picked by its buttons; switchpanel empties
''' the panel, makes the chosen form a child control, adds it and shows it.
''' </summary>
Public Class Form3
    Sub switchpanel(ByVal panel As Form)
        Panel2.Controls.Clear()
        ' A form must stop being top-level before it can be added to a control collection; adding
        ' it while still top-level throws.
        panel.TopLevel = False
        Panel2.Controls.Add(panel)
        panel.Show()
        ' Folder starts CenterScreen: a hosted screen stands at the panel's corner instead.
        panel.Location = Point.Empty
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        switchpanel(Form1)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        switchpanel(Folder)
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        switchpanel(stenohome)
    End Sub
End Class
