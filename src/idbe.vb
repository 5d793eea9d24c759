''' <summary>
''' Schedule editor of one Időzítés entry. Form7 fills it from Form1's arrays for slot mi; OK writes
''' the values back into the same slot.
''' </summary>
Public Class idbe
    ''' <summary>
    ''' Index of the entry in each of Form1's per-entry arrays, set before the form is shown.
    ''' </summary>
    Public mi As Integer
    Public ritkment As String
    ''' <summary>
    ''' ritkment and gyakment hold the folders chosen for the two kinds of save; when empty, Button3
    ''' leaves Form1's stored folder unchanged.
    ''' </summary>
    Public gyakment As String

    Private Function tallozas(ByVal hely As String) As String
        ' The dialog opens at the current folder; cancelling or choosing nothing returns hely
        ' unchanged.
        FolderBrowserDialog1.SelectedPath = hely
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK And FolderBrowserDialog1.SelectedPath <> "" Then
            Return FolderBrowserDialog1.SelectedPath.Replace("/", "\")
        End If
        Return hely
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ritkment = tallozas(ritkment)
        Label5.Text = "Mentés helye: " & ritkment
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        gyakment = tallozas(gyakment)
        Label1.Text = "Mentés helye: " & gyakment
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim szuro As String = InputBox("Szűrő, például *.txt;*.doc;", "Szűrő", Label6.Text)
        ' Every pattern ends in ";", as the copy reads them (Form1.bt1).
        If szuro <> "" And Not szuro.EndsWith(";") Then szuro = szuro & ";"
        ' Cancelling the InputBox gives an empty string, which keeps the old filter.
        If szuro <> "" Then Label6.Text = szuro
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form1.idozit(mi) = ComboBox1.Text
        ' The hour is the text before the first ":"; the added ":" makes InStr always find one,
        ' e.g. "16:30" gives "16" and "7" gives InStr("7:", ":") = 2, so "7".
        Form1.Hours(mi) = ComboBox2.Text.Substring(0, InStr(ComboBox2.Text & ":", ":") - 1)
        Form1.perc(mi) = ComboBox3.Text
        Form1.utana(mi) = CheckBox1.Checked
        Form1.RareEnabled(mi) = CheckBox2.Checked
        Form1.FrequentEnabled(mi) = CheckBox3.Checked
        Form1.FrequentIntervals(mi) = NumericUpDown1.Value
        Form1.FrequentUnits(mi) = ComboBox6.Text
        If ritkment <> "" Then Form1.hovamentritka(mi) = ritkment
        If gyakment <> "" Then Form1.hovamentgyakori(mi) = gyakment
        Form1.Filters(mi) = Label6.Text
        ' Hidden rather than closed, so the same form object stays for the next entry.
        Me.Hide()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Hide()
    End Sub
End Class
