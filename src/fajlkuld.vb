''' <summary>
''' Sending files: recipients (ListBox1, kept with the settings), what to send (the ticked tasks,
''' and the files and folders of ListBox2), a message. Form1.kuldes packs and uploads them.
''' kozpontilista, sajatftplista and sftplista list the users of the central server, of an own
''' FTP and of an SFTP server for the address book (felhasznalok).
''' </summary>
Public Class fajlkuld

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' GroupBox3 can only be used while CheckBox2 is ticked.
        GroupBox3.Enabled = CheckBox2.Checked
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        felhasznalok.hova = 1
        ' felvesz only appends names, so the list is cleared before each opening and the listing
        ' starts empty.
        felhasznalok.ListBox1.Items.Clear()
        felhasznalok.ShowDialog()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListBox1.SelectedIndex > -1 Then
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
            ' After a removal the first remaining recipient is selected, and
            ' Form1.fajlkuldmentesit runs on every removal so the kept recipient list follows the
            ' box.
            If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
            Form1.fajlkuldmentesit()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            For Each f As String In OpenFileDialog1.FileNames
                ' Forward slashes become backslashes, so every entry uses one separator, e.g.
                ' "/home/a/b.txt" is stored as "\home\a\b.txt".
                ListBox2.Items.Add(f.Replace("/", "\"))
            Next
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' A confirmed dialog with an empty path adds nothing.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK And FolderBrowserDialog1.SelectedPath <> "" Then
            ListBox2.Items.Add(FolderBrowserDialog1.SelectedPath.Replace("/", "\"))
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If ListBox2.SelectedIndex > -1 Then ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If ListBox1.Items.Count = 0 Then
            MsgBox("Válasszon címzettet!", MsgBoxStyle.Critical)
        ElseIf Not CheckBox1.Checked And (Not CheckBox2.Checked Or ListBox2.Items.Count = 0) Then
            MsgBox("Válassza ki, mit küld!", MsgBoxStyle.Critical)
        Else
            Form1.kuldes(CheckBox1.Checked, CheckBox2.Checked, CheckBox3.Checked)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' One-shot timer: it switches itself off, then resets the progress bar P and the status
        ' text.
        Timer1.Enabled = False
        P.Value = 0
        alulir.Text = ""
    End Sub

    ''' <summary>
    ''' Puts the user names (the "&lt;user&gt;.skr" files) of an FTP folder into the address book.
    ''' </summary>
    Private Sub ftplista(ByVal hely As String, ByVal felh As String, ByVal jelszo As String)
        Try
            Dim keres As Net.FtpWebRequest = CType(Net.WebRequest.Create(hely), Net.FtpWebRequest)
            keres.Method = Net.WebRequestMethods.Ftp.ListDirectory
            keres.Credentials = New Net.NetworkCredential(felh, jelszo)
            Using valasz As Net.WebResponse = keres.GetResponse(), olvaso As New IO.StreamReader(valasz.GetResponseStream())
                ' ListDirectory returns one name per line; splitting on both CRLF and LF accepts
                ' either line ending, and empty entries are dropped.
                felvesz(olvaso.ReadToEnd().Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries))
            End Using
        Catch ex As Exception
            ' Any failure, in connecting, logging in or reading, is only shown, and the address
            ' book keeps the names it already has.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub felvesz(ByVal nevek() As String)
        For Each nev As String In nevek
            ' Anything up to the last "/" is cut off, e.g. "Szinkronizalas/abc.skr" becomes
            ' "abc.skr", which is added as "abc"; a name such as "a.b.skr" fails the dot test,
            ' because its first dot is not the one before "skr".
            nev = nev.Substring(nev.LastIndexOf("/") + 1)
            If nev.EndsWith(".skr") And nev.IndexOf(".") = nev.Length - 4 Then felhasznalok.ListBox1.Items.Add(nev.Substring(0, nev.Length - 4))
        Next
    End Sub

    Public Sub kozpontilista()
        ftplista("ftp://ftp.uw.hu/Szinkronizalas/", "FTP_USER", "FTP_PASSWORD")
    End Sub

    Public Sub sajatftplista()
        ' szervermappa is appended right after the host name, and a "/" closes the folder path.
        ftplista("ftp://" & Form1.FtpHost & Form1.szervermappa & "/", Form1.FtpUser, Form1.FtpPassword)
    End Sub

    Public Sub sftplista()
        Try
            Dim sftp As New Jscape.Sftp.Sftp(New Jscape.Ssh.SshParameters(Form1.FtpHost, Form1.FtpUser, Form1.FtpPassword))
            ' The key is set before Connect, as the session is opened with it.
            sftp.LicenseKey = Form1.jscape
            sftp.Connect()
            ' GetNameListing returns only regular files, and felvesz keeps the ".skr" ones among
            ' them.
            felvesz(sftp.GetNameListing(Form1.szervermappa & "/"))
            sftp.Disconnect()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
