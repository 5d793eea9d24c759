''' <summary>
''' The about window of the Súgó menu.
''' </summary>
Public Class nevjegy

    Private Sub nevjegy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = "Verzió: " & Application.ProductVersion & vbNewLine & "Mappák másolása, szinkronizálása, mentése és küldése."
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Hide()
    End Sub
End Class
