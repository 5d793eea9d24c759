''' <summary>
''' Changes the logged-in user's password: the old one is checked, and "<user>.skr" is written
''' again with the new one where login reads it.
''' </summary>
Public Class jelszo

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If TextBox1.Text <> Form1.Password Then
            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBox2.Text = "" Or TextBox2.Text <> TextBox3.Text Then
            MsgBox("A két új jelszó nem egyezik!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Try
            Form1.jelszofeltolt(Form1.felhasznalonev, TextBox2.Text, Form1.Protocol, Form1.FtpHost, Form1.FtpPassword, Form1.FtpUser, Form1.szervermappa)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Form1.Password = TextBox2.Text
        If Form1.AutoLoginMenuItem.Checked Then Form1.sajatfelhasznalomentes(Form1.honnanindul & "\sajatfelhasznalo.skr")
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
