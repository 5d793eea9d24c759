''' <summary>
''' Renames an entry of one of Form1's lists: mit is "FELADAT" (tasks, TaskNames), "PROGRAM"
''' (program backups, PathItems) or "BECS" (unpack entries, becslist). ListBox1 holds the names in
''' slot order from 1, so list index k is slot k + 1.
''' </summary>
Public Class atnevez
    Public mit As String

    Private Sub gomb()
        Button1.Enabled = TextBox1.Text <> "" And ListBox1.SelectedIndex > -1
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        If ListBox1.SelectedIndex > -1 Then TextBox1.Text = ListBox1.SelectedItem
        gomb()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        gomb()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer = ListBox1.SelectedIndex
        Select Case mit
            Case "FELADAT"
                Form1.TaskNames(i + 1) = TextBox1.Text
                Form1.irog1()
            Case "PROGRAM"
                Form1.PathItems(i + 1) = TextBox1.Text
                Form1.irog2()
            Case "BECS"
                Form1.becslist(i + 1) = TextBox1.Text
                Form1.irog3()
        End Select
        ListBox1.Items(i) = TextBox1.Text
        ListBox1.SelectedIndex = i
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
