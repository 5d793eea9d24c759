Imports System.ComponentModel
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    Dim LastRunHour#


    ''' <summary>
    ''' Sets lastmentdate(idi) to the latest moment the schedule in idozit(idi) was due, by counting
    ''' how many days back that was and subtracting them from the current UTC time. The result keeps
    ''' the current time of day; only the day is moved back. An idozit value that matches none of
    ''' the branches leaves the count at 0, so the result is today.
    ''' </summary>
    Private Sub UpdateLastRun(ByVal idi)
        Dim legrovidebbmultdatum#

        ' A daily schedule is due today only once the UTC clock has reached Hours(idi):perc(idi).
        ' For example, with 08:30 set, at 08:15 the count is 1 (yesterday) and at 08:30 or later
        ' it is 0.
        If idozit(idi) = "Naponta" Then
            If Date.UtcNow.Hour < Hours(idi) Then
                legrovidebbmultdatum = 1

            ElseIf Date.UtcNow.Hour = Hours(idi) Then
                If Date.UtcNow.Minute < perc(idi) Then
                    legrovidebbmultdatum = 1
                Else
                    legrovidebbmultdatum = 0
                End If


            Else
                legrovidebbmultdatum = 0

            End If
        ElseIf idozit(idi) = "Hétfőnként" Then

            ' Each weekday branch maps DayOfWeek (Sunday is 0, Monday is 1) to the days since that
            ' weekday last came, counting the weekday itself as 7. For Hétfőnként on a Wednesday
            ' (3) the count is 2; on a Monday it is 7, which the check after the branches turns to
            ' 0 once the set time has passed.
            Dim ddd As Date
            ddd = Date.UtcNow

            ' Monday is 7 here, not 0, because a Monday run whose time has not yet come today was
            ' last due a week ago.
            Select Case ddd.DayOfWeek
                Case 1
                    legrovidebbmultdatum = 7
                Case 2
                    legrovidebbmultdatum = 1
                Case 3
                    legrovidebbmultdatum = 2
                Case 4
                    legrovidebbmultdatum = 3
                Case 5
                    legrovidebbmultdatum = 4
                Case 6
                    legrovidebbmultdatum = 5
                Case 0
                    legrovidebbmultdatum = 6
            End Select
        ElseIf idozit(idi) = "Keddenként" Then

            Dim ddd As Date
            ddd = Date.UtcNow

            Select Case ddd.DayOfWeek
                Case 1
                    legrovidebbmultdatum = 6
                Case 2
                    legrovidebbmultdatum = 7
                Case 3
                    legrovidebbmultdatum = 1
                Case 4
                    legrovidebbmultdatum = 2
                Case 5
                    legrovidebbmultdatum = 3
                Case 6
                    legrovidebbmultdatum = 4
                Case 0
                    legrovidebbmultdatum = 5
            End Select
        ElseIf idozit(idi) = "Szerdánként" Then


            Dim ddd As Date
            ddd = Date.UtcNow

            Select Case ddd.DayOfWeek
                Case 1
                    legrovidebbmultdatum = 5
                Case 2
                    legrovidebbmultdatum = 6
                Case 3
                    legrovidebbmultdatum = 7
                Case 4
                    legrovidebbmultdatum = 1
                Case 5
                    legrovidebbmultdatum = 2
                Case 6
                    legrovidebbmultdatum = 3
                Case 0
                    legrovidebbmultdatum = 4
            End Select
        ElseIf idozit(idi) = "Csütörtökönként" Then


            Dim ddd As Date
            ddd = Date.UtcNow

            Select Case ddd.DayOfWeek
                Case 1
                    legrovidebbmultdatum = 4
                Case 2
                    legrovidebbmultdatum = 5
                Case 3
                    legrovidebbmultdatum = 6
                Case 4
                    legrovidebbmultdatum = 7
                Case 5
                    legrovidebbmultdatum = 1
                Case 6
                    legrovidebbmultdatum = 2
                Case 0
                    legrovidebbmultdatum = 3
            End Select
        ElseIf idozit(idi) = "Péntekenként" Then


            Dim ddd As Date
            ddd = Date.UtcNow

            Select Case ddd.DayOfWeek
                Case 1
                    legrovidebbmultdatum = 3
                Case 2
                    legrovidebbmultdatum = 4
                Case 3
                    legrovidebbmultdatum = 5
                Case 4
                    legrovidebbmultdatum = 6
                Case 5
                    legrovidebbmultdatum = 7
                Case 6
                    legrovidebbmultdatum = 1
                Case 0
                    legrovidebbmultdatum = 2
            End Select
        ElseIf idozit(idi) = "Szombatonként" Then

            Dim ddd As Date
            ddd = Date.UtcNow

            Select Case ddd.DayOfWeek
                Case 1
                    legrovidebbmultdatum = 2
                Case 2
                    legrovidebbmultdatum = 3
                Case 3
                    legrovidebbmultdatum = 4
                Case 4
                    legrovidebbmultdatum = 5
                Case 5
                    legrovidebbmultdatum = 6
                Case 6
                    legrovidebbmultdatum = 7
                Case 0
                    legrovidebbmultdatum = 1
            End Select
        ElseIf idozit(idi) = "Vasárnaponként" Then


            Dim ddd As Date
            ddd = Date.UtcNow

            ' For Vasárnaponként the count equals DayOfWeek, except that Sunday (0) becomes 7, so
            ' Monday is 1 day after Sunday.
            Select Case ddd.DayOfWeek
                Case 1
                    legrovidebbmultdatum = 1
                Case 2
                    legrovidebbmultdatum = 2
                Case 3
                    legrovidebbmultdatum = 3
                Case 4
                    legrovidebbmultdatum = 4
                Case 5
                    legrovidebbmultdatum = 5
                Case 6
                    legrovidebbmultdatum = 6
                Case 0
                    legrovidebbmultdatum = 7
            End Select


        End If

        ' On its own weekday, once its time has passed, a weekly schedule's latest run is today's.
        If legrovidebbmultdatum = 7 And (Date.UtcNow.Hour > Hours(idi) Or (Date.UtcNow.Hour = Hours(idi) And Date.UtcNow.Minute >= perc(idi))) Then legrovidebbmultdatum = 0
        ' The day count is subtracted as whole days from UtcNow, and the date is then stored in
        ' lastmentdate(idi) in its text form.
        lastmentdate(idi) = Date.UtcNow.AddDays(-legrovidebbmultdatum)
        ' Cuts the last three characters off that text. If the format ends in
        ' hours:minutes:seconds, this drops ":ss" and keeps the time to the minute.
        lastmentdate(idi) = lastmentdate(idi).Substring(0, Len(lastmentdate(idi)) - 3)
    End Sub


    ''' <summary>
    ''' Loads the licence line, prepares the fading window and tray icon, and then loads the
    ''' settings file. If that load raises an error, control goes to indul2, which creates the
    ''' settings and starts the same timer and worker.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        honnanindul = Application.StartupPath


        Dim FileNum As Double
        Dim oneLine As String
        Dim filePath$
        Dim FileNum2 As Double
        Dim oneLine2 As String
        Dim filename2$

        ' Whether or not the network is available, the first line of the local license.txt ends up
        ' in jscape. When online, the file is first refreshed. Because letolt ignores failures, a
        ' copy left from an earlier run is read if the download fails.
        If My.Computer.Network.IsAvailable Then

            letolt("http://www.jscape.com/sshfactorydotnet/license.txt", honnanindul + "\license.txt")

            If My.Computer.FileSystem.FileExists(honnanindul + "\license.txt") Then
                filePath = honnanindul + "\license.txt"
                FileNum = FreeFile()
                FileOpen(FileNum, filePath, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
                oneLine = LineInput(FileNum)
                FileClose(FileNum)
                jscape = oneLine
            End If


        Else
            If My.Computer.FileSystem.FileExists(honnanindul + "\license.txt") Then
                filename2 = honnanindul + "\license.txt"
                FileNum2 = FreeFile()
                FileOpen(FileNum2, filename2, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
                oneLine2 = LineInput(FileNum2)
                FileClose(FileNum2)
                jscape = oneLine2
            End If

        End If

        ' The window starts fully transparent; the megjelenit timer presumably raises Opacity from
        ' FadeLevel 0.
        t3szabad = True
        FadeLevel = 0
        Me.Opacity = FadeLevel
        megjelenit.Enabled = True
        Me.Update()
        UpdatePromptClosed = True
        NotifyIcon1.Icon = Me.Icon
        NotifyIcon1.Visible = True
        NotifyIcon1.Text = "Szinkronizálás"
        NotifyIcon1.ContextMenuStrip = ContextMenuStrip1

        ' Any error from betolt, for example a missing or unreadable szinkronizal.skr, skips the
        ' rest of this method and runs indul2 instead. Both paths start ProgressTimer and STARTING
        ' once.
        On Error GoTo indul
        betolt(honnanindul + "\szinkronizal.skr")

        mindig = False
        ProgressTimer.Enabled = True
        STARTING.RunWorkerAsync()

        Exit Sub
indul:
        indul2()

    End Sub

    ''' <summary>
    ''' Prepares the startup folder and a fresh szinkronizal.skr through ment1. On a first run with
    ''' the network available, it fetches the updater and hands over to it. Otherwise it reloads the
    ''' settings and starts the background work.
    ''' </summary>
    Private Sub indul2()
        Dim cre As Boolean
        cre = False
        ' Any error below sets cre to True and restarts from ujraconnect, so a failed step is
        ' retried as if this were a first run.
        On Error GoTo ujraindul
        'direktori ellenorzes mappa letezik ellenorzes
ujraconnect:
        ' cre records that the folder had to be created, which is how a first run is recognised.
        If My.Computer.FileSystem.DirectoryExists(honnanindul + "") = False Then
            MkDir((honnanindul & ""))
            cre = True
        End If

        ment1(honnanindul + "\szinkronizal.skr")

        'direktori ellenorzes vege
        If cre = True Then

            ' On a first run without the network, the downloads and the updater launch are
            ' skipped, and loading goes on with the settings ment1 just wrote.
            If My.Computer.Network.IsAvailable Then
                letolt("http://updates.example/Szinkronizalas/version.txt", honnanindul & "\version.txt")
                letolt("https://updates.example/Szinkronizalas/Update.exe", honnanindul & "\Update.exe")
                letolt("https://updates.example/Szinkronizalas/Szinkronizalas.lnk", honnanindul & "\Szinkronizalas.lnk")

                ' The settings file written above is deleted before the updater starts, so the
                ' next start fails in betolt and comes through indul2 again.
                If My.Computer.FileSystem.FileExists(honnanindul + "\szinkronizal.skr") Then
                    My.Computer.FileSystem.DeleteFile(honnanindul + "\szinkronizal.skr")
                End If

                ' The quotes keep a startup path that contains spaces in one piece. End then stops
                ' this process at once, so nothing after it runs.
                Shell(ControlChars.Quote & honnanindul & "\Update.exe" & ControlChars.Quote)

                End
            End If
        End If

        ' Reads back the settings that ment1 wrote, so the form works from the same file that
        ' later starts use.
        betolt(honnanindul + "\szinkronizal.skr")


        mindig = False
        ProgressTimer.Enabled = True
        STARTING.RunWorkerAsync()
        ' The title shows the user name that a successful login stored in felhasznalonev; it stays
        ' empty until a login sets it.
        If felhasznalonev <> "" Then
            Me.Text = "Szinkronizálás  -  Bejelentkezve: " + felhasznalonev
        Else
            Me.Text = "Szinkronizálás  -  Nincs bejelentkezve"
        End If

        Exit Sub
ujraindul:
        cre = True
        GoTo ujraconnect
    End Sub


    ''' <summary>
    ''' Logs in by downloading the file named after FileName from the server folder, reading its
    ''' first line and comparing it with Password. A match sets star(1) to "egyes" and stores the
    ''' user name. A mismatch or a known error sets "kettes" and overwrites sajatfelhasznalo.skr
    ''' with one empty line.
    ''' </summary>
    Private Sub LoginViaFtp()

        ' ReadFieldToken is called four times, and the values are taken in this order: host,
        ' password, user, folder. Changing the order mixes up the fields.
        FtpHost = ReadFieldToken()
        FtpPassword = ReadFieldToken()
        FtpUser = ReadFieldToken()
        szervermappa = ReadFieldToken()

        On Error GoTo hibas1

        Dim FileNum As String
        Dim oneLine As String
        Dim filePath$
        Dim FileNum2 As Double
        Dim oneLine2 As String
        Dim filename2$

        ' Besides the empty user and password arguments, the call passes no progress UI, a 100000
        ' ms timeout, and overwrites any local file of the same name. The local copy is deleted as
        ' soon as its first line has been read.
        My.Computer.Network.DownloadFile(("ftp://" + FtpUser + ":" + FtpPassword + "@" + FtpHost + szervermappa + "/" + FileName + ".skr"), honnanindul & "\" & FileName & ".skr", "", "", False, 100000, True)

        filePath = honnanindul & "\" & FileName & ".skr"
        FileNum = FreeFile()
        FileOpen(FileNum, filePath, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        oneLine = LineInput(FileNum)
        FileClose(FileNum)
        If My.Computer.FileSystem.FileExists(honnanindul & "\" & FileName & ".skr") Then
            My.Computer.FileSystem.DeleteFile(honnanindul & "\" & FileName & ".skr")
        End If

        If oneLine = Password Then
            star(1) = "egyes"

            felhasznalonev = FileName
        Else
            star(1) = "kettes"

            filename2 = honnanindul & "\sajatfelhasznalo.skr"
            FileNum2 = FreeFile()
            FileOpen(FileNum2, filename2, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            PrintLine(FileNum2, "")
            FileClose(FileNum2)
            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical)
        End If


        Exit Sub
hibas1:
        ' A file that was opened (an empty one can't be read) is closed here too.
        If FileNum <> "" Then FileClose(FileNum)
        ' An FTP reply of 550 means the requested file is not available, which here means no such
        ' user file exists on the server.
        If InStr(Err.Description, "(550)") > 0 Then
            star(1) = "kettes"

            filename2 = honnanindul & "\sajatfelhasznalo.skr"
            FileNum2 = FreeFile()
            FileOpen(FileNum2, filename2, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            PrintLine(FileNum2, "")
            FileClose(FileNum2)


            MsgBox("Hibás felhasználónév!", MsgBoxStyle.Critical)
        ElseIf Err.Description.StartsWith("A távoli név") Or Err.Description.StartsWith("The remote name") Then
            star(1) = "kettes"


            filename2 = honnanindul & "\sajatfelhasznalo.skr"
            FileNum2 = FreeFile()
            FileOpen(FileNum2, filename2, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            PrintLine(FileNum2, "")
            FileClose(FileNum2)

            MsgBox("Hibás FTP-adatok!", MsgBoxStyle.Critical)

        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Works like LoginViaFtp but fetches the user file over SFTP through sleltolt. Here every
    ''' error, not only a missing file, sets star(1) to "kettes" and empties sajatfelhasznalo.skr.
    ''' </summary>
    Private Sub LoginViaSftp()

        FtpHost = ReadFieldToken()
        FtpPassword = ReadFieldToken()
        FtpUser = ReadFieldToken()
        szervermappa = ReadFieldToken()

        On Error GoTo hiba
        Dim FileNum As String
        Dim oneLine As String
        Dim filePath$
        Dim FileNum2 As Double
        Dim oneLine2 As String
        Dim filename2$

        sleltolt(FtpHost, FtpUser, FtpPassword, szervermappa + "/" + FileName + ".skr", honnanindul & "\" & FileName & ".skr")

        filePath = honnanindul & "\" & FileName & ".skr"
        FileNum = FreeFile()
        FileOpen(FileNum, filePath, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        oneLine = LineInput(FileNum)
        FileClose(FileNum)


        If My.Computer.FileSystem.FileExists(honnanindul & "\" & FileName & ".skr") Then
            My.Computer.FileSystem.DeleteFile(honnanindul & "\" & FileName & ".skr")
        End If


        If oneLine = Password Then
            felhasznalonev = FileName
            star(1) = "egyes"
        Else
            star(1) = "kettes"

            filename2 = honnanindul & "\sajatfelhasznalo.skr"
            FileNum2 = FreeFile()
            FileOpen(FileNum2, filename2, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            PrintLine(FileNum2, "")
            FileClose(FileNum2)


            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical)
        End If

        Exit Sub
hiba:
        If FileNum <> "" Then FileClose(FileNum)
        ' An error text starting with "File or directory" is treated as a missing user file, so it
        ' is reported as a wrong user name.
        If Err.Description.StartsWith("File or directory") Then
            star(1) = "kettes"
            filename2 = honnanindul & "\sajatfelhasznalo.skr"
            FileNum2 = FreeFile()
            FileOpen(FileNum2, filename2, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            PrintLine(FileNum2, "")
            FileClose(FileNum2)
            MsgBox("Hibás felhasználónév!", MsgBoxStyle.Critical)

        Else
            star(1) = "kettes"

            filename2 = honnanindul & "\sajatfelhasznalo.skr"
            FileNum2 = FreeFile()
            FileOpen(FileNum2, filename2, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            PrintLine(FileNum2, "")
            FileClose(FileNum2)
            MsgBox(Err.Description, MsgBoxStyle.Critical)


        End If


    End Sub

    ''' <summary>
    ''' Works like LoginViaFtp, but against a fixed server and folder instead of the ReadFieldToken
    ''' values. The message box comes before sajatfelhasznalo.skr is emptied, so the file is written
    ''' only after the user closes it.
    ''' </summary>
    Private Sub LoginViaDefaultFtp()
        On Error GoTo hibas

        Dim FileNum As String
        Dim oneLine As String
        Dim filePath$
        Dim FileNum2 As Double
        Dim oneLine2 As String
        Dim filename2$

        My.Computer.Network.DownloadFile(("ftp://" + "FTP_USER" + ":" + "FTP_PASSWORD" + "@" + "ftp.uw.hu" + "/Szinkronizalas/" + FileName + ".skr"), honnanindul & "\" & FileName & ".skr", "", "", False, 100000, True)


        filePath = honnanindul & "\" & FileName & ".skr"
        FileNum = FreeFile()
        FileOpen(FileNum, filePath, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        oneLine = LineInput(FileNum)
        FileClose(FileNum)


        If My.Computer.FileSystem.FileExists(honnanindul & "\" & FileName & ".skr") Then
            My.Computer.FileSystem.DeleteFile(honnanindul & "\" & FileName & ".skr")
        End If


        If oneLine = Password Then
            star(1) = "egyes"
            felhasznalonev = FileName
        Else
            star(1) = "kettes"
            MsgBox("A jelszó hibás!", MsgBoxStyle.Critical)
            filename2 = honnanindul & "\sajatfelhasznalo.skr"
            FileNum2 = FreeFile()
            FileOpen(FileNum2, filename2, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            PrintLine(FileNum2, "")
            FileClose(FileNum2)

        End If

        Exit Sub
hibas:
        If FileNum <> "" Then FileClose(FileNum)
        ' Only a 550 reply resets star(1) and empties sajatfelhasznalo.skr; any other error just
        ' shows its message.
        If InStr(Err.Description, "(550)") > 0 Then
            star(1) = "kettes"
            MsgBox("Hibás felhasználónév!", MsgBoxStyle.Critical)
            filename2 = honnanindul & "\sajatfelhasznalo.skr"
            FileNum2 = FreeFile()
            FileOpen(FileNum2, filename2, OpenMode.Output, OpenAccess.Default, OpenShare.Default)
            PrintLine(FileNum2, "")
            FileClose(FileNum2)

        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If


    End Sub

    ''' <summary>
    ''' Downloads honnan to hova, overwriting hova, with a 100000 ms timeout. Every error is
    ''' ignored, so callers must check whether the file exists, as Form1_Load does, and an earlier
    ''' copy may still be there after a failure.
    ''' </summary>
    Public Sub letolt(ByVal honnan As String, ByVal hova As String)
        On Error Resume Next
        My.Computer.Network.DownloadFile(honnan, hova, "", "", False, 100000, True)

    End Sub


End Class
