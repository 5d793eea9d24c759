''' <summary>
''' How often, in minutes, Timer2 looks for incoming files (Form1.CheckFrequency).
''' </summary>
Public Class beallitgyakori

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.CheckFrequency = NumericUpDown1.Value
        Me.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub
End Class
