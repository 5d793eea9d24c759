Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim ExtractFolder As String 'Worker10-ben érvényes a kicsomagolásra

    ''' <summary>
    ''' Both the click and the hover of either menu item run jelezmutat, so its work is done as soon
    ''' as the pointer reaches the item, before any click.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click, FájlLetöltésToolStripMenuItem.Click
        jelezmutat()

    End Sub

    Private Sub ToolStripMenuItem11_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripMenuItem11.MouseMove, FájlLetöltésToolStripMenuItem.MouseMove
        jelezmutat()
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click, ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Click
        ' BWale_DoWork checks only for value 2, so with 1 an incoming file is unpacked over
        ' whatever already sits at the target, since 7za runs there with -y.
        OverwriteMode = 1
        firesit()

    End Sub

    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click, NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Click
        ' With 2, BWale_DoWork skips an incoming item when a file or folder of its name already
        ' exists in the target folder, and the item is left for manual download.
        OverwriteMode = 2
        firesit()
    End Sub

    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click, FELTOR.Click
        ' TextBox2 is emptied before the modal dialog opens, so no earlier entry shows.
        tor.TextBox2.Text = ""
        tor.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click, letoltkapottfile.Click
        beallitmutat()
        ' The dialog starts from the current CheckFrequency. Timer2_Tick checks
        ' letoltfileellenoriz once its tick counter reaches CheckFrequency * 60; for example, 5
        ' gives a check every 300 ticks.
        beallitgyakori.NumericUpDown1.Value = CheckFrequency
        beallitgyakori.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click, AutomatikusFájlLetöltéseEseténToolStripMenuItem.Click
        firesit()
    End Sub

    Private Sub ToolStripMenuItem15_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripMenuItem15.MouseMove, AutomatikusFájlLetöltéseEseténToolStripMenuItem.MouseMove
        firesit()
    End Sub

    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        ' Runs only with a logged-in user and a network. The window is shown at opacity zero with
        ' megjelenit on, and then the incoming files are checked. letoltfileellenoriz itself
        ' returns at once while BWale is busy or kapfile is open.
        If felhasznalonev <> "" Then
            If My.Computer.Network.IsAvailable Then
                FadeLevel = 0
                Me.Opacity = FadeLevel
                megjelenit.Enabled = True
                Me.Update()
                Me.Show()
                Me.Focus()
                letoltfileellenoriz()

            End If

        End If
    End Sub

    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        ' The window is brought up first, then every field and box of the login dialog is reset,
        ' as BejelentkezésToolStripMenuItem_Click does, before the dialog opens modally.
        FadeLevel = 0
        Me.Opacity = FadeLevel
        megjelenit.Enabled = True
        Me.Update()
        Me.Show()
        Me.Focus()
        bejelentkez.CheckBox1.Checked = False
        bejelentkez.TextBox1.Text = ""
        bejelentkez.TextBox2.Text = ""
        bejelentkez.CheckBox2.Checked = False
        bejelentkez.CheckBox3.Checked = False
        bejelentkez.TextBox4.Text = ""
        bejelentkez.TextBox5.Text = ""
        bejelentkez.TextBox6.Text = ""
        bejelentkez.TextBox3.Text = ""
        bejelentkez.Button2.Enabled = True
        bejelentkez.ShowDialog()
    End Sub

    Private Sub STARTING_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles STARTING.DoWork
        ' STARTING runs on a background thread. A missing library is fetched only when the network
        ' is up; otherwise the start goes on without it.
        If My.Computer.FileSystem.FileExists(honnanindul & "\Jscape.Ssh.dll") = False Then
            If My.Computer.Network.IsAvailable Then
                letolt("https://zenmevex.example/Szinkronizalas/Jscape.Ssh.dll", honnanindul & "\Jscape.Ssh.dll")
            End If
        End If
        If My.Computer.FileSystem.FileExists(honnanindul & "\sajatfelhasznalo.skr") Then 'Bejelentkezés automatikusan
            Dim filename1 As String
            Dim fnum As Double
            filename1 = honnanindul & "\sajatfelhasznalo.skr"
            ' FreeFile returns an unused file number. Only the first line of the stored login file
            ' is read.
            fnum = FreeFile()
            FileOpen(fnum, filename1, OpenMode.Input)
            Dim sor As String = LineInput(fnum)
            FileClose(fnum)
            If sor = "" Then
                ' The login dialog is a form of the UI thread: START_Tick clears and shows it.
                star(5) = "III"
                felhasznalonev = ""
                START.Enabled = True
                ' star is a String array, so False is stored as the text "False". START_Tick
                ' assigns it back to a Boolean Checked property, and VB converts the text to False
                ' there.
                star(3) = False
                ' "s" is a one-shot request: START_Tick applies star(3) to the auto-login item
                ' once and clears star(2).
                star(2) = "s"
            Else
                ' A non-empty line holds the stored login fields and is used as it stands.
                bejelentkezes(sor)
            End If

        End If
        ' kicsomagol, BW10_DoWork and BWale_DoWork all run 7za from this folder, and kicsomagol
        ' refuses to start without it.
        If My.Computer.FileSystem.FileExists(honnanindul & "\7za.exe") = False Then
            If My.Computer.Network.IsAvailable Then
                letolt("https://zenmevex.example/Szinkronizalas/7za.exe", honnanindul & "\7za.exe")

            End If

        End If
        ' The start's end is told before the catch-up backups begin, so it can't unlock their run.
        mithajt(0) = "VEG"
        Dim i As Integer = 1
        ' The catch-up pass walks the schedules from slot 1 until the first empty name, so the
        ' schedules must sit in consecutive slots with no gap, and slot 0 is never used. A
        ' schedule is checked only when it is enabled (RareEnabled) and its utana flag is set.
        Do Until ScheduleNames(i) = ""
            If RareEnabled(i) Then
                If utana(i) Then


                    ellenoriz(i)
                End If


            End If
            i = i + 1
        Loop
        ' START is still on here; it is set before VEGE is told, since the tick that takes VEGE
        ' turns it off on the window's thread and a timer turned on from this thread never ticks.
        START.Enabled = True
        ' START_Tick takes "VEGE", clears it, sets the title from felhasznalonev and turns START
        ' off unless a login retry is counting.
        star(0) = "VEGE"

    End Sub

    ''' <summary>
    ''' Logs in with a sajatfelhasznalo.skr line: "user<>password<>normal<>" for the central server,
    ''' or "user<>password<>FTP|SFTP<>host<>FTP password<>FTP user<>folder<>" for an own server.
    ''' On success felhasznalonev holds the user.
    ''' </summary>
    Public Sub bejelentkezes(ByVal sor As String)
        LoginLine = sor
        ' The remainder kept in LoginLineRest is LoginLine after these two reads, so they must
        ' come first. For example, "user<>secret<>normal<>" leaves exactly "normal<>", which
        ' selects the central server.
        FileName = ReadFieldToken()
        Password = ReadFieldToken()
        LoginLineRest = LoginLine
        If My.Computer.Network.IsAvailable Then
            ' Only an exact "normal<>" remainder means the central server. An empty FtpHost is
            ' what BWale_DoWork and sajatfelhasznalomentes later read as that mode.
            If LoginLineRest = "normal<>" Then
                FtpHost = ""
                Protocol = ""
                LoginViaDefaultFtp()
            Else
                Protocol = ReadFieldToken()
                ' Any protocol field other than "FTP" takes the SFTP path.
                If Protocol = "FTP" Then
                    LoginViaFtp()
                Else
                    LoginViaSftp()
                End If
            End If
        Else
            MsgBox("Csatlakozzon az internethez!", MsgBoxStyle.Critical)
            ' Setting 1 arms the retry counter in START_Tick, which reruns STARTING once enough
            ' ticks have passed with the network back.
            StartRetryTicks = 1
        End If
    End Sub

    Private Sub START_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles START.Tick
        ' START_Tick runs on the window's thread and applies what the background start left in
        ' star. star(1) is never cleared here, so its title is set again on every tick until
        ' something else changes it.
        Dim star1 As String = star(1)
        Select Case star1
            Case "egyes"
                AutoLoginMenuItem.Checked = True
                Me.Text = "Szinkronizálás  -  Bejelentkezve: " + felhasznalonev
            Case "kettes"
                Me.Text = "Szinkronizálás  -  Nincs bejelentkezve"
        End Select
        ' "VEGE" is handled once, because it is cleared before the title update.
        If star(0) = "VEGE" Then
            star(0) = ""
            If felhasznalonev <> "" Then
                Me.Text = "Szinkronizálás  -  Bejelentkezve: " + felhasznalonev
            Else
                Me.Text = "Szinkronizálás  -  Nincs bejelentkezve"
            End If
            ' While a retry is pending, START stays on so the retry counter below keeps counting.
            If StartRetryTicks = 0 Then START.Enabled = False
        End If

        If star(2) = "s" Then
            star(2) = ""
            AutoLoginMenuItem.Checked = star(3)
        End If
        ' Only once the start has ended (START off): Mono fires no timer tick during the dialog.
        If star(5) = "III" And Not START.Enabled Then
            star(5) = ""
            BejelentkezésToolStripMenuItem_Click(Nothing, Nothing)
        End If
        ' The counter runs from 1 and acts when it passes 1000, that is, after 1000 ticks. For
        ' example, an offline login sets 1, and the 1000th tick after that raises it to 1001. If
        ' the network is up then, the counter drops to 0 and STARTING runs again; if not, it is
        ' reset to 1 and another 1000 ticks pass.
        If StartRetryTicks > 0 Then
            StartRetryTicks = StartRetryTicks + 1
            If StartRetryTicks > 1000 Then
                If My.Computer.Network.IsAvailable Then
                    StartRetryTicks = 0
                    STARTING.RunWorkerAsync()
                Else
                    StartRetryTicks = 1
                End If
            End If
        End If


    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ftpment()
    End Sub


    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click, SFTPMentésToolStripMenuItem.Click


        sftpment()


    End Sub

    Private Sub kicsomagol()
        ' The check is for 7za.exe, which STARTING downloads when the network is up; that is why
        ' the message asks for an internet connection.
        If My.Computer.FileSystem.FileExists(honnanindul & "\7za.exe") Then
            FolderBrowserDialog1.Description = "Válassza ki a célmappát, ahova a program a kicsomagolást végezze!"

            betolt1()
            ' VB names ignore case, so this is the same filename member that bejelentkezes fills.
            ' ExtractFolder takes whatever it holds after betolt1 returns, and an empty value
            ' cancels the extraction.
            ExtractFolder = filename

            If ExtractFolder <> "" Then
                Panel4.Visible = True
                Me.Update()
                Me.Icon = My.Resources.PD52
                NotifyIcon1.Icon = My.Resources.PD52
                Me.Update()
                ProgressTimer.Enabled = True
                ' Menus, groups, the context menu and the periodic incoming check (Timer2) are
                ' disabled for the whole run, so no second action can start while Worker10
                ' extracts.
                MenuStrip1.Enabled = False
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
                GroupBox5.Enabled = False
                Timer2.Enabled = False
                ContextMenuStrip1.Enabled = False
                ' The file-comparison question is on when either the newer-file option or the
                ' older-file option is ticked.
                If HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked Or HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked Then
                    becskerdes = True
                Else
                    becskerdes = False
                End If
                Worker10.RunWorkerAsync()
            End If


        Else
            MsgBox("Csatlakozzon az internethez, hogy a program frissíthesse magát!", MsgBoxStyle.Critical)

        End If
    End Sub


    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        kicsomagol()
    End Sub


    Private Sub FájlKüldésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FájlKüldésToolStripMenuItem.Click
        fajlkuldesmutat()

    End Sub

    Private Sub FTPHelyMegjelenítéseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTPHelyMegjelenítéseToolStripMenuItem.Click
        ShowFtpLocation()
    End Sub

    Private Sub MűveletekToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MűveletekToolStripMenuItem.Click
        ' The same enabling runs on click and on hover. The FTP location item needs all three
        ' backup settings to be non-empty, and the incoming-file search needs a logged-in user and
        ' a network.
        If BackupFtpHost <> "" And BackupFtpUser <> "" And BackupFtpPassword <> "" Then
            FTPHelyMegjelenítéseToolStripMenuItem.Enabled = True
        Else
            FTPHelyMegjelenítéseToolStripMenuItem.Enabled = False
        End If
        If felhasznalonev <> "" Then
            If My.Computer.Network.IsAvailable Then
                ÉrkezőFájlokKereséseToolStripMenuItem.Enabled = True
            Else
                ÉrkezőFájlokKereséseToolStripMenuItem.Enabled = False
            End If
        Else
            ÉrkezőFájlokKereséseToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub MűveletekToolStripMenuItem_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MűveletekToolStripMenuItem.MouseMove
        If BackupFtpHost <> "" And BackupFtpUser <> "" And BackupFtpPassword <> "" Then
            FTPHelyMegjelenítéseToolStripMenuItem.Enabled = True
        Else
            FTPHelyMegjelenítéseToolStripMenuItem.Enabled = False
        End If
        If felhasznalonev <> "" Then
            If My.Computer.Network.IsAvailable Then
                ÉrkezőFájlokKereséseToolStripMenuItem.Enabled = True
            Else
                ÉrkezőFájlokKereséseToolStripMenuItem.Enabled = False
            End If
        Else
            ÉrkezőFájlokKereséseToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub FeladatÁtnevezéseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FeladatÁtnevezéseToolStripMenuItem1.Click, Button10.Click

        ' The rename dialog is filled from TaskNames up to the first empty slot, and mit =
        ' "FELADAT" tells it which list it renames. The first entry is preselected when there is
        ' one.
        atnevez.ListBox1.Items.Clear()
        atnevez.Button1.Enabled = False
        atnevez.mit = "FELADAT"
        Dim i As Integer = 1
        Do Until TaskNames(i) = ""
            atnevez.ListBox1.Items.Add(TaskNames(i))
            i = i + 1
        Loop
        If atnevez.ListBox1.Items.Count > 0 Then
            atnevez.ListBox1.SelectedIndex = 0
        End If
        atnevez.TextBox1.Text = ""
        atnevez.ShowDialog()

    End Sub

    Private Sub ProgramMentésÁtnevezéseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgramMentésÁtnevezéseToolStripMenuItem1.Click, Button11.Click

        ' The same as the task rename, but over PathItems, with mit = "PROGRAM".
        atnevez.ListBox1.Items.Clear()
        atnevez.Button1.Enabled = False
        atnevez.mit = "PROGRAM"
        Dim i As Integer = 1
        Do Until PathItems(i) = ""
            atnevez.ListBox1.Items.Add(PathItems(i))
            i = i + 1
        Loop
        If atnevez.ListBox1.Items.Count > 0 Then
            atnevez.ListBox1.SelectedIndex = 0
        End If
        atnevez.TextBox1.Text = ""
        atnevez.ShowDialog()
    End Sub

    Private Sub ÉrkezőFájlokKereséseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÉrkezőFájlokKereséseToolStripMenuItem.Click
        If felhasznalonev <> "" Then
            If My.Computer.Network.IsAvailable Then
                letoltfileellenoriz()
            End If

        End If
    End Sub

    Private Sub FrissítésekKereséseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrissítésekKereséseToolStripMenuItem.Click
        ' t3szabad is set before CheckForUpdates runs.
        t3szabad = True
        CheckForUpdates()
    End Sub

    Private Sub BejelentkezésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BejelentkezésToolStripMenuItem.Click
        bejelentkez.CheckBox1.Checked = False
        bejelentkez.TextBox1.Text = ""
        bejelentkez.TextBox2.Text = ""
        bejelentkez.CheckBox2.Checked = False
        bejelentkez.CheckBox3.Checked = False
        bejelentkez.TextBox4.Text = ""
        bejelentkez.TextBox5.Text = ""
        bejelentkez.TextBox6.Text = ""
        bejelentkez.TextBox3.Text = ""
        bejelentkez.Button2.Enabled = True
        bejelentkez.ShowDialog()
    End Sub

    Private Sub KilépésToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KilépésToolStripMenuItem2.Click, KilépésToolStripMenuItem.Click, KilépésToolStripMenuItem1.Click
        ' End stops the process at once, so the tray icon is hidden and the settings are saved
        ' first. Without hiding it, the icon could stay in the tray after exit.
        NotifyIcon1.Visible = False
        SaveConfig(honnanindul & "\szinkronizal.skr")
        End
    End Sub

    Private Sub B1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox1.CheckedChanged
        ' Each option box passes its fixed position, 1 to 4, with its new state to chcang3.
        chcang3(1, OptionCheckBox1.Checked)
    End Sub

    Private Sub B2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox2.CheckedChanged
        chcang3(2, OptionCheckBox2.Checked)
    End Sub

    Private Sub B3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox3.CheckedChanged
        chcang3(3, OptionCheckBox3.Checked)
    End Sub

    Private Sub B4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionCheckBox4.CheckedChanged
        chcang3(4, OptionCheckBox4.Checked)
    End Sub

    Private Sub VS4_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles PanelVerticalScrollBar.Scroll
        irog3()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        AddTarget = "BECS"
        TextBox5.Text = ""
        Panel6.Visible = True
        TextBox5.Focus()

    End Sub

    Private Sub BS1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles StatusLinkLabel1.LinkClicked
        ' The four rows show the entries starting after the scroll offset. The row number plus the
        ' scroll value gives the entry index; for example, with a scroll value of 3, the third
        ' link acts on entry 6.
        szer3(1 + PanelVerticalScrollBar.Value)
    End Sub

    Private Sub BS2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles StatusLinkLabel2.LinkClicked
        szer3(2 + PanelVerticalScrollBar.Value)
    End Sub

    Private Sub BS3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles StatusLinkLabel3.LinkClicked
        szer3(3 + PanelVerticalScrollBar.Value)
    End Sub

    Private Sub BS4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles StatusLinkLabel4.LinkClicked
        szer3(4 + PanelVerticalScrollBar.Value)
    End Sub

    Private Sub Button17_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        ' Shows Panel6 with an empty, focused TextBox5. AddTarget "BECS" records which list the
        ' panel's entry is meant for.
        AddTarget = "BECS"
        TextBox5.Text = ""
        Panel6.Visible = True
        TextBox5.Focus()
    End Sub

    Private Sub BTO1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ActionLinkLabel1.LinkClicked
        ' The entry index is the row number plus the scroll value, as for the status links.
        DeleteArchiveEntry(1 + PanelVerticalScrollBar.Value)
    End Sub

    Private Sub BTO2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ActionLinkLabel2.LinkClicked
        DeleteArchiveEntry(2 + PanelVerticalScrollBar.Value)
    End Sub

    Private Sub BTO3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ActionLinkLabel3.LinkClicked
        DeleteArchiveEntry(3 + PanelVerticalScrollBar.Value)
    End Sub

    Private Sub BTO4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ActionLinkLabel4.LinkClicked
        DeleteArchiveEntry(4 + PanelVerticalScrollBar.Value)
    End Sub

    Private Sub Panel7_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel7.MouseEnter
        ' Records that the pointer is over Panel7.
        HoverPanel = "p7"
    End Sub

    Private Sub Panel7_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint, Panel1.Paint, Panel2.Paint, Panel3.Paint
    End Sub


    Private Sub BW10_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles Worker10.DoWork
        ' A trailing "\" is added here, once per run, since kicsomagol stores the bare folder
        ' chosen in the dialog.
        ExtractFolder = ExtractFolder & "\"
        Dim i As Integer = 1
        ' Only ticked archive entries are extracted. becsmi(i) holds paths, each ended by "¤"; for
        ' example, "a.7z¤b.7z¤" extracts a.7z and then b.7z. Every path needs its closing "¤",
        ' since the character scan runs until it finds one.
        Do Until becslist(i) = ""
            If becslistch(i) = True Then
                Dim becs As String = becsmi(i)
                Dim bee As String
                Do Until Len(becs) = 0
                    bee = ""
                    Do Until becs.Substring(0, 1) = "¤"
                        bee = bee & becs.Substring(0, 1)
                        becs = becs.Substring(1)
                    Loop
                    becs = becs.Substring(1)
                    ' Shell waits for 7za to finish (Wait = True) and runs it hidden. x keeps the
                    ' archive's folder structure, -o sets the target folder, -r recurses and -y
                    ' answers every prompt with yes, so existing files are overwritten.
                    Shell("" & ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " x " & ControlChars.Quote & bee & ControlChars.Quote & " -o" & ControlChars.Quote & ExtractFolder & ControlChars.Quote & " -r -y", AppWinStyle.Hide, True)
                Loop

            End If
            i = i + 1
        Loop
        ' Slot 0 of mithajt carries this worker's end to the window's thread, as STARTING does
        ' with "VEG".
        mithajt(0) = "VEGE"
    End Sub


    Private Sub KicsomagolásToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KicsomagolásToolStripMenuItem1.Click, KicsomagolásToolStripMenuItem.Click
        kicsomagol()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        atnevez.ListBox1.Items.Clear()
        atnevez.Button1.Enabled = False
        atnevez.mit = "BECS"
        Dim i As Integer = 1
        ' The same rename dialog, over becslist and with mit = "BECS".
        Do Until becslist(i) = ""
            atnevez.ListBox1.Items.Add(becslist(i))
            i = i + 1
        Loop
        If atnevez.ListBox1.Items.Count > 0 Then
            atnevez.ListBox1.SelectedIndex = 0
        End If
        atnevez.TextBox1.Text = ""
        atnevez.ShowDialog()
    End Sub

    Private Sub KicsomagolásToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KicsomagolásToolStripMenuItem2.Click
        atnevez.ListBox1.Items.Clear()
        atnevez.Button1.Enabled = False
        atnevez.mit = "BECS"
        Dim i As Integer = 1
        Do Until becslist(i) = ""
            atnevez.ListBox1.Items.Add(becslist(i))
            i = i + 1
        Loop
        If atnevez.ListBox1.Items.Count > 0 Then
            atnevez.ListBox1.SelectedIndex = 0
        End If
        atnevez.TextBox1.Text = ""
        atnevez.ShowDialog()
    End Sub

    Private Sub BejelentkezésiAdatokMentéseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BejelentkezésiAdatokMentéseToolStripMenuItem.Click
        If felhasznalonev <> "" Then
            ' The login is saved to sajatfelhasznalomentve.skr, not to the sajatfelhasznalo.skr
            ' file that STARTING reads at start.
            sajatfelhasznalomentes(honnanindul & "\sajatfelhasznalomentve.skr")
        Else
            MsgBox("Nincs bejelentkezve!", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Writes the login line of the logged-in user, the form bejelentkezes reads, to mentettFajl.
    ''' </summary>
    Public Sub sajatfelhasznalomentes(ByVal mentettFajl As String)
        Dim ut As Double
        ut = FreeFile()
        ' Output mode overwrites any earlier content. The line written is the one bejelentkezes
        ' parses, such as "user<>secret<>normal<>" for the central server.
        FileOpen(ut, mentettFajl, OpenMode.Output)

        ' An empty FtpHost marks the central server, the same mode bejelentkezes sets for
        ' "normal<>".
        If FtpHost = "" Then
            PrintLine(ut, felhasznalonev & "<>" & Password & "<>" & "normal" & "<>")
        Else
            PrintLine(ut, felhasznalonev & "<>" & Password & "<>" & Protocol & "<>" & FtpHost & "<>" & FtpPassword & "<>" & FtpUser & "<>" & szervermappa & "<>")
        End If

        FileClose(ut)
    End Sub

    Private Sub BejelentkezésiAdatokTörléseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BejelentkezésiAdatokTörléseToolStripMenuItem.Click
        ' The answer is asked before the login check, so a user who is not logged in still gets
        ' the question and then the error. A missing file is simply skipped.
        If MsgBox("Biztosan törölni akarja a bejelentkezési adatait?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If felhasznalonev <> "" Then
                If My.Computer.FileSystem.FileExists(honnanindul & "\sajatfelhasznalomentve.skr") Then
                    My.Computer.FileSystem.DeleteFile(honnanindul & "\sajatfelhasznalomentve.skr")
                End If
            Else
                MsgBox("Nincs bejelentkezve!", MsgBoxStyle.Critical)
            End If
        End If
    End Sub


    Private Sub bwseg_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SegmentWorker.DoWork
        ' RunWorkerAsync throws InvalidOperationException on a busy BackgroundWorker, so this
        ' thread spins until SyncWorker5 is free. The shared flags are set only after that, so
        ' they cannot change under a run that is still going.
        Do Until SyncWorker5.IsBusy = False
        Loop
        mindig = True
        eredmeny = 1
        mithajt(89) = "zzz"
        mitmasol = NextRunRare
        ' The argument this worker received is passed on unchanged.
        SyncWorker5.RunWorkerAsync(e.Argument)
    End Sub

End Class
