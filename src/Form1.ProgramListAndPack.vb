' Wires the form's row link labels, row check boxes, compression-format menu items, add panel and
' pack button to shared routines and background workers. The row link-label handlers add
' ItemScrollBar.Value to their fixed row number, so a click acts on the list entry currently
' scrolled into that row. The five main format items are kept with one checked, and
' ToolStripMenuItem2–6 are a second set that both sets those items and mirrors them on hover.
' Adding an entry stores the text in the first empty slot of a 1-based array, sets the matching
' tick flag, then redraws and recomputes which buttons are enabled. Packing and the four sync
' routines run on BackgroundWorkers, and each sync worker writes "VEG" into mithajt(0) after its
' routine returns.
Imports System.Security.Cryptography
Imports Jscape.Ssh
Imports Jscape.Ssh.Util
Imports Jscape.Ssh.SshException
Imports Jscape.Ssh.SshConnectionException
Imports Jscape.Util

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row 7 plus the scroll offset gives the entry number; for example, with ItemScrollBar.Value =
    ''' 3 this deletes entry 10, the one currently drawn in row 7.
    ''' </summary>
    Private Sub FD7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel7.LinkClicked
        Call DeleteProgramEntry(7 + ItemScrollBar.Value)
    End Sub

    Private Sub FD8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel8.LinkClicked
        Call DeleteProgramEntry(8 + ItemScrollBar.Value)
    End Sub

    Private Sub FD9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel9.LinkClicked
        Call DeleteProgramEntry(9 + ItemScrollBar.Value)
    End Sub

    Private Sub FD10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel10.LinkClicked
        Call DeleteProgramEntry(10 + ItemScrollBar.Value)
    End Sub

    ''' <summary>
    ''' Handles InfoLinkLabel's click and, like the rows above it, deletes the entry shown in row 11
    ''' after adding the scroll offset.
    ''' </summary>
    Private Sub FD11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles InfoLinkLabel.LinkClicked
        Call DeleteProgramEntry(11 + ItemScrollBar.Value)
    End Sub
    ''' <summary>
    ''' The E link labels follow the same rule as the delete labels: the row number plus
    ''' ItemScrollBar.Value is the entry number passed to szer1.
    ''' </summary>
    Private Sub E1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel1.LinkClicked
        Call szer1(1 + ItemScrollBar.Value)
    End Sub

    Private Sub E2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel2.LinkClicked
        Call szer1(2 + ItemScrollBar.Value)
    End Sub

    Private Sub E3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel3.LinkClicked
        Call szer1(3 + ItemScrollBar.Value)
    End Sub

    Private Sub E4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel4.LinkClicked
        Call szer1(4 + ItemScrollBar.Value)
    End Sub

    Private Sub E5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel5.LinkClicked
        Call szer1(5 + ItemScrollBar.Value)
    End Sub

    Private Sub E6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel6.LinkClicked
        Call szer1(6 + ItemScrollBar.Value)
    End Sub

    Private Sub E7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel7.LinkClicked
        Call szer1(7 + ItemScrollBar.Value)
    End Sub

    Private Sub E8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel8.LinkClicked
        Call szer1(8 + ItemScrollBar.Value)
    End Sub

    Private Sub E9_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel9.LinkClicked
        Call szer1(9 + ItemScrollBar.Value)
    End Sub

    Private Sub E10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel10.LinkClicked
        Call szer1(10 + ItemScrollBar.Value)
    End Sub

    Private Sub E11_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ELinkLabel11.LinkClicked
        Call szer1(11 + ItemScrollBar.Value)
    End Sub
    ''' <summary>
    ''' Unlike the link-label handlers, the check-box handlers pass the bare row number (2 to 11)
    ''' and the box's new state to chcang2 with no scroll offset added.
    ''' </summary>
    Private Sub P2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondCheckBox.CheckedChanged
        Call chcang2(2, Me.SecondCheckBox.Checked)
    End Sub
    Private Sub P3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThirdCheckBox.CheckedChanged
        Call chcang2(3, Me.ThirdCheckBox.Checked)
    End Sub
    Private Sub P4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FourthCheckBox.CheckedChanged
        Call chcang2(4, Me.FourthCheckBox.Checked)
    End Sub
    Private Sub P5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FifthCheckBox.CheckedChanged
        Call chcang2(5, Me.FifthCheckBox.Checked)
    End Sub
    Private Sub P6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCheckBox6.CheckedChanged
        Call chcang2(6, Me.PCheckBox6.Checked)
    End Sub
    Private Sub P7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCheckBox7.CheckedChanged
        Call chcang2(7, Me.PCheckBox7.Checked)
    End Sub
    Private Sub P8_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCheckBox8.CheckedChanged
        Call chcang2(8, Me.PCheckBox8.Checked)
    End Sub
    Private Sub P9_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCheckBox9.CheckedChanged
        Call chcang2(9, Me.PCheckBox9.Checked)
    End Sub
    Private Sub P10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCheckBox10.CheckedChanged
        Call chcang2(10, Me.PCheckBox10.Checked)
    End Sub
    Private Sub P11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCheckBox11.CheckedChanged
        Call chcang2(11, Me.PCheckBox11.Checked)
    End Sub
    ''' <summary>
    ''' Each of the five format handlers sets its own item and clears the other four, so a click
    ''' through any of them leaves exactly one format checked.
    ''' </summary>
    Private Sub zip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZipMenuItem.Click
        HetzMenuItem.Checked = False
        ZipMenuItem.Checked = True
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub hetz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HetzMenuItem.Click
        HetzMenuItem.Checked = True
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub gzip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GzipMenuItem.Click
        HetzMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = True
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub bzip2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bzip2MenuItem.Click
        HetzMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = True
        TarMenuItem.Checked = False
    End Sub

    Private Sub tar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TarMenuItem.Click
        HetzMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' Packing needs 7za.exe in the honnanindul folder; if it is missing, only the critical message
    ''' box is shown and nothing else runs.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, BecsomagolásToolStripMenuItem1.Click
        If My.Computer.FileSystem.FileExists(honnanindul & "\7za.exe") = True Then
            FolderBrowserDialog1.Description = "Válassza ki a célmappát, ahova a program a becsomagolást végezze!"
            ' The rest runs only if filename is non-empty after betolt1 returns, so an empty
            ' filename leaves the form untouched.
            Call betolt1()
            If filename <> "" Then
                Panel4.Visible = True
                ' The repaint is forced before the icon change so that Panel4 is already drawn
                ' while the event handler keeps the UI thread busy.
                Me.Update()
                Me.Icon = My.Resources.PD52
                Me.NotifyIcon1.Icon = My.Resources.PD52
                Me.Update()
                ' The menu, group boxes, context menu and Timer2 are disabled so the lists and
                ' settings cannot be changed from the UI while the worker runs.
                ProgressTimer.Enabled = True
                MenuStrip1.Enabled = False
                GroupBox1.Enabled = False
                GroupBox2.Enabled = False
                GroupBox3.Enabled = False
                GroupBox4.Enabled = False
                GroupBox5.Enabled = False
                Timer2.Enabled = False
                ContextMenuStrip1.Enabled = False
                ' The overwrite question is settled here on the UI thread as a single flag, so
                ' becsomagol reads becskerdes and not the menu items. It is True if either the
                ' newer-file or the older-file option is ticked.
                If HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked = True Or HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked = True Then
                    becskerdes = True
                Else
                    becskerdes = False
                End If
                ' RunWorkerAsync throws InvalidOperationException if PackWorker is still busy.
                PackWorker.RunWorkerAsync()
            End If
        Else
            MsgBox("Csatlakozzon az internethez, hogy a program frissíthesse magát!", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub SzűrőHozzáadásaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The scan starts at index 1 and stops at the first empty string, so slot 0 is never
        ' filled. For example, with elemek(1) and elemek(2) in use, the text goes to elemek(3) and
        ' elemekch(3) becomes True. If there is no empty slot before the end of the array,
        ' indexing past it throws IndexOutOfRangeException.
        Dim m As Double = 1
        While elemek(m) <> ""
            m = m + 1
        End While
        elemek(m) = TextBox1.Text
        elemekch(m) = True
        TextBox1.Text = ""
        Call RefreshElementOptions()

        ' Button13 is enabled when any item is ticked or CheckBox2 is unchecked.
        If HasAnyItemChecked() = True Or Me.CheckBox2.Checked = False Then
            Me.Button13.Enabled = True
        Else
            Me.Button13.Enabled = False
        End If
        ' Buttons 4, 3 and 12 need both conditions: a ticked file or path, and a ticked item or
        ' CheckBox2 unchecked.
        If HasAnyFileChecked() = True Or HasAnyPathChecked() = True Then
            If HasAnyItemChecked() = True Or Me.CheckBox2.Checked = False Then
                Me.Button4.Enabled = True
                Me.Button3.Enabled = True
                Me.Button12.Enabled = True
            Else
                Me.Button4.Enabled = False
                Me.Button3.Enabled = False
                Me.Button12.Enabled = False
            End If
        Else
            Me.Button4.Enabled = False
            Me.Button3.Enabled = False
            Me.Button12.Enabled = False
        End If
        UpdateUnpackAndBackupButtons()
    End Sub
    Private Sub ShowFtpLocation()
        On Error GoTo Errorfelirat
        Dim ep As String = "explorer /n, /e, ftp://" & BackupFtpUser & ":" & BackupFtpPassword & "@" & BackupFtpHost
        Shell(ep, AppWinStyle.MaximizedFocus)
        Exit Sub
Errorfelirat:
        MsgBox("A program nem tudja megjeleníteni a kívánt ftp helyet.", MsgBoxStyle.Critical)
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        fajlkuldesmutat()
    End Sub
    ''' <summary>
    ''' Selects the first list item, runs beallitmutat, then compares only neighbouring items in
    ''' fajlkuld.ListBox1 and removes one of each equal pair.
    ''' </summary>
    Private Sub fajlkuldesmutat()
        If fajlkuld.ListBox1.Items.Count > 0 Then fajlkuld.ListBox1.SelectedIndex = 0
        Call beallitmutat()
        Dim v, z As Double
        ' z counts removals so that v - z still points at the current item after the list shifts.
        ' For example, with items A, A, B the end bound is 1. At v = 0 the two A's match, an A is
        ' removed and z becomes 1. At v = 1 the code compares item 0 (A) with item 1 (B), so A, B
        ' remains. Because For fixes its bound once, v + 1 - z never passes the last index.
        z = 0
        ' Any error in the duplicate loop skips the rest of it, but the window is still shown and
        ' set up from Folytat on.
        On Error GoTo Folytat
        For v = 0 To (fajlkuld.ListBox1.Items.Count - 2)
            If fajlkuld.ListBox1.Items.Item(v - z) = fajlkuld.ListBox1.Items.Item(v + 1 - z) Then
                fajlkuld.ListBox1.Items.Remove(fajlkuld.ListBox1.Items.Item(v - z))
                z = z + 1
            End If
        Next
        If fajlkuld.ListBox1.Items.Count > 0 Then fajlkuld.ListBox1.SelectedIndex = 0
Folytat:
        fajlkuldmentesit()
        fajlkuld.Visible = True
        fajlkuld.Focus()
        If fajlkuld.ListBox1.Items.Count > 0 Then fajlkuld.ListBox1.SelectedIndex = 0
        fajlkuld.CheckBox1.Checked = False
        fajlkuld.CheckBox2.Checked = True
        ' A non-empty felhasznalonev counts as logged in. GroupBox3 then follows CheckBox2, which
        ' was just set to True, so all four groups and Button1 start enabled. Otherwise all of
        ' them are disabled and the title says nobody is logged in.
        If felhasznalonev <> "" Then
            fajlkuldmutat()
            fajlkuld.Text = "Fájl küldése  -  Bejelentkezve: " & felhasznalonev
            fajlkuld.GroupBox1.Enabled = True
            fajlkuld.GroupBox2.Enabled = True
            fajlkuld.GroupBox3.Enabled = fajlkuld.CheckBox2.Checked
            fajlkuld.GroupBox4.Enabled = True
            fajlkuld.Button1.Enabled = True
        Else
            fajlkuld.Text = "Fájl küldése  -  Nincs bejelentkezve"
            fajlkuld.GroupBox1.Enabled = False
            fajlkuld.GroupBox2.Enabled = False
            fajlkuld.GroupBox3.Enabled = False
            fajlkuld.GroupBox4.Enabled = False
            fajlkuld.Button1.Enabled = False
        End If
        If fajlkuld.ListBox1.Items.Count > 0 Then fajlkuld.ListBox1.SelectedIndex = 0
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' FELADAT adds to TaskNames and redraws with irog1. PROGRAM adds to PathItems with irog2.
        ' BECS adds to becslist with irog3. TextBox5_KeyUp repeats this logic for Enter, so the
        ' two must be kept in step.
        If AddTarget = "FELADAT" Then
            ' Same first-empty-slot search as elsewhere, starting at index 1. The text and a True
            ' tick flag go into the same index of the two parallel arrays.
            Dim m As Double = 1
            While TaskNames(m) <> ""
                m = m + 1
            End While
            TaskNames(m) = TextBox5.Text
            fich(m) = True
            TextBox5.Text = ""
            Call irog1()
            Call UpdateButtonStates()
            ' The add panel closes after a successful add. Any AddTarget value other than the
            ' three handled here adds nothing and leaves the panel open.
            Panel6.Visible = False
            TextBox5.Text = ""
        End If
        If AddTarget = "PROGRAM" Then
            Dim m As Double = 1
            While PathItems(m) <> ""
                m = m + 1
            End While
            PathItems(m) = TextBox5.Text
            pich(m) = True
            TextBox5.Text = ""
            Call irog2()
            Call UpdateButtonStates()
            Panel6.Visible = False
            TextBox5.Text = ""
        End If
        If AddTarget = "BECS" Then
            Dim m As Double = 1
            While becslist(m) <> ""
                m = m + 1
            End While
            becslist(m) = TextBox5.Text
            becslistch(m) = True
            TextBox5.Text = ""
            Call irog3()
            Call UpdateButtonStates()
            Panel6.Visible = False
            TextBox5.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Runs on key release. Enter reaches this handler instead of starting Button4 because
    ''' TextBox5_Enter clears AcceptButton while the box has focus.
    ''' </summary>
    Private Sub TextBox5_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp
        If e.KeyValue = Keys.Enter Then
            ' This path does not check for empty text, unlike Button9, which TextBox5_TextChanged
            ' disables. Enter on an empty box stores an empty string, and the next add treats that
            ' slot as free again.
            If AddTarget = "FELADAT" Then
                Dim m As Double = 1
                While TaskNames(m) <> ""
                    m = m + 1
                End While
                TaskNames(m) = TextBox5.Text
                fich(m) = True
                TextBox5.Text = ""
                Call irog1()
                Call UpdateButtonStates()
                Panel6.Visible = False
                TextBox5.Text = ""
            End If
            If AddTarget = "PROGRAM" Then
                Dim m As Double = 1
                While PathItems(m) <> ""
                    m = m + 1
                End While
                PathItems(m) = TextBox5.Text
                pich(m) = True
                TextBox5.Text = ""
                Call irog2()
                Call UpdateButtonStates()
                Panel6.Visible = False
                TextBox5.Text = ""
            End If
            If AddTarget = "BECS" Then
                Dim m As Double = 1
                While becslist(m) <> ""
                    m = m + 1
                End While
                becslist(m) = TextBox5.Text
                becslistch(m) = True
                TextBox5.Text = ""
                Call irog3()
                Call UpdateButtonStates()
                Panel6.Visible = False
                TextBox5.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the two add boxes adds (their KeyUp) instead of starting Másolás, the window's
    ''' AcceptButton.
    ''' </summary>
    Private Sub TextBox5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Enter, TextBox1.Enter
        AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' Both add boxes share this handler, which restores Button4 as the form's AcceptButton once
    ''' focus leaves them.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Leave, TextBox1.Leave
        AcceptButton = Button4
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Button9 can only add when there is text, which keeps empty entries from being added by
        ' click.
        If TextBox5.Text <> "" Then
            Button9.Enabled = True
        Else
            Button9.Enabled = False
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Closes the add panel without adding anything. TextBox5 keeps its text, so it is still
        ' there when the panel is shown again.
        Panel6.Visible = False
    End Sub

    ''' <summary>
    ''' ToolStripMenuItem2–6 set the main format items just as the zip, hetz, gzip, bzip2 and tar
    ''' handlers do: 2 is Zip, 3 Hetz, 4 Gzip, 5 Bzip2 and 6 Tar.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        HetzMenuItem.Checked = False
        ZipMenuItem.Checked = True
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        HetzMenuItem.Checked = True
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        HetzMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = True
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = False
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        HetzMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = True
        TarMenuItem.Checked = False
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        HetzMenuItem.Checked = False
        ZipMenuItem.Checked = False
        GzipMenuItem.Checked = False
        Bzip2MenuItem.Checked = False
        TarMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' On hover, the second set is synced from the main format items. The checks run in order, so
    ''' if several main items were checked the last one (Tar) wins. If none is checked, the second
    ''' set stays unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripMenuItem1.MouseMove
        If ZipMenuItem.Checked = True Then
            ToolStripMenuItem2.Checked = True
            ToolStripMenuItem3.Checked = False
            ToolStripMenuItem4.Checked = False
            ToolStripMenuItem5.Checked = False
            ToolStripMenuItem6.Checked = False
        End If
        If HetzMenuItem.Checked = True Then
            ToolStripMenuItem2.Checked = False
            ToolStripMenuItem3.Checked = True
            ToolStripMenuItem4.Checked = False
            ToolStripMenuItem5.Checked = False
            ToolStripMenuItem6.Checked = False
        End If
        If GzipMenuItem.Checked = True Then
            ToolStripMenuItem2.Checked = False
            ToolStripMenuItem3.Checked = False
            ToolStripMenuItem4.Checked = True
            ToolStripMenuItem5.Checked = False
            ToolStripMenuItem6.Checked = False
        End If
        If Bzip2MenuItem.Checked = True Then
            ToolStripMenuItem2.Checked = False
            ToolStripMenuItem3.Checked = False
            ToolStripMenuItem4.Checked = False
            ToolStripMenuItem5.Checked = True
            ToolStripMenuItem6.Checked = False
        End If
        If TarMenuItem.Checked = True Then
            ToolStripMenuItem2.Checked = False
            ToolStripMenuItem3.Checked = False
            ToolStripMenuItem4.Checked = False
            ToolStripMenuItem5.Checked = False
            ToolStripMenuItem6.Checked = True
        End If
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        ' Shows the form starting fully transparent (FadeLevel 0) with megjelenit enabled.
        ' t3szabad is set to True before CheckForUpdates runs.
        FadeLevel = 0
        Me.Opacity = FadeLevel
        megjelenit.Enabled = True
        Me.Update() : Me.Show() : Me.Focus()
        t3szabad = True
        Call CheckForUpdates()
    End Sub
    ''' <summary>
    ''' becsomagol runs on the worker thread and relies on becskerdes and the disabled controls set
    ''' up by Button3_Click before the worker started.
    ''' </summary>
    Private Sub PackWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles PackWorker.DoWork
        Call becsomagol()
    End Sub
    ''' <summary>
    ''' mithajt(0) is set only after snk returns normally. If the routine throws, the assignment is
    ''' skipped and BackgroundWorker passes the exception to RunWorkerCompleted as e.Error. The
    ''' other three sync workers follow the same pattern.
    ''' </summary>
    Private Sub BW1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker1.DoWork
        Call snk()
        mithajt(0) = "VEG"
    End Sub
    Private Sub Bw2_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker2.DoWork
        Call SyncLocalFolders()
        mithajt(0) = "VEG"
    End Sub
    Private Sub BW3_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker3.DoWork
        Call snkw()
        mithajt(0) = "VEG"
    End Sub
    Private Sub BW4_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles SyncWorker4.DoWork
        Call snke()
        mithajt(0) = "VEG"
    End Sub
End Class
