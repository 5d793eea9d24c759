' Saves the application's settings as one line of "<>"-separated fields, writes a default settings
' file for a first start, and checks whether a scheduled sync was missed while the program was not
' running. SaveConfig serializes the form's parallel arrays, writing each variable-length list as
' a count followed by its entries, then four more lists closed by "_" marks. ment1 writes a fixed
' default line, loads it back through betolt, rewrites the per-user program folders and saves
' again through SaveConfig. ellenoriz compares the date stored for one schedule with the day its
' latest run was due and, if they differ, offers to run it now. The methods share the form-level
' buffer, filename and filenum, and every array is used from index 1, with the first empty name
' ending a list.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Overwrites hova with the current settings. The order of fields here is the file layout, so
    ''' adding, dropping or moving a field needs a matching change where the file is read back. A
    ''' value that itself contains "&lt;&gt;" would come back as two fields.
    ''' </summary>
    Private Sub SaveConfig(ByVal hova As String)
        Dim i As Double
        buffer = fajlkuldment & jelez & "<>" & OverwriteMode & "<>"
        i = 1
        ' Counts autle by scanning from index 1 to the first empty name. With three filled entries
        ' the loop stops at 4 and 3 is written; with none, 0 is written. Every list below is
        ' counted the same way, so an empty name in the middle cuts the list there.
        Do Until autle(i) = ""
            i = i + 1
        Loop
        i = i - 1
        buffer = buffer & i & "<>"
        i = 1
        Do Until autle(i) = ""
            ' Each autle entry carries the four parallel arrays at the same index, so one entry is
            ' five fields.
            buffer = buffer & autle(i) & "<>" & autlehely(i) & "<>" & autlech(i) & "<>" & autlefelh(i) & "<>" & AutoSenderFilterOn(i) & "<>"
            i = i + 1
        Loop
        i = 1
        Do Until minden(i) = ""
            i = i + 1
        Loop
        i = i - 1
        buffer = buffer & i & "<>"
        i = 1
        Do Until minden(i) = ""
            ' Each minden entry is likewise five fields taken from five parallel arrays at the
            ' same index.
            buffer = buffer & minden(i) & "<>" & mindenfel(i) & "<>" & mindenfelc(i) & "<>" & mindenhely(i) & "<>" & mindenforras(i) & "<>"
            i = i + 1
        Loop
        buffer = buffer & CheckFrequency & "<>"
        ' Concatenating a Boolean gives "True" or "False", so the check states go into the file in
        ' that form.
        buffer = buffer & ZipMenuItem.Checked & "<>" & HetzMenuItem.Checked & "<>" & GzipMenuItem.Checked & "<>" & Bzip2MenuItem.Checked & "<>" & TarMenuItem.Checked & "<>"
        buffer = buffer & megjelen & "<>" & TextBox1.Text & "<>"
        ' balot and jobbot are always written as seven fields each, with no count in front, so the
        ' reading side has to take exactly seven of each.
        For i = 1 To 7 Step 1
            buffer = buffer & balot(i) & "<>"
        Next
        For i = 1 To 7 Step 1
            buffer = buffer & jobbot(i) & "<>"
        Next
        buffer = buffer & HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked & "<>" & HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked & "<>" & ElrejtToolStripMenuItem.Checked & "<>"
        buffer = buffer & BackupFtpHost & "<>"
        buffer = buffer & BackupFtpUser & "<>"
        buffer = buffer & BackupFtpPassword & "<>"
        i = 1
        Do Until elemek(i) = ""
            i = i + 1
        Loop
        i = i - 1
        buffer = buffer & i & "<>"
        ' Exactly the counted entries follow the count, as betolt reads them.
        For SubtotalOne = 1 To i Step 1
            buffer = buffer & elemek(SubtotalOne) & "<>" & elemekch(SubtotalOne) & "<>"
        Next
        buffer = buffer & CheckBox2.Checked & "<>"
        i = 1
        Do Until TaskNames(i) = ""
            i = i + 1
        Loop
        i = i - 1
        buffer = buffer & i & "<>"
        For SubtotalOne = 1 To i Step 1
            buffer = buffer & TaskNames(SubtotalOne) & "<>" & fich(SubtotalOne) & "<>"
        Next
        i = 1
        Do Until PathItems(i) = ""
            i = i + 1
        Loop
        i = i - 1
        buffer = buffer & i & "<>"
        For SubtotalOne = 1 To i Step 1
            buffer = buffer & PathItems(SubtotalOne) & "<>" & pich(SubtotalOne) & "<>"
        Next
        i = 1
        Do Until ScheduleNames(i) = ""
            i = i + 1
        Loop
        i = i - 1
        buffer = buffer & i & "<>"
        ' Each counted task takes 16 fields.
        For SubtotalOne = 1 To i Step 1
            buffer = buffer & ScheduleNames(SubtotalOne) & "<>" & utora(SubtotalOne) & "<>" & idozit(SubtotalOne) & "<>" & utana(SubtotalOne) & "<>" & Hours(SubtotalOne) & "<>" & perc(SubtotalOne) & "<>" & lastment(SubtotalOne) & "<>" & hovamentritka(SubtotalOne) & "<>" & Filters(SubtotalOne) & "<>" & lastmentdate(SubtotalOne) & "<>" & feladat(SubtotalOne) & "<>" & hovamentgyakori(SubtotalOne) & "<>" & FrequentIntervals(SubtotalOne) & "<>" & FrequentUnits(SubtotalOne) & "<>" & RareEnabled(SubtotalOne) & "<>" & FrequentEnabled(SubtotalOne) & "<>"
        Next
        i = 1
        Do Until becslist(i) = ""
            i = i + 1
        Loop
        i = i - 1
        buffer = buffer & i & "<>"
        For SubtotalOne = 1 To i Step 1
            buffer = buffer & becslist(SubtotalOne) & "<>" & becslistch(SubtotalOne) & "<>"
        Next
        ' The next four lists have no count of their own. Each is written while the matching name
        ' list (TaskNames, PathItems, becslist, ScheduleNames) is non-empty, up to 1000 entries,
        ' and ends with "_". Their lengths therefore equal the counts written earlier for those
        ' name lists.
        For SubtotalOne = 1 To 1000 Step 1
            If TaskNames(SubtotalOne) <> "" Then
                buffer = buffer & szink(SubtotalOne) & "<>"
            Else
                Exit For
            End If
        Next
        buffer = buffer & "_"
        For SubtotalOne = 1 To 1000 Step 1
            If PathItems(SubtotalOne) <> "" Then
                buffer = buffer & szinkprogram(SubtotalOne) & "<>"
            Else
                Exit For
            End If
        Next
        buffer = buffer & "_"
        For SubtotalOne = 1 To 1000 Step 1
            If becslist(SubtotalOne) <> "" Then
                buffer = buffer & becsmi(SubtotalOne) & "<>"
            Else
                Exit For
            End If
        Next
        buffer = buffer & "_"
        For SubtotalOne = 1 To 1000 Step 1
            If ScheduleNames(SubtotalOne) <> "" Then
                buffer = buffer & idtart(SubtotalOne) & "<>"
            Else
                Exit For
            End If
        Next
        buffer = buffer & "_"
        ' These last fields come after the final "_" mark, each closed by "<>" like the rest.
        buffer = buffer & CheckBox1.Checked & "<>"
        buffer = buffer & BackupFtpFolder & "<>"
        buffer = buffer & BackupSftpHost & "<>" & BackupSftpUser & "<>" & BackupSftpPassword & "<>" & BackupSftpFolder & "<>"
        ' OpenMode.Output creates the file or empties an existing one. PrintLine writes the whole
        ' buffer followed by a line break, and FileClose frees the number that FreeFile handed
        ' out.
        filename = hova
        filenum = FreeFile()
        FileOpen(filenum, filename, OpenMode.Output)
        PrintLine(filenum, buffer)
        FileClose(filenum)
    End Sub
    ''' <summary>
    ''' Resets the settings to defaults: writes a fixed line to hova, then loads, adjusts and saves
    ''' the file under honnanindul, and finally opens the new-user dialog if that user's settings
    ''' file is not there yet.
    ''' </summary>
    Private Sub ment1(ByVal hova As String)
        Dim s As String
        ' Only Zip is turned on, which matches the default line below, where only the first of the
        ' five compression flags is True.
        ZipMenuItem.Checked = True
        HetzMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
        ' A fixed line in SaveConfig's field layout. Its four program folder paths are replaced
        ' below with paths built from the current user's name.
        buffer = "0<>1<>2<>0<>0<>1<>True<>False<>False<>False<>False<>1<><><><><><><><><><><><><><><><>True<>True<>True<><><><>11<>*.exe<>False<>*.pdf<>True<>*.tex;*.bib;*.dvi;<>False<>*.bib<>False<>*.tex<>False<>*.jpg<>False<>*.dvi<>False<>*.txt<>False<>*.rtf<>False<>*.sml<>False<>*.doc;*.docx;*.xls;*.xlsx;*.trf;<>True<>False<>1<>1. feladat<>True<>4<>Outlook Express<>False<>Outlook<>False<>Mozilla Firefox<>False<>Internet Explorer<>False<>0<>0<><>_C:\Documents and Settings\Teszt Elek\Local Settings\Application Data\Identities¤<>C:\Documents and Settings\Teszt Elek\Local Settings\Application Data\Microsoft\Outlook¤<>C:\Documents and Settings\Teszt Elek\Application Data\Mozilla¤<>C:\Documents and Settings\Teszt Elek\Favorites¤<>___True<><><><><><>"
        filename = hova
        filenum = FreeFile()
        FileOpen(filenum, filename, OpenMode.Output)
        PrintLine(filenum, buffer)
        FileClose(filenum)

        s = My.User.Name

        Do Until s.Substring(0, 1) = "\"
            s = s.Substring(1)
        Loop
        s = s.Substring(1)
        ' The reload and the save both use the fixed file under honnanindul, not hova, so the
        ' rebuilt paths end up in the file at hova only when the two paths are the same.
        betolt(honnanindul & "\szinkronizal.skr")
        ' A slot gets the rebuilt path only while its name still matches the default. Each rebuilt
        ' path keeps the trailing ¤ that the default entries carry.
        If PathItems(1) = "Outlook Express" Then
            szinkprogram(1) = "C:\Documents and Settings\" & s & "\Local Settings\Application Data\Identities¤"
        End If
        If PathItems(2) = "Outlook" Then
            szinkprogram(2) = "C:\Documents and Settings\" & s & "\Local Settings\Application Data\Microsoft\Outlook¤"
        End If
        If PathItems(3) = "Mozilla Firefox" Then
            szinkprogram(3) = "C:\Documents and Settings\" & s & "\Application Data\Mozilla¤"
        End If
        If PathItems(4) = "Internet Explorer" Then
            szinkprogram(4) = "C:\Documents and Settings\" & s & "\Favorites¤"
        End If
        SaveConfig(honnanindul & "\szinkronizal.skr")
        If Not My.Computer.FileSystem.FileExists(honnanindul & "\sajatfelhasznalo.skr") Then
            ujfelhasznalomutat()
        End If
    End Sub

    ''' <summary>
    ''' Empties the seven text boxes and two check boxes of the ujfelhasznalo form, enables its
    ''' Button2 and shows it modally, so the caller waits until the dialog closes.
    ''' </summary>
    Private Sub ujfelhasznalomutat()
        ujfelhasznalo.TextBox1.Text = ""
        ujfelhasznalo.TextBox2.Text = ""
        ujfelhasznalo.TextBox3.Text = ""
        ujfelhasznalo.TextBox4.Text = ""
        ujfelhasznalo.TextBox5.Text = ""
        ujfelhasznalo.TextBox6.Text = ""
        ujfelhasznalo.TextBox7.Text = ""
        ujfelhasznalo.CheckBox1.Checked = False
        ujfelhasznalo.CheckBox2.Checked = False
        ujfelhasznalo.Button2.Enabled = True
        ujfelhasznalo.ShowDialog()
    End Sub
    ''' <summary>
    ''' Checks the schedule at index idi. With no stored date, or a stored day other than the day
    ''' the latest run was due, it offers to run the sync now.
    ''' </summary>
    Private Sub ellenoriz(ByVal idi)
        Dim s, sbuf As String
        Dim nab As Double
        If lastmentdate(idi) <> "" Then
            s = lastmentdate(idi)
            sbuf = ""
            ' The stored date is read as "yyyy.MM.dd. HH:mm". Year, month and day are each taken
            ' up to a dot, and two characters (the dot and one separator) are dropped after the
            ' day. The hour is taken up to the colon and the rest becomes the minute. A value
            ' missing any of these marks makes Substring run past the end and throw.
            Do Until s.Substring(0, 1) = "."
                sbuf = sbuf & s.Substring(0, 1)
                s = s.Substring(1)
            Loop
            s = s.Substring(1)
            LastRunYear = sbuf
            sbuf = ""
            Do Until s.Substring(0, 1) = "."
                sbuf = sbuf & s.Substring(0, 1)
                s = s.Substring(1)
            Loop
            s = s.Substring(1)
            LastRunMonth = sbuf
            sbuf = ""
            Do Until s.Substring(0, 1) = "."
                sbuf = sbuf & s.Substring(0, 1)
                s = s.Substring(1)
            Loop
            s = s.Substring(1)
            s = s.Substring(1)
            LastRunDay = sbuf
            sbuf = ""
            Do Until s.Substring(0, 1) = ":"
                sbuf = sbuf & s.Substring(0, 1)
                s = s.Substring(1)
            Loop
            s = s.Substring(1)
            LastRunHour = sbuf
            LastRunMinute = s
            '-----------------------------------------------
            Select Case idozit(idi)
                Case "Naponta"
                    ' Daily schedule: nab is 1 when the current time of day is before the scheduled
                    ' hour and minute, otherwise 0. Any schedule name not listed leaves nab at 0,
                    ' i.e. today.
                    If DateTime.UtcNow.Hour < Hours(idi) Then
                        nab = 1
                    ElseIf DateTime.UtcNow.Hour = Hours(idi) Then
                        If DateTime.UtcNow.Minute < perc(idi) Then
                            nab = 1
                        Else
                            nab = 0
                        End If
                    Else
                        nab = 0
                    End If
                Case "Hétfőnként"

                    ' nab counts days back from today to the latest scheduled weekday. When today
                    ' is that weekday it is 7, so last week's run is expected, until the scheduled
                    ' time has passed (then 0, today's run, as for a daily schedule); for a Monday
                    ' schedule on a Wednesday it is 2.
                    Select Case DateTime.UtcNow.DayOfWeek
                        Case DayOfWeek.Monday
                            nab = 7
                        Case DayOfWeek.Tuesday
                            nab = 1
                        Case DayOfWeek.Wednesday
                            nab = 2
                        Case DayOfWeek.Thursday
                            nab = 3
                        Case DayOfWeek.Friday
                            nab = 4
                        Case DayOfWeek.Saturday
                            nab = 5
                        Case DayOfWeek.Sunday
                            nab = 6
                    End Select
                Case "Keddenként"
                    Select Case DateTime.UtcNow.DayOfWeek
                        Case DayOfWeek.Monday
                            nab = 6
                        Case DayOfWeek.Tuesday
                            nab = 7
                        Case DayOfWeek.Wednesday
                            nab = 1
                        Case DayOfWeek.Thursday
                            nab = 2
                        Case DayOfWeek.Friday
                            nab = 3
                        Case DayOfWeek.Saturday
                            nab = 4
                        Case DayOfWeek.Sunday
                            nab = 5
                    End Select
                Case "Szerdánként"
                    Select Case DateTime.UtcNow.DayOfWeek
                        Case DayOfWeek.Monday
                            nab = 5
                        Case DayOfWeek.Tuesday
                            nab = 6
                        Case DayOfWeek.Wednesday
                            nab = 7
                        Case DayOfWeek.Thursday
                            nab = 1
                        Case DayOfWeek.Friday
                            nab = 2
                        Case DayOfWeek.Saturday
                            nab = 3
                        Case DayOfWeek.Sunday
                            nab = 4
                    End Select
                Case "Csütörtökönként"
                    Select Case DateTime.UtcNow.DayOfWeek
                        Case DayOfWeek.Monday
                            nab = 4
                        Case DayOfWeek.Tuesday
                            nab = 5
                        Case DayOfWeek.Wednesday
                            nab = 6
                        Case DayOfWeek.Thursday
                            nab = 7
                        Case DayOfWeek.Friday
                            nab = 1
                        Case DayOfWeek.Saturday
                            nab = 2
                        Case DayOfWeek.Sunday
                            nab = 3
                    End Select
                Case "Péntekenként"
                    Select Case DateTime.UtcNow.DayOfWeek
                        Case DayOfWeek.Monday
                            nab = 3
                        Case DayOfWeek.Tuesday
                            nab = 4
                        Case DayOfWeek.Wednesday
                            nab = 5
                        Case DayOfWeek.Thursday
                            nab = 6
                        Case DayOfWeek.Friday
                            nab = 7
                        Case DayOfWeek.Saturday
                            nab = 1
                        Case DayOfWeek.Sunday
                            nab = 2
                    End Select
                Case "Szombatonként"
                    Select Case DateTime.UtcNow.DayOfWeek
                        Case DayOfWeek.Monday
                            nab = 2
                        Case DayOfWeek.Tuesday
                            nab = 3
                        Case DayOfWeek.Wednesday
                            nab = 4
                        Case DayOfWeek.Thursday
                            nab = 5
                        Case DayOfWeek.Friday
                            nab = 6
                        Case DayOfWeek.Saturday
                            nab = 7
                        Case DayOfWeek.Sunday
                            nab = 1
                    End Select
                Case "Vasárnaponként"
                    Select Case DateTime.UtcNow.DayOfWeek
                        Case DayOfWeek.Monday
                            nab = 1
                        Case DayOfWeek.Tuesday
                            nab = 2
                        Case DayOfWeek.Wednesday
                            nab = 3
                        Case DayOfWeek.Thursday
                            nab = 4
                        Case DayOfWeek.Friday
                            nab = 5
                        Case DayOfWeek.Saturday
                            nab = 6
                        Case DayOfWeek.Sunday
                            nab = 7
                    End Select
            End Select
            ' This only affects weekly schedules on their own weekday. For a run set at 10:30, at
            ' 11:00 nab drops from 7 to 0, while at 09:00 it stays 7, so the due day is a week
            ' earlier.
            If nab = 7 And (DateTime.UtcNow.Hour > Hours(idi) Or (DateTime.UtcNow.Hour = Hours(idi) And DateTime.UtcNow.Minute >= perc(idi))) Then nab = 0
            '--------------------------------------------
            s = DateTime.UtcNow.AddDays(-nab)
            sbuf = ""
            Do Until s.Substring(0, 1) = "."
                sbuf = sbuf & s.Substring(0, 1)
                s = s.Substring(1)
            Loop
            s = s.Substring(1)
            DueYear = sbuf
            sbuf = ""
            Do Until s.Substring(0, 1) = "."
                sbuf = sbuf & s.Substring(0, 1)
                s = s.Substring(1)
            Loop
            s = s.Substring(1)
            DueMonth = sbuf
            sbuf = ""
            Do Until s.Substring(0, 1) = "."
                sbuf = sbuf & s.Substring(0, 1)
                s = s.Substring(1)
            Loop
            s = s.Substring(1)
            s = s.Substring(1)
            DueDay = sbuf
            '-------------------------------
            If (DueYear <> LastRunYear) Or (DueMonth <> LastRunMonth) Or (DueDay <> LastRunDay) Then
                ' BeginInvoke queues the change on the form's own thread and returns without
                ' waiting for it to run.
                BeginInvoke(New MethodInvoker(Sub() megjelenit.Enabled = False))
                ' UpdateLastRun is called before the question, so it runs whether the answer is
                ' Yes or No.
                UpdateLastRun(idi)
                If MsgBox("A program elmulasztotta a beállított időpontot, amikor automatikusan kellett volna szinkronizálnia, mert nem volt beindítva. Elvégezze a program most ezt a mentést?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    RunSyncWorker(idi, True)
                End If
            End If
        Else
            ' A schedule with no stored date goes through the same steps as a missed day.
            BeginInvoke(New MethodInvoker(Sub() megjelenit.Enabled = False))
            UpdateLastRun(idi)
            If MsgBox("A program elmulasztotta a beállított időpontot, amikor automatikusan kellett volna szinkronizálnia, mert nem volt beindítva. Elvégezze a program most ezt a mentést?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                RunSyncWorker(idi, True)
            End If
        End If
    End Sub


End Class
