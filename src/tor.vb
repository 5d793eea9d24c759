''' <summary>
''' Deletes the logged-in user: after the password is checked, "<user>.skr" is removed from where
''' login reads it, and the program logs out.
''' </summary>
Public Class tor

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Without a logged-in user there is no user file to name.
        If Form1.felhasznalonev = "" Then
            MsgBox("Nincs bejelentkezve!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' The password is compared with the one Form1 kept at login, not with the server.
        If TextBox2.Text <> Form1.Password Then
            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Biztosan törli a(z) " & Form1.felhasznalonev & " felhasználót?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Try
            ' The protocol and server data of the current login decide where the file is deleted;
            ' if this fails, the local login state is left as it was.
            Form1.cseretorol(Form1.felhasznalonev & ".skr", Form1.Protocol, Form1.FtpHost, Form1.FtpPassword, Form1.FtpUser, Form1.szervermappa)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Form1.felhasznalonev = ""
        ' An empty line takes the place of any saved automatic login, so the deleted user is not
        ' logged in at the next start.
        Form1.sajatfelhasznaloir("")
        Form1.AutoLoginMenuItem.Checked = False
        Form1.Text = "Szinkronizálás  -  Nincs bejelentkezve"
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
