''' <summary>
''' Registers a new user: "<user>.skr", whose first line is the password, goes to the central
''' server, or to the user's own FTP or SFTP server (CheckBox1, CheckBox2), where login reads it.
''' Then the program logs in as the new user.
''' </summary>
Public Class ujfelhasznalo

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        GroupBox1.Enabled = CheckBox1.Checked
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim protokoll As String = "", host As String = ""
        ' A name with a dot would never show in the address book, since felvesz skips names with
        ' any dot but the one of ".skr".
        If TextBox1.Text = "" Or TextBox2.Text = "" Or InStr(TextBox1.Text, ".") <> 0 Then
            MsgBox("Adjon meg egy pont nélküli felhasználónevet és egy jelszót!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If TextBox2.Text <> TextBox3.Text Then
            MsgBox("A két jelszó nem egyezik!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If CheckBox1.Checked Then
            protokoll = IIf(CheckBox2.Checked, "SFTP", "FTP")
            ' Without CheckBox1 both stay empty.
            host = TextBox4.Text
        End If
        ' Local path in the program folder that the name test downloads into.
        Dim proba As String = Form1.honnanindul & "\" & TextBox1.Text & ".skr"
        Try
            ' If the download succeeds, the name is taken: the copy is removed and registration
            ' stops. Any exception, whatever its cause, counts as a free name.
            Form1.csereletolt(TextBox1.Text & ".skr", proba, protokoll, host, TextBox6.Text, TextBox5.Text, TextBox7.Text)
            My.Computer.FileSystem.DeleteFile(proba)
            MsgBox("Ez a felhasználónév már foglalt!", MsgBoxStyle.Critical)
            Exit Sub
        Catch ex As Exception
            ' Any local file left at that path is removed in the failing case as well.
            If My.Computer.FileSystem.FileExists(proba) Then My.Computer.FileSystem.DeleteFile(proba)
        End Try
        Try
            ' The password file is uploaded only after the name test; if the upload fails, nothing
            ' is logged in.
            Form1.jelszofeltolt(TextBox1.Text, TextBox2.Text, protokoll, host, TextBox6.Text, TextBox5.Text, TextBox7.Text)
        Catch ex As Exception
            MsgBox("A regisztráció nem sikerült: " & ex.Message, MsgBoxStyle.Critical)
            Exit Sub
        End Try
        Dim sor As String
        If CheckBox1.Checked Then
            ' Same "<>"-separated layout as the login form builds, with the server fields in the
            ' order jelszofeltolt received them.
            sor = TextBox1.Text & "<>" & TextBox2.Text & "<>" & protokoll & "<>" & host & "<>" & TextBox6.Text & "<>" & TextBox5.Text & "<>" & TextBox7.Text & "<>"
        Else
            sor = TextBox1.Text & "<>" & TextBox2.Text & "<>" & "normal" & "<>"
        End If
        Form1.bejelentkezes(sor)
        If Form1.felhasznalonev = TextBox1.Text Then
            ' After a successful login the line is saved and automatic login is switched on; if
            ' the login does not succeed, the form stays open.
            Form1.sajatfelhasznaloir(sor)
            Form1.AutoLoginMenuItem.Checked = True
            Form1.Text = "Szinkronizálás  -  Bejelentkezve: " + Form1.felhasznalonev
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
