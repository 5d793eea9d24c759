''' <summary>
''' The download notice. Form1's LFEL timer grows and fades it in at the corner of the screen; a
''' click closes it.
''' </summary>
Public Class lf

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Form1.LFEL.Enabled = False
        Me.Hide()
    End Sub
End Class
