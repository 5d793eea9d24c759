Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "VISSZAÁLLÍTÁS"

    ''' <summary>
    ''' Resets the saved sync list to four defaults after a Yes in the confirmation box; answering
    ''' No leaves everything untouched. It blanks szinkprogram, PathItems and pich, seeds
    ''' PathItems(1..4) and the matching szinkprogram paths under the current user's profile folder,
    ''' writes the result straight to szinkronizal.skr, and redraws the list from the top through
    ''' irog2.
    ''' </summary>
    Private Sub VisszaállításAlapállapotbaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisszaállításAlapállapotbaToolStripMenuItem.Click
        Dim valasz As Boolean
        valasz = MsgBox("Biztos benne, hogy visszaállítja mentéseit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
        If valasz = True Then
            Dim i As Integer = 0
            ' The loop runs from 0 to 1000 inclusive, so szinkprogram, PathItems and pich must
            ' each have an upper bound of at least 1000.
            For i = 0 To 1000
                szinkprogram(i) = ""
                PathItems(i) = ""
                pich(i) = 0
            Next
            PathItems(1) = "Outlook Express"
            PathItems(2) = "Outlook"
            PathItems(3) = "Mozilla Firefox"
            PathItems(4) = "Internet Explorer"
            Dim michaju As String
            michaju = My.User.Name
            While michaju.Substring(0, 1) <> "\"
                michaju = michaju.Substring(1)
            End While
            michaju = michaju.Substring(1)
            ' Each default path is built from the stripped user name and stored with a trailing ¤
            ' character. Only indices 1 to 4 are filled; every other slot stays empty.
            If PathItems(1) = "Outlook Express" Then szinkprogram(1) = "C:\Documents and Settings\" & michaju & "\Local Settings\Application Data\Identities¤"
            If PathItems(2) = "Outlook" Then szinkprogram(2) = "C:\Documents and Settings\" & michaju & "\Local Settings\Application Data\Microsoft\Outlook¤"
            If PathItems(3) = "Mozilla Firefox" Then szinkprogram(3) = "C:\Documents and Settings\" & michaju & "\Application Data\Mozilla¤"
            If PathItems(4) = "Internet Explorer" Then szinkprogram(4) = "C:\Documents and Settings\" & michaju & "\Favorites¤"
            ' Saving here means the reset survives a restart even if the user never chooses the
            ' save menu item.
            SaveConfig(honnanindul & "\szinkronizal.skr")
            ' The scrollbar goes back to 0 before irog2 repaints, so the first rows of the new,
            ' short list are the ones on screen.
            ItemScrollBar.Value = 0
            irog2()
        End If
    End Sub

#End Region

#Region "LÁTHATATLANSÁG"

    ''' <summary>
    ''' Shows the window fully transparent: FadeLevel and Opacity both start at 0. The megjelenit
    ''' timer is enabled so that it can act from that zero starting point.
    ''' </summary>
    Private Sub FűToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FűToolStripMenuItem.Click
        FadeLevel = 0
        Me.Opacity = FadeLevel
        megjelenit.Enabled = True
        Me.Update()
        Me.Show()
    End Sub

#End Region

#Region "MENTÉS"

    Private Sub MódosításokMentéseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MódosításokMentéseToolStripMenuItem.Click
        SaveConfig(honnanindul & "\szinkronizal.skr")
    End Sub

#End Region

    ''' <summary>
    ''' Serves both hide menu items. It reads ElrejtToolStripMenuItem and sets both items to the
    ''' opposite value, so the two always carry the same Checked state whichever one was clicked.
    ''' </summary>
    Private Sub hi1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElrejtToolStripMenuItem1.Click, ElrejtToolStripMenuItem.Click
        If ElrejtToolStripMenuItem.Checked = True Then ElrejtToolStripMenuItem1.Checked = False : ElrejtToolStripMenuItem.Checked = False Else ElrejtToolStripMenuItem1.Checked = True : ElrejtToolStripMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' Copies the current option states (auto-login, hide, autostart from CheckBox1, and the
    ''' newer/older target-file rules) onto the mirror items in this submenu when it is clicked. The
    ''' main items and CheckBox1 stay the source of truth.
    ''' </summary>
    Private Sub BeállításokToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeállításokToolStripMenuItem1.Click
        ToolStripMenuItem7.Checked = AutoLoginMenuItem.Checked
        ElrejtToolStripMenuItem1.Checked = ElrejtToolStripMenuItem.Checked
        autostart1.Checked = CheckBox1.Checked
        HaACélhelyenÚjabbFájlVanToolStripMenuItem1.Checked = HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked
        HaACélhelyenRégebbiFájlVanToolStripMenuItem1.Checked = HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Either autostart item flips CheckBox1 only. The menu check marks are refreshed from
    ''' CheckBox1 later, when the settings menus are clicked or hovered.
    ''' </summary>
    Private Sub aind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles autostart1.Click, autostart.Click
        If CheckBox1.Checked = True Then CheckBox1.Checked = False Else CheckBox1.Checked = True

    End Sub

    Private Sub modm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MódosításokMentéseToolStripMenuItem1.Click
        SaveConfig(honnanindul & "\szinkronizal.skr")
    End Sub

    ''' <summary>
    ''' Does the same reset as the handler for VisszaállításAlapállapotbaToolStripMenuItem, for the
    ''' second menu entry. A change to the defaults or paths has to be made in both handlers.
    ''' </summary>
    Private Sub val_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisszaállításAlapállapotbaToolStripMenuItem1.Click
        Dim valasz As Boolean
        valasz = MsgBox("Biztos benne, hogy visszaállítja mentéseit?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes
        If valasz = True Then
            Dim i As Integer = 0
            For i = 0 To 1000
                szinkprogram(i) = ""
                PathItems(i) = ""
                pich(i) = 0
            Next
            PathItems(1) = "Outlook Express"
            PathItems(2) = "Outlook"
            PathItems(3) = "Mozilla Firefox"
            PathItems(4) = "Internet Explorer"
            Dim michaju As String
            michaju = My.User.Name
            While michaju.Substring(0, 1) <> "\"
                michaju = michaju.Substring(1)
            End While
            michaju = michaju.Substring(1)
            If PathItems(1) = "Outlook Express" Then szinkprogram(1) = "C:\Documents and Settings\" & michaju & "\Local Settings\Application Data\Identities¤"
            If PathItems(2) = "Outlook" Then szinkprogram(2) = "C:\Documents and Settings\" & michaju & "\Local Settings\Application Data\Microsoft\Outlook¤"
            If PathItems(3) = "Mozilla Firefox" Then szinkprogram(3) = "C:\Documents and Settings\" & michaju & "\Application Data\Mozilla¤"
            If PathItems(4) = "Internet Explorer" Then szinkprogram(4) = "C:\Documents and Settings\" & michaju & "\Favorites¤"
            SaveConfig(honnanindul & "\szinkronizal.skr")
            ItemScrollBar.Value = 0
            irog2()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the mirror copy on mouse movement over the submenu, so the check marks are up to
    ''' date even before a click.
    ''' </summary>
    Private Sub BeállításokToolStripMenuItem1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BeállításokToolStripMenuItem1.MouseMove
        ToolStripMenuItem7.Checked = AutoLoginMenuItem.Checked
        ElrejtToolStripMenuItem1.Checked = ElrejtToolStripMenuItem.Checked
        autostart1.Checked = CheckBox1.Checked
        HaACélhelyenÚjabbFájlVanToolStripMenuItem1.Checked = HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked
        HaACélhelyenRégebbiFájlVanToolStripMenuItem1.Checked = HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Runs on hover and on click. It resyncs the autostart check and enables the three
    ''' login-related items only when felhasznalonev is not empty.
    ''' </summary>
    Private Sub BeállításokToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeállításokToolStripMenuItem.MouseMove, BeállításokToolStripMenuItem.Click
        autostart.Checked = CheckBox1.Checked
        If felhasznalonev <> "" Then
            AutoLoginMenuItem.Enabled = True
            Jelmod.Enabled = True
            BejelentkezésiAdatokMentéseToolStripMenuItem.Enabled = True
        Else
            AutoLoginMenuItem.Enabled = False
            Jelmod.Enabled = False
            BejelentkezésiAdatokMentéseToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The menu item and Button13 both lead to the same compare window.
    ''' </summary>
    Private Sub SzinkronizálásToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SzinkronizálásToolStripMenuItem1.Click, Button13.Click
        szinkron()
    End Sub

    Private Sub FTPToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FTPToolStripMenuItem.Click
        ftpment()
    End Sub

    ''' <summary>
    ''' Opens the compare window (Form9) in place of the main window.
    ''' </summary>
    Private Sub szinkron()
        ' Form9 is shown before the main window hides, so the application always has a visible
        ' window.
        Form9.Show()
        Me.Hide()
    End Sub

    Private Sub ftpment()
        ' FTP backup uses BackupFtpFolder as the target folder and SyncWorkerEight as the worker,
        ' whose DoWork calls UploadTasksToFtp.
        ment(BackupFtpFolder, SyncWorkerEight)
    End Sub

    ''' <summary>
    ''' The SFTP twin of ftpment: uploads to the BackupSftp* server on SyncWorkerNine.
    ''' </summary>
    Private Sub sftpment()
        ment(BackupSftpFolder, SyncWorkerNine)
    End Sub

    ''' <summary>
    ''' Locks the window and starts the backup worker that uploads into the folder mappa.
    ''' </summary>
    Private Sub ment(ByVal mappa As String, ByVal munkas As System.ComponentModel.BackgroundWorker)
        ' Shared start routine for the FTP and SFTP backups. It locks the menus, group boxes,
        ' Timer2 and the context menu, swaps both icons to PD52, shows Panel5 with ProgressTimer
        ' running, and then starts the given worker. Calling it while that worker is still busy
        ' makes RunWorkerAsync throw InvalidOperationException.
        mindig = False
        ' An earlier run's failure (hiba) and extension list (vege) must not stop or thin this one.
        hiba = False
        Array.Clear(vege, 0, vege.Length)
        ' almappa ends up equal to mappa. A Nothing argument compares equal to "" in Visual Basic,
        ' so it takes the Else branch and is stored as "".
        If mappa <> "" Then almappa = mappa Else almappa = ""
        MenuStrip1.Enabled = False
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        GroupBox4.Enabled = False
        GroupBox5.Enabled = False
        Timer2.Enabled = False
        ContextMenuStrip1.Enabled = False
        Me.Icon = My.Resources.PD52
        NotifyIcon1.Icon = My.Resources.PD52

        ' Update repaints the disabled controls and the new icon right away, before the progress
        ' panel appears and the worker starts.
        Me.Update()
        Panel5.Visible = True
        ProgressTimer.Enabled = True
        ' DoWork runs on a thread-pool thread from here, while the UI thread stays free to drive
        ' ProgressTimer.
        munkas.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs off the UI thread. Once UploadTasksToFtp returns, mithajt(0) is set to "VEG". DoWork
    ''' leaves e.Result unset, so "VEG" is the only completion value this handler writes.
    ''' </summary>
    Private Sub SyncWorkerEight_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorkerEight.DoWork
        UploadTasksToFtp()
        mithajt(0) = "VEG"
    End Sub

    ''' <summary>
    ''' SFTP counterpart of the FTP worker. It sets the same "VEG" marker in mithajt(0) when
    ''' UploadTasksToSftp returns.
    ''' </summary>
    Private Sub SyncWorkerNine_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorkerNine.DoWork
        UploadTasksToSftp()
        mithajt(0) = "VEG"
    End Sub

    Private Sub IdőzítésToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IdőzítésToolStripMenuItem.Click
        ' The menu item passes its own sender and event args to Button12's click handler, so it
        ' behaves exactly like the button.
        Button12_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Sets each item in the sync menu to match its button when the menu is clicked. FTP and SFTP
    ''' backup are enabled only when Button4 is enabled and the host, user and password for that
    ''' protocol are all non-empty. For example, an empty BackupSftpPassword disables the SFTP item
    ''' even if Button4 is on.
    ''' </summary>
    Private Sub SzinkronizálásToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SzinkronizálásToolStripMenuItem.Click
        SzinkronizálásToolStripMenuItem1.Enabled = Button13.Enabled
        MásolásToolStripMenuItem.Enabled = Button4.Enabled
        If Button4.Enabled = True And BackupFtpHost <> "" And BackupFtpUser <> "" And BackupFtpPassword <> "" Then FTPToolStripMenuItem.Enabled = True Else FTPToolStripMenuItem.Enabled = False
        If Button4.Enabled = True And BackupSftpHost <> "" And BackupSftpUser <> "" And BackupSftpPassword <> "" Then SFTPMentésToolStripMenuItem.Enabled = True Else SFTPMentésToolStripMenuItem.Enabled = False
        IdőzítésToolStripMenuItem.Enabled = Button12.Enabled
        BecsomagolásToolStripMenuItem1.Enabled = Button3.Enabled
        KicsomagolásToolStripMenuItem1.Enabled = HasAnyArchiveChecked()
    End Sub

    ''' <summary>
    ''' Applies the same enable rules on hover. Any change to the rules in the click handler has to
    ''' be repeated here.
    ''' </summary>
    Private Sub SzinkronizálásToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SzinkronizálásToolStripMenuItem.MouseMove
        SzinkronizálásToolStripMenuItem1.Enabled = Button13.Enabled
        MásolásToolStripMenuItem.Enabled = Button4.Enabled
        If Button4.Enabled = True And BackupFtpHost <> "" And BackupFtpUser <> "" And BackupFtpPassword <> "" Then FTPToolStripMenuItem.Enabled = True Else FTPToolStripMenuItem.Enabled = False
        If Button4.Enabled = True And BackupSftpHost <> "" And BackupSftpUser <> "" And BackupSftpPassword <> "" Then SFTPMentésToolStripMenuItem.Enabled = True Else SFTPMentésToolStripMenuItem.Enabled = False
        IdőzítésToolStripMenuItem.Enabled = Button12.Enabled
        BecsomagolásToolStripMenuItem1.Enabled = Button3.Enabled
        KicsomagolásToolStripMenuItem1.Enabled = HasAnyArchiveChecked()
    End Sub

    ''' <summary>
    ''' Starts the external backup program at its fixed install path. Any failure raised by Shell,
    ''' such as a missing executable, jumps to hiba and is reported in a critical message box.
    ''' </summary>
    Private Sub BiztonságiMásolóIndításaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo hiba
        Shell("C:\Program Files\zenmevex\Backup Maker\Backup Maker.exe", AppWinStyle.NormalFocus)
        Exit Sub
hiba:
        MsgBox("A Biztonsági Másoló indítása során hiba lépett fel.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Flips the "newer file at target" rule on the main menu item only. The mirror item catches up
    ''' the next time the settings submenu is clicked or hovered.
    ''' </summary>
    Private Sub uf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HaACélhelyenÚjabbFájlVanToolStripMenuItem.Click
        If HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked = True Then HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked = False Else HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' Flips the "older file at target" rule on the main menu item only, in the same way.
    ''' </summary>
    Private Sub rf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HaACélhelyenRégebbiFájlVanToolStripMenuItem.Click
        If HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked = True Then HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked = False Else HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' The mirror item decides by the main item's state and sets both items to the opposite value,
    ''' which keeps the pair in step.
    ''' </summary>
    Private Sub hcu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HaACélhelyenÚjabbFájlVanToolStripMenuItem1.Click
        If HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked = True Then HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked = False : HaACélhelyenÚjabbFájlVanToolStripMenuItem1.Checked = False Else HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked = True : HaACélhelyenÚjabbFájlVanToolStripMenuItem1.Checked = True
    End Sub

    ''' <summary>
    ''' Same paired toggle for the "older file at target" rule.
    ''' </summary>
    Private Sub hcr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HaACélhelyenRégebbiFájlVanToolStripMenuItem1.Click
        If HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked = True Then HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked = False : HaACélhelyenRégebbiFájlVanToolStripMenuItem1.Checked = False Else HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked = True : HaACélhelyenRégebbiFájlVanToolStripMenuItem1.Checked = True
    End Sub

    Private Sub NévjegyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NévjegyToolStripMenuItem.Click
        nevjegy.Show()
    End Sub

    Private Sub OlvassElToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OlvassElToolStripMenuItem.Click
        ' Select(0, 0) moves the caret to the start with nothing selected, so the text opens at
        ' the top without any highlight.
        olvass_el.TextBox1.Select(0, 0)
        olvass_el.Show()
    End Sub

    ''' <summary>
    ''' Runs only while t3szabad is True. It downloads the published version.txt as version1.txt and
    ''' compares its last line, read as a number, with the last line of the local version.txt. An
    ''' update is offered when the local value is lower, or when no local version.txt exists. For
    ''' example, local 1.4 and remote 1.5 gives 1.4 &lt; 1.5, so the prompt appears.
    ''' </summary>
    Private Sub CheckForUpdates()
        If t3szabad = True Then
            folyamat.Text = "Frissítések keresése az interneten"
            Me.Update()
            ' From here on, any error (no download, unreadable file, unparsable number) jumps to
            ' hiba. That path only clears the status text, so no prompt is shown.
            On Error GoTo hiba

            UpdateRecheckTicks = 0
            If My.Computer.Network.IsAvailable Then
                letolt("http://updates.example/Szinkronizalas/version.txt", honnanindul & "\version1.txt")
                buffer1 = ""
                buffer2 = ""
                filenum = FreeFile()
                FileOpen(filenum, honnanindul & "\version1.txt", OpenMode.Input)
                ' buffer1 ends up holding the file's last line, because each loop pass overwrites
                ' it.
                Do While Not EOF(filenum)
                    buffer1 = LineInput(filenum)
                    buffer2 = buffer2 & buffer1 & vbCrLf
                Loop
                FileClose(filenum)
                ' CDbl parses using the current culture. An empty or non-numeric last line makes
                ' it fail, which skips to hiba.
                Dim szam As Double = CDbl(buffer1)

                If My.Computer.FileSystem.FileExists(honnanindul & "\version.txt") Then
                    filenum = FreeFile()
                    FileOpen(filenum, honnanindul & "\version.txt", OpenMode.Input)
                    Do While Not EOF(filenum)
                        buffer1 = LineInput(filenum)
                        buffer2 = buffer2 & buffer1 & vbCrLf
                    Loop
                    FileClose(filenum)
                    Dim szam2 As Double = CDbl(buffer1)
                    If szam2 < szam Then
                        ' UpdatePromptClosed is 0 exactly while the update question is on screen
                        ' and 1 after either answer.
                        UpdatePromptClosed = 0
                        If MsgBox("A Szinkronizálás nevű programnak megjelent egy új verziója. Le kívánja tölteni?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                            UpdatePromptClosed = 1
                            ' The shortcut is refreshed only if one already sits in the program
                            ' folder; otherwise none is created.
                            If My.Computer.FileSystem.FileExists(honnanindul & "\Szinkronizalas.lnk") Then letolt("https://updates.example/Szinkronizalas/Szinkronizalas.lnk", honnanindul & "\Szinkronizalas.lnk")
                            ' The End statement below stops the process at once, so the
                            ' configuration is saved before the update starts.
                            SaveConfig(honnanindul & "\szinkronizal.skr")
                            ' The new version.txt is written locally so that the next check
                            ' compares against the version being installed.
                            letolt("http://updates.example/Szinkronizalas/version.txt", honnanindul & "\version.txt")
                            letolt("https://updates.example/Szinkronizalas/Update.exe", honnanindul & "\Update.exe")
                            ' The path is wrapped in quotes so that a program folder containing
                            ' spaces still launches Update.exe.
                            Shell(ControlChars.Quote & honnanindul & "\Update.exe" & ControlChars.Quote, AppWinStyle.NormalFocus)
                            End
                        End If
                        ' Declining sets t3szabad to 0, which reads as False, so later calls skip
                        ' the whole check.
                        UpdatePromptClosed = 1
                        t3szabad = 0
                    End If
                Else
                    ' With no local version.txt there is nothing to compare against, so the update
                    ' is offered without a version test.
                    UpdatePromptClosed = 0
                    If MsgBox("A Szinkronizálás nevű programnak megjelent egy új verziója. Le kívánja tölteni?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        UpdatePromptClosed = 1
                        If My.Computer.FileSystem.FileExists(honnanindul & "\Szinkronizalas.lnk") Then letolt("https://updates.example/Szinkronizalas/Szinkronizalas.lnk", honnanindul & "\Szinkronizalas.lnk")
                        SaveConfig(honnanindul & "\szinkronizal.skr")
                        letolt("http://updates.example/Szinkronizalas/version.txt", honnanindul & "\version.txt")
                        letolt("https://updates.example/Szinkronizalas/Update.exe", honnanindul & "\Update.exe")
                        Shell(ControlChars.Quote & honnanindul & "\Update.exe" & ControlChars.Quote, AppWinStyle.NormalFocus)
                        End
                    End If
                    UpdatePromptClosed = 1
                    t3szabad = 0
                End If
            End If
            ' Normal exit clears the status text; the error path after the hiba label does the
            ' same.
            folyamat.Text = ""
            Exit Sub
hiba:
            folyamat.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' CheckBox2 enables Panel1. Button13 needs at least one item checked, or CheckBox2 off.
    ''' Buttons 4, 3 and 12 additionally need a checked file or path. For example, with CheckBox2
    ''' on, no item checked and a file checked, all three are disabled.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then Panel1.Enabled = True Else Panel1.Enabled = False
        If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then Button13.Enabled = True Else Button13.Enabled = False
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
        ' Runs after the button states are settled, for the unpack and backup buttons.
        UpdateUnpackAndBackupButtons()
    End Sub

    ''' <summary>
    ''' Counts the consecutive non-empty elemek entries from index 1; index 0 is never looked at.
    ''' Twenty entries leave i at 21, which becomes 20 after the decrement, so the scrollbar is
    ''' enabled with Maximum 20. The array must contain an empty entry before its end, or the loop
    ''' runs past it.
    ''' </summary>
    Private Sub szamolgat()
        Dim i As Double = 1
        While elemek(i) <> ""
            i = i + 1
        End While
        i = i - 1
        If i > 14 Then
            SyncScrollBar1.Enabled = True
            SyncScrollBar1.Maximum = i
        Else : SyncScrollBar1.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' i ends as the TaskNames count plus 3. For example, 12 tasks give 15, which is over 14, so
    ''' VerticalScrollBar2 is enabled with Maximum 15. Eleven tasks give exactly 14, which leaves it
    ''' disabled.
    ''' </summary>
    Private Sub szamolgat1()
        Dim i As Double = 1
        While TaskNames(i) <> ""
            i = i + 1
        End While
        i = i + 2
        If i > 14 Then
            VerticalScrollBar2.Enabled = True
            VerticalScrollBar2.Maximum = i
        Else : VerticalScrollBar2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' i ends as the becslist count plus 10. For example, 5 entries give 15, so the scrollbar is
    ''' enabled with Maximum 15. Four or fewer entries leave it disabled.
    ''' </summary>
    Private Sub szamolgat3()
        Dim i As Double = 1
        While becslist(i) <> ""
            i = i + 1
        End While
        i = i + 9
        If i > 14 Then
            PanelVerticalScrollBar.Enabled = True
            PanelVerticalScrollBar.Maximum = i
        Else : PanelVerticalScrollBar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same counting as szamolgat1, applied to PathItems: the count plus 3 must exceed 14 for
    ''' ItemScrollBar to turn on.
    ''' </summary>
    Private Sub szamolgat2()
        Dim i As Double = 1
        While PathItems(i) <> ""
            i = i + 1
        End While
        i = i + 2
        If i > 14 Then
            ItemScrollBar.Enabled = True
            ItemScrollBar.Maximum = i
        Else : ItemScrollBar.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Fills the eleven task rows from the scroll position. Row k shows TaskNames(Value + k) with
    ''' its check state from fich(Value + k), so Value 3 shows entries 4 to 14. An empty name hides
    ''' the row's check box and both link labels. csekolhate is False while the Checked values are
    ''' assigned and True afterwards, and then the scroll range is recomputed.
    ''' </summary>
    Sub irog1()
        csekolhate = 0
        If TaskNames(VerticalScrollBar2.Value + 1) <> "" Then
            FlagCheckBox1.Visible = True
            FlagCheckBox1.Text = TaskNames(VerticalScrollBar2.Value + 1)
            FtLinkLabel1.Visible = True
            SzLinkLabel1.Visible = True
            FlagCheckBox1.Checked = fich(VerticalScrollBar2.Value + 1)
        Else : FlagCheckBox1.Visible = False
            FtLinkLabel1.Visible = False
            SzLinkLabel1.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 2) <> "" Then
            FlagCheckBox2.Visible = True
            FlagCheckBox2.Text = TaskNames(VerticalScrollBar2.Value + 2)
            FlagCheckBox2.Checked = fich(VerticalScrollBar2.Value + 2)
            FtLinkLabel2.Visible = True
            SzLinkLabel2.Visible = True
        Else : FlagCheckBox2.Visible = False
            FtLinkLabel2.Visible = False
            SzLinkLabel2.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 3) <> "" Then
            FlagCheckBox3.Visible = True
            FlagCheckBox3.Text = TaskNames(VerticalScrollBar2.Value + 3)
            FlagCheckBox3.Checked = fich(VerticalScrollBar2.Value + 3)
            FtLinkLabel3.Visible = True
            SzLinkLabel3.Visible = True
        Else : FlagCheckBox3.Visible = False
            FtLinkLabel3.Visible = False
            SzLinkLabel3.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 4) <> "" Then
            FlagCheckBox4.Visible = True
            FlagCheckBox4.Text = TaskNames(VerticalScrollBar2.Value + 4)
            FlagCheckBox4.Checked = fich(VerticalScrollBar2.Value + 4)
            FtLinkLabel4.Visible = True
            SzLinkLabel4.Visible = True
        Else : FlagCheckBox4.Visible = False
            FtLinkLabel4.Visible = False
            SzLinkLabel4.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 5) <> "" Then
            FlagCheckBox5.Visible = True
            FlagCheckBox5.Text = TaskNames(VerticalScrollBar2.Value + 5)
            FlagCheckBox5.Checked = fich(VerticalScrollBar2.Value + 5)
            FtLinkLabel5.Visible = True
            SzLinkLabel5.Visible = True
        Else : FlagCheckBox5.Visible = False
            FtLinkLabel5.Visible = False
            SzLinkLabel5.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 6) <> "" Then
            FlagCheckBox6.Visible = True
            FlagCheckBox6.Text = TaskNames(VerticalScrollBar2.Value + 6)
            FlagCheckBox6.Checked = fich(VerticalScrollBar2.Value + 6)
            FtLinkLabel6.Visible = True
            SzLinkLabel6.Visible = True
        Else : FlagCheckBox6.Visible = False
            FtLinkLabel6.Visible = False
            SzLinkLabel6.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 7) <> "" Then
            FlagCheckBox7.Visible = True
            FlagCheckBox7.Text = TaskNames(VerticalScrollBar2.Value + 7)
            FlagCheckBox7.Checked = fich(VerticalScrollBar2.Value + 7)
            FtLinkLabel7.Visible = True
            SzLinkLabel7.Visible = True
        Else : FlagCheckBox7.Visible = False
            FtLinkLabel7.Visible = False
            SzLinkLabel7.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 8) <> "" Then
            FlagCheckBox8.Visible = True
            FlagCheckBox8.Text = TaskNames(VerticalScrollBar2.Value + 8)
            FlagCheckBox8.Checked = fich(VerticalScrollBar2.Value + 8)
            FtLinkLabel8.Visible = True
            SzLinkLabel8.Visible = True
        Else : FlagCheckBox8.Visible = False
            FtLinkLabel8.Visible = False
            SzLinkLabel8.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 9) <> "" Then
            FlagCheckBox9.Visible = True
            FlagCheckBox9.Text = TaskNames(VerticalScrollBar2.Value + 9)
            FlagCheckBox9.Checked = fich(VerticalScrollBar2.Value + 9)
            FtLinkLabel9.Visible = True
            SzLinkLabel9.Visible = True
        Else : FlagCheckBox9.Visible = False
            FtLinkLabel9.Visible = False
            SzLinkLabel9.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 10) <> "" Then
            FlagCheckBox10.Visible = True
            FlagCheckBox10.Text = TaskNames(VerticalScrollBar2.Value + 10)
            FlagCheckBox10.Checked = fich(VerticalScrollBar2.Value + 10)
            FtLinkLabel10.Visible = True
            SzLinkLabel10.Visible = True
        Else : FlagCheckBox10.Visible = False
            FtLinkLabel10.Visible = False
            SzLinkLabel10.Visible = False
        End If
        If TaskNames(VerticalScrollBar2.Value + 11) <> "" Then
            FlagCheckBox11.Visible = True
            FlagCheckBox11.Text = TaskNames(VerticalScrollBar2.Value + 11)
            FlagCheckBox11.Checked = fich(VerticalScrollBar2.Value + 11)
            FtLinkLabel11.Visible = True
            SzLinkLabel11.Visible = True
        Else : FlagCheckBox11.Visible = False
            FtLinkLabel11.Visible = False
            SzLinkLabel11.Visible = False
        End If
        csekolhate = True
        szamolgat1()
    End Sub

    ''' <summary>
    ''' Four-row version of irog1 for becslist and becslistch. Row k shows entry
    ''' PanelVerticalScrollBar.Value + k and follows the same csekolhate rule. It finishes by
    ''' recomputing the panel scroll range through szamolgat3.
    ''' </summary>
    Sub irog3()
        csekolhate = False
        If becslist(PanelVerticalScrollBar.Value + 1) <> "" Then
            OptionCheckBox1.Visible = True
            OptionCheckBox1.Text = becslist(PanelVerticalScrollBar.Value + 1)
            ActionLinkLabel1.Visible = True
            StatusLinkLabel1.Visible = True
            OptionCheckBox1.Checked = becslistch(PanelVerticalScrollBar.Value + 1)
        Else : OptionCheckBox1.Visible = False
            ActionLinkLabel1.Visible = False
            StatusLinkLabel1.Visible = False
        End If
        If becslist(PanelVerticalScrollBar.Value + 2) <> "" Then
            OptionCheckBox2.Visible = True
            OptionCheckBox2.Text = becslist(PanelVerticalScrollBar.Value + 2)
            ActionLinkLabel2.Visible = True
            StatusLinkLabel2.Visible = True
            OptionCheckBox2.Checked = becslistch(PanelVerticalScrollBar.Value + 2)
        Else : OptionCheckBox2.Visible = False
            ActionLinkLabel2.Visible = False
            StatusLinkLabel2.Visible = False
        End If
        If becslist(PanelVerticalScrollBar.Value + 3) <> "" Then
            OptionCheckBox3.Visible = True
            OptionCheckBox3.Text = becslist(PanelVerticalScrollBar.Value + 3)
            ActionLinkLabel3.Visible = True
            StatusLinkLabel3.Visible = True
            OptionCheckBox3.Checked = becslistch(PanelVerticalScrollBar.Value + 3)
        Else : OptionCheckBox3.Visible = False
            ActionLinkLabel3.Visible = False
            StatusLinkLabel3.Visible = False
        End If
        If becslist(PanelVerticalScrollBar.Value + 4) <> "" Then
            OptionCheckBox4.Visible = True
            OptionCheckBox4.Text = becslist(PanelVerticalScrollBar.Value + 4)
            ActionLinkLabel4.Visible = True
            StatusLinkLabel4.Visible = True
            OptionCheckBox4.Checked = becslistch(PanelVerticalScrollBar.Value + 4)
        Else : OptionCheckBox4.Visible = False
            ActionLinkLabel4.Visible = False
            StatusLinkLabel4.Visible = False
        End If
        csekolhate = True
        szamolgat3()
    End Sub


End Class
