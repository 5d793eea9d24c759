Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub SyncFilePair(ByVal targetPath, ByVal sourcePath)
        If My.Computer.FileSystem.FileExists(sourcePath) Then
            ' Paths over 90 characters show only their last 90 so the status text stays readable.
            If Len(sourcePath) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath.ToString.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   Másolás folyamatban: " & sourcePath
            End If
            If My.Computer.FileSystem.FileExists(targetPath) Then
                _sourceTime = FileDateTime(sourcePath).ToString
                _targetTime = FileDateTime(targetPath).ToString
                _sourcePart = ""
                _targetPart = ""
                ' The timestamp text is split at its first space into a date part and a time part.
                ' This assumes the current culture formats it as "date H:mm:ss"; with no space or
                ' colons the loops run past the end of the string.
                Do Until _sourceTime.Substring(0, 1) = " "
                    _sourcePart &= _sourceTime.Substring(0, 1) : _sourceTime = _sourceTime.Substring(1)
                Loop
                _sourceTime = _sourceTime.Substring(1)
                Do Until _targetTime.Substring(0, 1) = " "
                    _targetPart &= _targetTime.Substring(0, 1) : _targetTime = _targetTime.Substring(1)
                Loop
                _targetTime = _targetTime.Substring(1)
                ' Seconds are only compared when both date parts match. Otherwise the full
                ' FileDateTime comparison below decides.
                If _sourcePart = _targetPart Then
                    _sourcePart = ""
                    _targetPart = ""
                    Do Until _sourceTime.Substring(0, 1) = ":"
                        _sourcePart &= _sourceTime.Substring(0, 1) : _sourceTime = _sourceTime.Substring(1)
                    Loop
                    _sourceTime = _sourceTime.Substring(1)
                    Do Until _targetTime.Substring(0, 1) = ":"
                        _targetPart &= _targetTime.Substring(0, 1) : _targetTime = _targetTime.Substring(1)
                    Loop
                    _targetTime = _targetTime.Substring(1)
                    _sourceSeconds = CDbl(_sourcePart) * 3600
                    _targetSeconds = CDbl(_targetPart) * 3600
                    _sourcePart = ""
                    _targetPart = ""
                    Do Until _sourceTime.Substring(0, 1) = ":"
                        _sourcePart &= _sourceTime.Substring(0, 1) : _sourceTime = _sourceTime.Substring(1)
                    Loop
                    _sourceTime = _sourceTime.Substring(1)
                    Do Until _targetTime.Substring(0, 1) = ":"
                        _targetPart &= _targetTime.Substring(0, 1) : _targetTime = _targetTime.Substring(1)
                    Loop
                    _targetTime = _targetTime.Substring(1)
                    _sourceSeconds = _sourceSeconds + (CDbl(_sourcePart) * 60) + CDbl(_sourceTime)
                    _targetSeconds = _targetSeconds + (CDbl(_targetPart) * 60) + CDbl(_targetTime)
                    ' Changes within 5 seconds either way count as equal and the copy is skipped.
                    ' Example: 10:15:02 is 36902 and 10:15:05 is 36905; the gap of -3 skips. A gap
                    ' of exactly 5 does not skip.
                    If _sourceSeconds - _targetSeconds < 5 And _sourceSeconds - _targetSeconds > -5 Then GoTo Tovabb
                End If
                If FileDateTime(sourcePath) > FileDateTime(targetPath) Then
                    If mindig1 = False Then
                        Form5.Label2.Text = "(" & sourcePath & ")"
                        Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                        form5m = False
                        Form5.ShowDialog()
                    End If
                    ' eredmeny1 comes from the Form5 dialog, or from the last answer when
                    ' mindig1 skips it. 1 copies source over target, 2 copies target back over
                    ' source, and 3 leaves before the progress tokens are added. Any other value
                    ' copies nothing but still adds progress.
                    Select Case eredmeny1
                        Case 1
                            FileCopy(sourcePath, targetPath)
                            ' kiment collects every overwritten path, each followed by "|".
                            kiment &= targetPath & "|"
                        Case 2
                            FileCopy(targetPath, sourcePath)
                            kiment &= sourcePath & "|"
                        Case 3
                            Exit Sub
                    End Select
                Else
                    FileCopy(sourcePath, targetPath)
                    kiment &= targetPath & "|"
                End If
            Else
                FileCopy(sourcePath, targetPath)
                kiment &= targetPath & "|"
            End If
Tovabb:
            If ProgressBar2.Value < ProgressBar2.Maximum Then
                ' The token becomes PVA0 once the bar has reached its maximum.
                mithajt(4) &= "PVAL" : mithajt(6) = "UPD"
            Else
                mithajt(4) &= "PVA0" : mithajt(6) = "UPD"
            End If
        End If
    End Sub
    Private Sub mappa(ByVal ut)
        On Error Resume Next
        ParentFolder = ut
        ' Trims characters until a backslash ends the text, then drops that backslash to leave the
        ' parent folder. Example: "C:\a\b\c.txt" gives "C:\a\b". ut must contain a backslash.
        Do Until ParentFolder.Substring(Len(ParentFolder) - 1) = "\"
            ParentFolder = ParentFolder.Substring(0, Len(ParentFolder) - 1)
        Loop
        ParentFolder = ParentFolder.Substring(0, Len(ParentFolder) - 1)
        ' This checks for a file, not a folder, so MkDir also runs for an existing folder. On
        ' Error Resume Next absorbs the resulting error.
        If Not My.Computer.FileSystem.FileExists(ParentFolder) Then
            MkDir(ParentFolder)
        End If
    End Sub

    Private Sub CollectFiles(ByVal directory As String)
        AnyExtension = False
        If mindene Then
            Dim f As Double
            AnyExtension = True
            FileList = Nothing
            ' When mindene is set, every file in every subdirectory is taken, whatever its
            ' extension. Mono joins the found paths with "/"; the callers split them on "\".
            FileList = olvashato(directory, True)
            For f = 0 To FileList.Count - 1
                FileList2.Add(FileList.Item(f).Replace("/", "\"))
            Next
        Else
            AnyExtension = False
            Dim f, g As Double
            Dim kiv As String
            Dim s As String
            ' AnyExtension was set False just above, so this always takes the extension branch.
            ' ExtensionCount is the number of entries of vege to use; at 0 nothing is
            ' added.
            If AnyExtension = False Then
                g = 0
                Do Until g > ExtensionCount - 1
                    s = Dir(directory & "\*." & vege(g))
                    Do While s <> ""
                        FileList2.Add(directory & "\" & s)
                        s = Dir()
                    Loop
                    g += 1
                Loop
            Else
                s = Dir(directory & "\")
                Do While s <> ""
                    FileList2.Add(directory & "\" & s)
                    s = Dir()
                Loop
            End If
            On Error GoTo Folytat
            Dim g1 As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            g1 = olvashato(directory, False)
            ' Scans every subdirectory that can be read. An error jumps to Folytat and ends the scan.
            For g = 0 To g1.Count - 1
                If AnyExtension = False Then
                    f = 0
                    Do Until f > ExtensionCount - 1
                        kiv = g1.Item(g)
                        s = Dir(kiv & "\*." & vege(f))
                        Do While s <> ""
                            FileList2.Add(kiv & "\" & s)
                            s = Dir()
                        Loop
                        f += 1
                    Loop
                Else
                    kiv = g1.Item(g) & "\"
                    s = Dir(kiv)
                    Do While s <> ""
                        FileList2.Add(kiv & s)
                        s = Dir()
                    Loop
                End If
            Next
Folytat:
        End If
    End Sub

    ''' <summary>
    ''' Every file (fajlok True) or subfolder (False) under mappa, at every depth, as GetFiles and
    ''' GetDirectories with SearchAllSubDirectories give them, less a subfolder that can't be read
    ''' and what is under it: those calls fail as a whole on one such folder.
    ''' </summary>
    Public Shared Function olvashato(ByVal mappa As String, ByVal fajlok As Boolean) As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        Dim lista As New List(Of String)
        If fajlok Then lista.AddRange(My.Computer.FileSystem.GetFiles(mappa))
        For Each almappa As String In My.Computer.FileSystem.GetDirectories(mappa)
            Try
                Dim alatta = olvashato(almappa, fajlok)
                If Not fajlok Then lista.Add(almappa)
                lista.AddRange(alatta)
            Catch ex As UnauthorizedAccessException
            End Try
        Next
        Return lista.AsReadOnly()
    End Function
    Public Sub betolt1()
        filename = ""
        On Error GoTo e4
        FolderBrowserDialog1.SelectedPath = "D:\"
        FolderBrowserDialog1.ShowDialog()
        filename = FolderBrowserDialog1.SelectedPath.Replace("/", "\")
        ' An unchanged "D:\" counts as no choice, which covers Cancel as well. The preset is
        ' restored for the next call.
        If FolderBrowserDialog1.SelectedPath = "D:\" Then filename = ""
        FolderBrowserDialog1.SelectedPath = "D:\"
        Exit Sub
e4:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical, Nothing)
    End Sub
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        Dim f As Double
        Select Case e.KeyValue
            Case Keys.Enter
                If TextBox1.Text <> "" Then
                    f = 1
                    ' Appends into the first empty slot from index 1. A Nothing entry also equals
                    ' "" here. The array must hold an empty slot after the last item.
                    Do Until elemek(f) = ""
                        f += 1
                    Loop
                    elemek(f) = TextBox1.Text
                    elemekch(f) = True
                    TextBox1.Text = ""
                    RefreshElementOptions()
                    If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                        Button13.Enabled = True
                    Else
                        Button13.Enabled = False
                    End If
                    If HasAnyFileChecked() = True Or HasAnyPathChecked() = True Then
                        If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                            Button4.Enabled = True
                            Button3.Enabled = True
                            Button12.Enabled = True
                        Else
                            Button4.Enabled = False
                            Button3.Enabled = False
                            Button12.Enabled = False
                        End If
                    Else
                        Button4.Enabled = False
                        Button3.Enabled = False
                        Button12.Enabled = False
                    End If
                    UpdateUnpackAndBackupButtons()
                End If
        End Select
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> "" Then
            Button5.Enabled = True
        Else
            Button5.Enabled = False
        End If
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim f As Double
        f = 1
        Do Until elemek(f) = ""
            f += 1
        Loop
        elemek(f) = TextBox1.Text
        elemekch(f) = True
        TextBox1.Text = ""
        RefreshElementOptions()
        If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
            Button13.Enabled = True
        Else
            Button13.Enabled = False
        End If
        If HasAnyFileChecked() = True Or HasAnyPathChecked() = True Then
            If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                Button4.Enabled = True
                Button3.Enabled = True
                Button12.Enabled = True
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
            End If
        Else
            Button4.Enabled = False
            Button3.Enabled = False
            Button12.Enabled = False
        End If
        UpdateUnpackAndBackupButtons()
    End Sub
    ''' <summary>
    ''' Same enabling rules as TextBox1_KeyUp and Button5_Click; keep all three in step. Button13
    ''' needs a ticked item or CheckBox2 unchecked. Buttons 4, 3 and 12 also need a ticked file or
    ''' path.
    ''' </summary>
    Public Sub UpdateButtonStates()
        If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
            Button13.Enabled = True
        Else
            Button13.Enabled = False
        End If
        If HasAnyFileChecked() = True Or HasAnyPathChecked() = True Then
            If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                Button4.Enabled = True
                Button3.Enabled = True
                Button12.Enabled = True
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
            End If
        Else
            Button4.Enabled = False
            Button3.Enabled = False
            Button12.Enabled = False
        End If
        UpdateUnpackAndBackupButtons()
    End Sub
    ''' <summary>
    ''' The buttons that follow the ticks besides 4, 3 and 12, as at betolt: Kicsomagolás (Button15)
    ''' needs a ticked unpack entry, FTP and SFTP mentés (Button7, Button14) need Button4 and their
    ''' settings. Called wherever the window sets Button4 after a change.
    ''' </summary>
    Private Sub UpdateUnpackAndBackupButtons()
        Button15.Enabled = HasAnyArchiveChecked()
        ' Must come after Button4 is set. FTP needs Button4 plus all three FTP fields non-empty;
        ' the SFTP check below is the same.
        If Button4.Enabled = True And BackupFtpHost <> "" And BackupFtpUser <> "" And BackupFtpPassword <> "" Then
            Button7.Enabled = True
        Else
            Button7.Enabled = False
        End If
        If Button4.Enabled = True And BackupSftpHost <> "" And BackupSftpUser <> "" And BackupSftpPassword <> "" Then
            Button14.Enabled = True
        Else
            Button14.Enabled = False

        End If
    End Sub
    Private Sub feltolt(ByVal honnan As String, ByVal hova As String)
        On Error GoTo Hibakezelo
        hiba = False
        ' Sends empty credentials with no progress UI and a timeout of 1000000 ms, about 16.7
        ' minutes. Callers read hiba to learn of a failure.
        My.Computer.Network.UploadFile(honnan, hova, "", "", False, 1000000)
        Exit Sub
Hibakezelo:
        hiba = True
        MsgBox("Hiba: Ön valószínűleg rossz adatokat adott meg!" & vbNewLine & "Kérem próbálja újra!", MsgBoxStyle.Critical, Nothing)
    End Sub
    ''' <summary>
    ''' Where a file of the file exchange lies: in /Szinkronizalas/ on the central server when host is
    ''' "", else in the folder (mappa) of the user's own FTP or SFTP server. FTP places are URLs,
    ''' SFTP ones paths.
    ''' </summary>
    Public Function cserehely(ByVal fajl As String, ByVal protokoll As String, ByVal host As String, ByVal ftpjelszo As String, ByVal ftpuser As String, ByVal mappa As String) As String
        If host = "" Then
            Return "ftp://FTP_USER:FTP_PASSWORD@ftp.uw.hu/Szinkronizalas/" & fajl
        ElseIf protokoll = "FTP" Then
            Return "ftp://" & ftpuser & ":" & ftpjelszo & "@" & host & mappa & "/" & fajl
        End If
        Return mappa & "/" & fajl
    End Function
    Public Sub cserefeltolt(ByVal helyi As String, ByVal fajl As String, ByVal protokoll As String, ByVal host As String, ByVal ftpjelszo As String, ByVal ftpuser As String, ByVal mappa As String)
        If host <> "" And protokoll <> "FTP" Then
            sfeltolt(host, ftpuser, ftpjelszo, helyi, cserehely(fajl, protokoll, host, ftpjelszo, ftpuser, mappa))
        Else
            My.Computer.Network.UploadFile(helyi, cserehely(fajl, protokoll, host, ftpjelszo, ftpuser, mappa), "", "", False, 100000)
        End If
    End Sub
    Public Sub csereletolt(ByVal fajl As String, ByVal helyi As String, ByVal protokoll As String, ByVal host As String, ByVal ftpjelszo As String, ByVal ftpuser As String, ByVal mappa As String)
        If host <> "" And protokoll <> "FTP" Then
            sleltolt(host, ftpuser, ftpjelszo, cserehely(fajl, protokoll, host, ftpjelszo, ftpuser, mappa), helyi)
        Else
            My.Computer.Network.DownloadFile(cserehely(fajl, protokoll, host, ftpjelszo, ftpuser, mappa), helyi, "", "", False, 100000, True)
        End If
    End Sub
    Public Sub cseretorol(ByVal fajl As String, ByVal protokoll As String, ByVal host As String, ByVal ftpjelszo As String, ByVal ftpuser As String, ByVal mappa As String)
        If host <> "" And protokoll <> "FTP" Then
            storol(host, ftpuser, ftpjelszo, cserehely(fajl, protokoll, host, ftpjelszo, ftpuser, mappa))
        Else
            Dim keres As Net.FtpWebRequest = CType(Net.WebRequest.Create(cserehely(fajl, protokoll, host, ftpjelszo, ftpuser, mappa)), Net.FtpWebRequest)
            keres.Method = Net.WebRequestMethods.Ftp.DeleteFile
            If host = "" Then keres.Credentials = New Net.NetworkCredential("FTP_USER", "FTP_PASSWORD") Else keres.Credentials = New Net.NetworkCredential(ftpuser, ftpjelszo)
            keres.GetResponse().Close()
        End If
    End Sub
    ''' <summary>
    ''' Writes a user's "<nev>.skr", whose first line is the password, to where login reads it.
    ''' </summary>
    Public Sub jelszofeltolt(ByVal nev As String, ByVal jelszo As String, ByVal protokoll As String, ByVal host As String, ByVal ftpjelszo As String, ByVal ftpuser As String, ByVal mappa As String)
        Dim helyi As String = honnanindul & "\" & nev & ".skr"
        Dim fnum As Integer = FreeFile()
        FileOpen(fnum, helyi, OpenMode.Output)
        PrintLine(fnum, jelszo)
        FileClose(fnum)
        Try
            cserefeltolt(helyi, nev & ".skr", protokoll, host, ftpjelszo, ftpuser, mappa)
        Finally
            My.Computer.FileSystem.DeleteFile(helyi)
        End Try
    End Sub
    Public Sub sfeltolt(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal honnan As String, ByVal hova As String)
        Dim parm As New Jscape.Ssh.SshParameters(kisz, fn, jelsz)
        Dim sftp As New Jscape.Sftp.Sftp(parm)
        sftp.LicenseKey = jscape
        sftp.Connect()
        Try
            sftp.Upload(honnan, hova)
        Finally
            sftp.Disconnect()
        End Try
    End Sub
    Public Sub storol(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal mit As String)
        Dim parm As New Jscape.Ssh.SshParameters(kisz, fn, jelsz)
        Dim sftp As New Jscape.Sftp.Sftp(parm)
        sftp.LicenseKey = jscape
        sftp.Connect()
        Try
            sftp.DeleteFile(mit)
        Finally
            sftp.Disconnect()
        End Try
    End Sub
    Public Sub mappanyit(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal mit As String)
        Dim parm As New Jscape.Ssh.SshParameters(kisz, fn, jelsz)
        Dim sftp As New Jscape.Sftp.Sftp(parm)
        sftp.LicenseKey = jscape
        sftp.Connect()
        Try
            sftp.MakeDir(mit)
        Finally
            sftp.Disconnect()
        End Try
    End Sub
    ''' <summary>
    ''' Each SFTP helper opens and closes its own connection. honnan is the remote path and hova the
    ''' local one, matching how toroljee calls Download and Upload.
    ''' </summary>
    Public Sub sleltolt(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal honnan As String, ByVal hova As String)
        Dim parm As New Jscape.Ssh.SshParameters(kisz, fn, jelsz)
        Dim sftp As New Jscape.Sftp.Sftp(parm)
        sftp.LicenseKey = jscape
        sftp.Connect()
        Try
            sftp.Download(hova, honnan)
        Finally
            sftp.Disconnect()
        End Try
    End Sub
    Public Sub sleltolttorolis(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal honnan As String, ByVal hova As String)
        Dim parm As New Jscape.Ssh.SshParameters(kisz, fn, jelsz)
        Dim sftp As New Jscape.Sftp.Sftp(parm)
        sftp.LicenseKey = jscape
        sftp.Connect()
        Try
            sftp.Download(hova, honnan)
            If toroljee(sftp, honnan & ".skr", hova & ".skr") Then sftp.DeleteFile(honnan)
        Finally
            sftp.Disconnect()
        End Try
    End Sub
    ''' <summary>
    ''' Unlike sleltolttorolis, this only updates the counter and may delete the remote file;
    ''' nothing is downloaded.
    ''' </summary>
    Public Sub sleltolttorolis1(ByVal kisz As String, ByVal fn As String, ByVal jelsz As String, ByVal honnan As String, ByVal hova As String)
        Dim parm As New Jscape.Ssh.SshParameters(kisz, fn, jelsz)
        Dim sftp As New Jscape.Sftp.Sftp(parm)
        sftp.LicenseKey = jscape
        sftp.Connect()
        Try
            If toroljee(sftp, honnan & ".skr", hova & ".skr") Then sftp.DeleteFile(honnan)
        Finally
            sftp.Disconnect()
        End Try
    End Sub
    ''' <summary>
    ''' Keeps a per-file download counter in "&lt;path&gt;.skr", whose first line is a number. At 1
    ''' the counter file is removed and True tells the caller to delete the remote file. Otherwise
    ''' the count is lowered and uploaded back. Example: 3 becomes 2 and the file stays.
    ''' </summary>
    Private Function toroljee(ByRef sftp As Jscape.Sftp.Sftp, ByVal honnan As String, ByVal hova As String)
        Dim szamlalo As String

        On Error GoTo Upload
        sftp.Download(hova, honnan)
        ' This overwrites the form-wide filename that betolt1 also sets.
        filename = hova
        filenum = FreeFile()
        FileOpen(filenum, filename, OpenMode.Input)
        szamlalo = LineInput(filenum)
        FileClose(filenum)
        If szamlalo = 1 Then
            sftp.DeleteFile(honnan)
            If My.Computer.FileSystem.FileExists(hova) Then My.Computer.FileSystem.DeleteFile(hova)
            Return True
        Else
            filename = hova
            ' Open the file.  
            filenum = FreeFile()
            FileOpen(filenum, filename, OpenMode.Output)
            PrintLine(filenum, szamlalo - 1)
            FileClose(filenum)
            sftp.Upload(hova, honnan)
            If My.Computer.FileSystem.FileExists(hova) Then My.Computer.FileSystem.DeleteFile(hova)
            Return False
        End If
' Any failure, such as a missing, empty or non-numeric counter file, keeps the remote file and
' removes the local copy, closed first if it was opened.
Upload:
        If filename = hova Then FileClose(filenum)
        If My.Computer.FileSystem.FileExists(hova) Then My.Computer.FileSystem.DeleteFile(hova)
        Return False
    End Function
    ''' <summary>
    ''' These scans stop at the first empty entry from index 1, so entries after a gap are never
    ''' checked.
    ''' </summary>
    Public Overloads Function HasAnyItemChecked() As Object
        HasAnyItemChecked = False
        Dim f As Double
        f = 1
        Do Until elemek(f) = ""
            If elemekch(f) = True Then HasAnyItemChecked = True
            f += 1
        Loop
    End Function
    Public Overloads Function HasAnyFileChecked() As Object
        HasAnyFileChecked = False
        Dim f As Double
        f = 1
        Do Until TaskNames(f) = ""
            If fich(f) = True Then HasAnyFileChecked = True
            f += 1
        Loop
    End Function
    Public Overloads Function HasAnyArchiveChecked() As Object
        HasAnyArchiveChecked = False
        Dim f As Double
        f = 1
        Do Until becslist(f) = ""
            If becslistch(f) = True Then HasAnyArchiveChecked = True
            f += 1
        Loop
    End Function
    Public Overloads Function HasAnyPathChecked() As Object
        HasAnyPathChecked = False
        Dim f As Double
        f = 1
        Do Until PathItems(f) = ""
            If pich(f) = True Then HasAnyPathChecked = True
            f += 1
        Loop
    End Function
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim f As Integer
        f = 1
        Form7.ListBox2.Items.Clear()
        Do Until ScheduleNames(f) = ""
            Form7.ListBox2.Items.Add(ScheduleNames(f))
            f += 1
        Loop
        If Form7.ListBox2.Items.Count > 0 Then
            Form7.ListBox2.SelectedIndex = 0
        End If
        Form7.Show()
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The form hides on the first tick after HideOnNextTick is set.
        If HideOnNextTick Then
            Me.Hide()
            HideOnNextTick = False
        End If
        If SyncWorker1.IsBusy = False And SyncWorker2.IsBusy = False And SyncWorker3.IsBusy = False And SyncWorker4.IsBusy = False And SyncWorker5.IsBusy = False And PackWorker.IsBusy = False And SyncWorker7.IsBusy = False And SyncWorkerEight.IsBusy = False And SyncWorkerNine.IsBusy = False Then
            If BWale.IsBusy = False And Form9.CompareWorker.IsBusy = False And Form9.CopyWorker.IsBusy = False And kapfile.FtpDownloadWorker.IsBusy = False And kapfile.ArchiveExtractWorker.IsBusy = False And Worker10.IsBusy = False And STARTING.IsBusy = False Then
                ' This counter advances only while every worker is idle, so timer1ellen runs after
                ' 200 consecutive idle ticks.
                IdleTicks += 1
                If IdleTicks >= 200 Then
                    IdleTicks = 0
                    timer1ellen()
                End If
            End If
        End If
        If FirstUpdateCheckTicks < 2500 Then
            FirstUpdateCheckTicks += 1
        End If
        ' Jumping to 5000 stops the counter for good, so this update check runs only once.
        If FirstUpdateCheckTicks = 2500 Then
            FirstUpdateCheckTicks = 5000
            CheckForUpdates()
        End If
        UpdateRecheckTicks += 1
        If UpdateRecheckTicks > 24000 Then
            CheckForUpdates()
            UpdateRecheckTicks = 0
        End If
        IconResetTicks += 1
        If IconResetTicks > 8000 Then
            ' Subtracting keeps any overshoot instead of dropping it. The icon resets only if
            ' every worker is idle at that tick.
            IconResetTicks -= 8000
            If SyncWorker1.IsBusy = False And SyncWorker2.IsBusy = False And SyncWorker3.IsBusy = False And SyncWorker4.IsBusy = False And SyncWorker5.IsBusy = False And PackWorker.IsBusy = False And SyncWorker7.IsBusy = False And SyncWorkerEight.IsBusy = False And SyncWorkerNine.IsBusy = False Then
                If BWale.IsBusy = False And Form9.CompareWorker.IsBusy = False And Form9.CopyWorker.IsBusy = False And kapfile.FtpDownloadWorker.IsBusy = False And kapfile.ArchiveExtractWorker.IsBusy = False And Worker10.IsBusy = False And STARTING.IsBusy = False Then
                    Icon = My.Resources.PD50
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the due scheduled backups (Időzítés). A rare one is due on its day (every day, or
    ''' its weekday) from its hour and minute on, once that day; a frequent one when its interval
    ''' has passed since its last run. Times are UTC, as in ellenoriz and UpdateLastRun.
    ''' </summary>
    Private Sub timer1ellen()
        Dim napok() As String = {"Vasárnaponként", "Hétfőnként", "Keddenként", "Szerdánként", "Csütörtökönként", "Péntekenként", "Szombatonként"}
        Dim most As Date = Date.UtcNow
        Dim i As Integer = 1
        Do Until ScheduleNames(i) = ""
            If RareEnabled(i) And (idozit(i) = "Naponta" Or idozit(i) = napok(most.DayOfWeek)) Then
                If (most.Hour > Hours(i) Or (most.Hour = Hours(i) And most.Minute >= perc(i))) And InStr(lastmentdate(i), most.ToString("yyyy.MM.dd.")) <> 1 Then
                    lastmentdate(i) = most.ToString("yyyy.MM.dd. H:mm")
                    RunSyncWorker(i, True)
                    Exit Sub
                End If
            End If
            If FrequentEnabled(i) Then
                Dim perc1 As Double = FrequentIntervals(i)
                If FrequentUnits(i) = "Óránként" Then perc1 = perc1 * 60
                If FrequentUnits(i) = "Naponta" Then perc1 = perc1 * 1440
                If lastment(i) = "" OrElse most.Subtract(CDate(lastment(i))).TotalMinutes >= perc1 Then
                    lastment(i) = most.ToString
                    RunSyncWorker(i, False)
                    Exit Sub
                End If
            End If
            i = i + 1
        Loop
    End Sub

    ''' <summary>
    ''' Runs the scheduled backup of entry idi (ritka: the rare one's place, else the frequent one's)
    ''' through SegmentWorker, which waits for SyncWorker5 to end the previous one.
    ''' </summary>
    Private Sub RunSyncWorker(ByVal idi As Integer, ByVal ritka As Boolean)
        Do While SegmentWorker.IsBusy
        Loop
        NextRunRare = ritka
        BeginInvoke(New MethodInvoker(Sub() ProgressTimer.Enabled = True))
        SegmentWorker.RunWorkerAsync(idi)
    End Sub

    ''' <summary>
    ''' Copies the files and folders of scheduled entry e.Argument (idtart) to its place, through
    ''' its filter (Filters; "*.*;" or none takes every file).
    ''' </summary>
    Private Sub SyncWorker5_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker5.DoWork
        Dim idi As Integer = e.Argument
        Dim hova As String = IIf(mitmasol, hovamentritka(idi), hovamentgyakori(idi))
        Dim k As Integer = 0
        If Filters(idi) = "" Or Filters(idi) = "*.*;" Then
            mindene = True
        Else
            mindene = False
            RemainingExtensions = Filters(idi)
            Do Until RemainingExtensions = ""
                vege(k) = bt1()
                k = k + 1
            Loop
            ' The rest is emptied too: the list ends at its first empty entry, and an older, longer
            ' list's entries after it would come back into the next copy's list.
            Array.Clear(vege, k, vege.Length - k)
            ExtensionCount = k
        End If
        mithajt(1) = "L2|Feladat: " & ScheduleNames(idi)
        masol = idtart(idi)
        Do While Len(masol) <> 0
            masol1 = masol.Substring(0, InStr(masol, "¤") - 1)
            masol = masol.Substring(InStr(masol, "¤"))
            If My.Computer.FileSystem.DirectoryExists(masol1) Then
                mappamasol(masol1, hova)
            Else
                masolas(masol1, hova)
            End If
        Loop
        mithajt(0) = "VEG"
    End Sub

End Class
