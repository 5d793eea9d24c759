''' <summary>
''' Login. The fields make a sajatfelhasznalo.skr line, which Form1.bejelentkezes checks on the
''' central server, or on the user's own FTP or SFTP server (CheckBox2, CheckBox3). fel is the
''' user logged in, ch whether automatic login is on.
''' </summary>
Public Class bejelentkez
    Public fel As String
    Public ch As Boolean

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        GroupBox1.Enabled = CheckBox2.Checked
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim sor As String
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MsgBox("Adja meg a felhasználónevét és a jelszavát!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If CheckBox2.Checked Then
            sor = TextBox1.Text & "<>" & TextBox2.Text & "<>" & IIf(CheckBox3.Checked, "SFTP", "FTP") & "<>" & TextBox3.Text & "<>" & TextBox5.Text & "<>" & TextBox4.Text & "<>" & TextBox6.Text & "<>"
        Else
            sor = TextBox1.Text & "<>" & TextBox2.Text & "<>" & "normal" & "<>"
        End If
        Button2.Enabled = False
        Form1.felhasznalonev = ""
        Form1.bejelentkezes(sor)
        Button2.Enabled = True
        If Form1.felhasznalonev = TextBox1.Text Then
            fel = TextBox1.Text
            ch = CheckBox1.Checked
            Form1.sajatfelhasznaloir(IIf(ch, sor, ""))
            Form1.AutoLoginMenuItem.Checked = ch
            Form1.Text = "Szinkronizálás  -  Bejelentkezve: " + fel
            Me.Close()
        Else
            Form1.Text = "Szinkronizálás  -  Nincs bejelentkezve"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
