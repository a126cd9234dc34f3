''' <summary>
''' Embeds one child form at a time in Panel2: each button passes a form to switchpanel, which
''' empties the panel, then adds and shows it.
''' </summary>
Public Class stenohome
    Sub switchpanel(ByVal panel As Form)
        Panel2.Controls.Clear()
        ' A Form must stop being top-level before it can be added to another control's Controls
        ' collection, otherwise Add throws.
        panel.TopLevel = False
        Panel2.Controls.Add(panel)
        panel.Show()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        switchpanel(Form2)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        switchpanel(Form4)
    End Sub
End Class
