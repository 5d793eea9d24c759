Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends what fajlkuld holds: the ticked tasks (feladatok) and the files and folders of its list
    ''' (fajlok, through the extension filter when szures is on) are packed and uploaded by
    ''' becsomagol1 on SyncWorker7; the progress pump finishes with kuldesrogzit.
    ''' </summary>
    Public Sub kuldes(ByVal feladatok As Boolean, ByVal fajlok As Boolean, ByVal szures As Boolean)
        SendPaths.Clear()
        For Each elem As String In fajlkuld.ListBox2.Items
            SendPaths.Add(elem)
        Next
        mittoltfel = ""
        ' The bar steps once per packed item (slot 21) and once at the end (slot 20).
        Dim db As Integer = 1
        If fajlok Then db = db + SendPaths.Count
        Dim i As Integer = 1
        Do Until Not feladatok Or TaskNames(i) = ""
            If fich(i) Then db = db + Split(szink(i), "¤").Length - 1
            i = i + 1
        Loop
        i = 1
        Do Until Not feladatok Or PathItems(i) = ""
            If pich(i) Then db = db + Split(szinkprogram(i), "¤").Length - 1
            i = i + 1
        Loop
        fajlkuld.P.Value = 0
        fajlkuld.P.Maximum = db
        fajlkuld.alulir.Text = "Küldés folyamatban..."
        fajlkuld.GroupBox1.Enabled = False
        fajlkuld.GroupBox2.Enabled = False
        fajlkuld.GroupBox3.Enabled = False
        fajlkuld.GroupBox4.Enabled = False
        fajlkuld.Button1.Enabled = False
        Timer2.Enabled = False
        Me.Icon = My.Resources.PD52
        NotifyIcon1.Icon = My.Resources.PD52
        ProgressTimer.Enabled = True
        SyncWorker7.RunWorkerAsync(New Object() {feladatok, fajlok, szures})
    End Sub

    Private Sub SyncWorker7_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker7.DoWork
        becsomagol1(e.Argument(0), e.Argument(1), e.Argument(2))
    End Sub

    ''' <summary>
    ''' Uploads a packed file to the file exchange of the logged-in user.
    ''' </summary>
    Private Sub feltoltfile(ByVal zip As String)
        cserefeltolt(zip, utolsoresz(zip), Protocol, FtpHost, FtpPassword, FtpUser, szervermappa)
        My.Computer.FileSystem.DeleteFile(zip)
    End Sub

    ''' <summary>
    ''' Uploads a packed file on the open SFTP session of becsomagol1.
    ''' </summary>
    Private Sub feltoltfiles(ByVal zip As String, ByVal sftp As Jscape.Sftp.Sftp)
        sftp.Upload(zip, szervermappa & "/" & utolsoresz(zip))
        My.Computer.FileSystem.DeleteFile(zip)
    End Sub

    Private Function utolsoresz(ByVal ut As String) As String
        Do While InStr(ut, "\") <> 0
            ut = ut.Substring(InStr(ut, "\"))
        Loop
        Return ut
    End Function

    ''' <summary>
    ''' Publishes what was just sent. Each recipient's "&lt;user&gt;.kapott.skr" gets a line per sent
    ''' item: "name&lt;&gt;sender&lt;&gt;date&lt;&gt;source path&lt;&gt;message&lt;&gt;", and "&lt;name&gt;.zip.skr" holds how many
    ''' recipients have yet to download the item.
    ''' </summary>
    Private Sub kuldesrogzit()
        On Error GoTo hiba
        Dim cimzett, ut, nev, sorok, helyi As String
        Dim fnum As Integer
        helyi = honnanindul & "\kuldes.skr"
        Dim utak As String = mittoltfel
        sorok = ""
        Do While utak <> ""
            ut = utak.Substring(0, InStr(utak, "|") - 1)
            utak = utak.Substring(InStr(utak, "|"))
            nev = utolsoresz(ut)
            sorok = sorok & nev & "<>" & felhasznalonev & "<>" & Now.ToString & "<>" & ut & "<>" & fajlkuld.TextBox1.Text.Replace(vbCrLf, " ").Replace(vbLf, " ") & "<>" & vbNewLine
            fnum = FreeFile()
            FileOpen(fnum, helyi, OpenMode.Output)
            PrintLine(fnum, fajlkuld.ListBox1.Items.Count)
            FileClose(fnum)
            cserefeltolt(helyi, nev & ".zip.skr", Protocol, FtpHost, FtpPassword, FtpUser, szervermappa)
        Loop
        For Each cimzett In fajlkuld.ListBox1.Items
            Dim regi As String = ""
            If kapottletolt(cimzett, helyi) Then regi = My.Computer.FileSystem.ReadAllText(helyi)
            My.Computer.FileSystem.WriteAllText(helyi, regi & sorok, False)
            cserefeltolt(helyi, cimzett & ".kapott.skr", Protocol, FtpHost, FtpPassword, FtpUser, szervermappa)
        Next
        My.Computer.FileSystem.DeleteFile(helyi)
        Exit Sub
hiba:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Downloads the record file of user kinek to helyi; False when there is none.
    ''' </summary>
    Private Function kapottletolt(ByVal kinek As String, ByVal helyi As String) As Boolean
        Try
            csereletolt(kinek & ".kapott.skr", helyi, Protocol, FtpHost, FtpPassword, FtpUser, szervermappa)
            Return My.Computer.FileSystem.FileExists(helyi)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Looks up what was sent to the logged-in user: its records fill kapfile.filek1..5 (name,
    ''' sender, date, source path, message) and are removed from the server, so each is shown once.
    ''' BWale then downloads what the automatic rules take, and the progress pump ("VVV") shows
    ''' kapfile with the rest.
    ''' </summary>
    Private Sub letoltfileellenoriz()
        If BWale.IsBusy Or kapfile.Visible Then Exit Sub
        Dim helyi As String = honnanindul & "\kapott.skr"
        If Not kapottletolt(felhasznalonev, helyi) Then Exit Sub
        On Error Resume Next
        cseretorol(felhasznalonev & ".kapott.skr", Protocol, FtpHost, FtpPassword, FtpUser, szervermappa)
        On Error GoTo 0
        Dim sor As String
        For Each sor In My.Computer.FileSystem.ReadAllText(helyi).Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            buf = sor
            kapfile.filek1.Add(ReadBufToken())
            kapfile.filek2.Add(ReadBufToken())
            kapfile.filek3.Add(ReadBufToken())
            kapfile.filek4.Add(ReadBufToken())
            kapfile.filek5.Add(ReadBufToken())
        Next
        My.Computer.FileSystem.DeleteFile(helyi)
        If kapfile.filek1.Count = 0 Then Exit Sub
        IncomingCount = kapfile.filek1.Count
        AutoDownloadedNames = ""
        For se As Integer = 1 To IncomingCount
            AutoDownloaded(se) = False
            bwaleli1(se) = kapfile.filek1(se)
            bwalehely(se) = kapfile.filek4(se)
            bwalefel(se) = kapfile.filek2(se)
        Next
        ProgressTimer.Enabled = True
        BWale.RunWorkerAsync()
    End Sub

    Private bwalehely(1000), bwalefel(1000) As String

    ''' <summary>
    ''' Downloads by itself each incoming file that an automatic rule takes: a file rule (autle) by
    ''' its name, an "every file" rule (minden) by its source folder, each only from its senders
    ''' when its sender filter is on. A file already at the target is kept when OverwriteMode is 2.
    ''' </summary>
    Private Sub BWale_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWale.DoWork
        For se As Integer = 1 To IncomingCount
            Dim hova As String = ""
            Dim i As Integer = 1
            Do Until autle(i) = ""
                If autle(i) = bwaleli1(se) And (Not AutoSenderFilterOn(i) Or InStr("|" & autlefelh(i), "|" & bwalefel(se) & "|") <> 0) Then
                    hova = IIf(autlech(i), forrasmappa(bwalehely(se)), autlehely(i))
                    Exit Do
                End If
                i = i + 1
            Loop
            i = 1
            Do Until minden(i) = "" Or hova <> ""
                If bwalehely(se).StartsWith(minden(i)) And (Not mindenfelc(i) Or InStr("|" & mindenfel(i), "|" & bwalefel(se) & "|") <> 0) Then
                    hova = IIf(mindenforras(i), forrasmappa(bwalehely(se)), mindenhely(i))
                End If
                i = i + 1
            Loop
            If hova <> "" Then
                If OverwriteMode = 2 And (My.Computer.FileSystem.FileExists(hova & "\" & bwaleli1(se)) Or My.Computer.FileSystem.DirectoryExists(hova & "\" & bwaleli1(se))) Then Continue For
                Try
                    If My.Computer.FileSystem.DirectoryExists(hova) = False Then MkDir(hova)
                    Dim zip As String = hova & "\" & bwaleli1(se) & ".zip"
                    If FtpHost = "" Then
                        My.Computer.Network.DownloadFile("ftp://" & "ftpuser:<password>" & "@ftp.uw.hu" & "/Szinkronizalas/" & bwaleli1(se) & ".zip", zip, "", "", False, 100000, True)
                    ElseIf Protocol = "FTP" Then
                        csereletolt(bwaleli1(se) & ".zip", zip, Protocol, FtpHost, FtpPassword, FtpUser, szervermappa)
                    Else
                        sleltolttorolis(FtpHost, FtpUser, FtpPassword, szervermappa & "/" & bwaleli1(se) & ".zip", zip)
                    End If
                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " x " & ControlChars.Quote & zip & ControlChars.Quote & " -o" & ControlChars.Quote & hova & ControlChars.Quote & " -r -y", AppWinStyle.Hide, True)
                    My.Computer.FileSystem.DeleteFile(zip)
                    AutoDownloaded(se) = True
                Catch ex As Exception
                End Try
            End If
        Next
        mithajt(42) = "VVV"
    End Sub

    Private Function forrasmappa(ByVal ut As String) As String
        Return ut.Substring(0, Len(ut) - Len(utolsoresz(ut)) - 1)
    End Function

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        gyakoritimer = gyakoritimer + 1
        If gyakoritimer >= CheckFrequency * 60 Then
            gyakoritimer = 0
            If felhasznalonev <> "" And My.Computer.Network.IsAvailable Then letoltfileellenoriz()
        End If
    End Sub

    ''' <summary>
    ''' Grows and fades in the download notice (lf) at the bottom right of the screen, whose size
    ''' is that of a maximised window (ablakmeretx, ablakmerety); after AnimationTimer it fades out.
    ''' </summary>
    Private Sub LFEL_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LFEL.Tick
        If merre = 1 Then
            NoticeWidth = 250
            If NoticeHeight < 100 Then NoticeHeight = NoticeHeight + 5
            If FadeLevel < 1 Then FadeLevel = FadeLevel + 0.05
            If NoticeHeight >= 100 And FadeLevel >= 1 Then
                LFEL.Enabled = False
                AnimationTimer.Enabled = True
            End If
        Else
            FadeLevel = FadeLevel - 0.05
            If FadeLevel <= 0 Then
                LFEL.Enabled = False
                lf.Hide()
                Exit Sub
            End If
        End If
        lf.Width = NoticeWidth
        lf.Height = NoticeHeight
        lf.Left = ablakmeretx - NoticeWidth
        lf.Top = ablakmerety - NoticeHeight
        lf.Opacity = FadeLevel
    End Sub

    Private Sub AnimationTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnimationTimer.Tick
        AnimationTimer.Enabled = False
        merre = 2
        LFEL.Enabled = True
    End Sub

    Private Sub AutomatikusanLetöltendőFájlokListája_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.Click, ToolStripMenuItem10.Click
        Dim i As Integer = 1
        AutoDownloadListForm.ListBox1.Items.Clear()
        Do Until autle(i) = ""
            AutoDownloadListForm.ListBox1.Items.Add(autle(i))
            i = i + 1
        Loop
        i = 1
        AutoDownloadListForm.ListBox3.Items.Clear()
        Do Until minden(i) = ""
            AutoDownloadListForm.ListBox3.Items.Add(minden(i))
            i = i + 1
        Loop
        AutoDownloadListForm.Show()
    End Sub
End Class
