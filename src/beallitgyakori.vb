''' <summary>
''' How often, in minutes, Timer2 looks for incoming files (Form1.CheckFrequency). Shown with
''' ShowDialog; its buttons end it with a DialogResult: under Mono a modal form ended by Hide()
''' leaves the forms it disabled (Form1) disabled.
''' </summary>
Public Class beallitgyakori

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.CheckFrequency = NumericUpDown1.Value
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
