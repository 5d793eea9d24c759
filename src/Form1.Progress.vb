Imports Jscape.Ssh.Scp
Imports Jscape.Ssh
Imports System.Environment
Imports System.Threading
Imports System.ComponentModel
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TIM_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgressTimer.Tick
        ' The length check skips empty or unset slots and leaves text after the 3-character
        ' prefix. Each slot is cleared once handled, so a message acts only once.
        If Len(mithajt(1)) > 3 Then
            If mithajt(1).Substring(0, 3) = "L2|" Then
                Label2.Text = mithajt(1).Substring(3)
                mithajt(1) = ""
            End If
        End If
        ' The copy engines tell their status text here: they run on workers, and the status
        ' strip is the UI thread's.
        If Len(mithajt(7)) > 3 Then
            If mithajt(7).Substring(0, 3) = "FO|" Then
                folyamat.Text = mithajt(7).Substring(3)
                mithajt(7) = ""
            End If
        End If
        If Len(mithajt(2)) > 3 Then
            If mithajt(2).Substring(0, 3) = "PM|" Then
                ' The text after "PM|" is converted implicitly to the Integer Maximum. Non-numeric
                ' text throws here.
                ProgressBar1.Maximum = mithajt(2).Substring(3)
                mithajt(2) = ""
                Me.Update()
            End If
        End If
        ' "zzz" marks the start of background work: switch to the busy icon and disable every
        ' control that could start a second run while this one is going.
        If mithajt(89) = "zzz" Then
            mithajt(89) = ""
            Me.Icon = My.Resources.PD52
            NotifyIcon1.Icon = My.Resources.PD52
            Me.Update()
            Me.Icon = My.Resources.PD52
            NotifyIcon1.Icon = My.Resources.PD52
            Me.Update()
            ProgressTimer.Enabled = True
            MenuStrip1.Enabled = False
            GroupBox1.Enabled = False
            GroupBox2.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            Timer2.Enabled = False
            ContextMenuStrip1.Enabled = False
            Form7.Enabled = False
            idbe.Enabled = False
            Me.Update()
        End If
        If Len(mithajt(3)) > 3 Then
            If mithajt(3).Substring(0, 3) = "PM|" Then
                ProgressBar2.Maximum = mithajt(3).Substring(3)
                mithajt(3) = ""
                Me.Update()
            End If
        End If
        If Len(mithajt(4)) > 3 Then
            ' The slot holds a run of 4-character tokens: "PVAL" steps the bar and "PVA0" resets
            ' it. Each pass consumes one token. Example: "PVALPVALPVA0" gives +1, +1, then 0.
            Do While mithajt(4) <> ""
                If mithajt(4).Substring(0, 4) = "PVAL" Then
                    ' The guard keeps Value from going past Maximum, because setting a ProgressBar
                    ' Value above its Maximum throws.
                    If ProgressBar2.Maximum > ProgressBar2.Value Then
                        ProgressBar2.Value += 1
                    End If
                    ProgressBar2.Update()
                    mithajt(4) = mithajt(4).Substring(4)
                    Me.Update()
                End If
                ' Length is checked again because the PVAL branch may have just consumed the last
                ' token.
                If Len(mithajt(4)) > 0 Then
                    If mithajt(4).Substring(0, 4) = "PVA0" Then
                        ProgressBar2.Value = 0
                        ProgressBar2.Update()
                        mithajt(4) = mithajt(4).Substring(4)
                        Me.Update()
                    End If
                End If
            Loop
        End If
        If Len(mithajt(5)) > 3 Then
            Do While mithajt(5) <> ""
                If mithajt(5).Substring(0, 4) = "PVAL" Then
                    If ProgressBar1.Maximum > ProgressBar1.Value Then ProgressBar1.Value += 1
                    ProgressBar1.Update()
                    mithajt(5) = mithajt(5).Substring(4)
                    Me.Update()
                End If
                If mithajt(5) <> "" Then
                    If mithajt(5).Substring(0, 4) = "PVA0" Then
                        ProgressBar1.Value = 0
                        ProgressBar1.Update()
                        mithajt(5) = mithajt(5).Substring(4)
                        Me.Update()
                    End If
                End If
            Loop
        End If
        If Len(mithajt(6)) > 2 Then
            If mithajt(6) = "UPD" Then
                mithajt(6) = ""
                Me.Update()
            End If
        End If
        ' "VEG" ends a run: restore the idle icon, unlock the window, reset both bars and stop
        ' polling.
        If mithajt(0) = "VEG" Then
            Me.Icon = My.Resources.PD50
            folyamat.Text = ""
            NotifyIcon1.Icon = My.Resources.PD50
            Me.Update()
            Panel5.Visible = False
            Me.Update()
            MenuStrip1.Enabled = True
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            ContextMenuStrip1.Enabled = True
            Panel5.Visible = False
            ' A send (SyncWorker7) tells its end through the same slots, so the polling goes on
            ' while one runs.
            ProgressTimer.Enabled = SyncWorker7.IsBusy
            ProgressBar1.Value = 0
            ProgressBar2.Value = 0
            mithajt(0) = ""
            Timer2.Enabled = True
            Form7.Enabled = True
            idbe.Enabled = True
        End If
        If mithajt(0) = "VEGE" Then
            Panel4.Visible = False
            Me.Icon = My.Resources.PD50
            NotifyIcon1.Icon = My.Resources.PD50
            Me.Update()
            FolderBrowserDialog1.Description = ""
            ProgressTimer.Enabled = SyncWorker7.IsBusy
            mithajt(0) = ""
            MenuStrip1.Enabled = True
            GroupBox1.Enabled = True
            GroupBox2.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            Timer2.Enabled = True
            ContextMenuStrip1.Enabled = True
        End If
        ' Slot 20 reports the end of a fajlkuld run. Its bar is filled, and a step still waiting in
        ' slot 21 dropped (a step is lost or late when items are packed faster than the ticks);
        ' its controls are re-enabled. GroupBox3 follows CheckBox2 instead of always turning on.
        ' The polling goes on while the start or a run of the locked window has yet to tell its end.
        If mithajt(20) = "VEG" Then
            mithajt(20) = ""
            mithajt(21) = ""
            ProgressTimer.Enabled = STARTING.IsBusy Or Not MenuStrip1.Enabled
            fajlkuld.P.Value = fajlkuld.P.Maximum
            fajlkuld.alulir.Text = "Készen van!"
            fajlkuld.Timer1.Enabled = True
            fajlkuld.Update()
            Me.Icon = My.Resources.PD50
            NotifyIcon1.Icon = My.Resources.PD50
            Me.Update()
            fajlkuld.GroupBox1.Enabled = True
            fajlkuld.GroupBox2.Enabled = True
            fajlkuld.GroupBox3.Enabled = fajlkuld.CheckBox2.Checked
            fajlkuld.GroupBox4.Enabled = True
            fajlkuld.Button1.Enabled = True
            kuldesrogzit()
            Timer2.Enabled = True
        End If
        If mithajt(21) = "FP" Then
            mithajt(21) = ""
            fajlkuld.P.Value = fajlkuld.P.Value + 1
        End If
        ' The timer is stopped first because the modal ShowDialog further down keeps pumping
        ' messages, and a running timer would re-enter this handler while the dialog is open.
        If mithajt(42) = "VVV" Then
            ProgressTimer.Enabled = False
            mithajt(42) = ""
            ' Build a comma-separated list of the kapfile entries downloaded automatically.
            For se As Integer = 1 To IncomingCount
                If AutoDownloaded(se) Then AutoDownloadedNames = AutoDownloadedNames & kapfile.filek1(se) & ", "
            Next
            If AutoDownloadedNames <> "" Then
                ' Drop the trailing ", ". Example: "a.txt, b.txt, " becomes "a.txt, b.txt".
                AutoDownloadedNames = AutoDownloadedNames.Substring(0, Len(AutoDownloadedNames) - 2)
            End If
            ' The downloaded-files notice appears only when something was downloaded and jelez is
            ' below 3.
            If AutoDownloadedNames <> "" And jelez < 3 Then
                ' ablakmeretx = 0 means the maximized size of bejelentkez has not been measured
                ' yet. The form is maximized invisibly at opacity 0 to read that size once.
                If ablakmeretx = 0 Then
                    bejelentkez.Opacity = 0
                    bejelentkez.Visible = True
                    bejelentkez.MaximizeBox = True
                    bejelentkez.WindowState = FormWindowState.Maximized
                    ablakmeretx = bejelentkez.Size.Width
                    ablakmerety = bejelentkez.Size.Height
                    bejelentkez.Visible = False
                    ' Under Mono a form once shown modelessly stays disabled in a later ShowDialog,
                    ' so the measured form goes and the login dialog is made anew.
                    bejelentkez.Dispose()
                End If
                merre = 1
                NoticeHeight = 0
                ' lf starts at zero size and an off-screen position, so nothing shows before LFEL
                ' takes over.
                lf.Height = 0
                lf.Width = 0
                FadeLevel = 0
                NoticeWidth = 0
                lf.Top = 10000
                lf.Left = 10000
                lf.Label1.Text = "A szinkronizálás a következő fájlokat töltötte le: " & AutoDownloadedNames
                lf.Show()
                lf.Focus()
                LFEL.Enabled = True
                AnimationTimer.Enabled = False
            End If
            ' Each removal shifts later entries down by one, so II counts the removals made so
            ' far. Example: with items 2 and 4 downloaded, Remove(2) runs first, then Remove(4 - 1),
            ' because the old item 4 now sits at position 3.
            Dim II As Integer = 0
            For se As Integer = 1 To IncomingCount
                If AutoDownloaded(se) Then
                    kapfile.filek1.Remove(se - II)
                    kapfile.filek2.Remove(se - II)
                    kapfile.filek3.Remove(se - II)
                    kapfile.filek4.Remove(se - II)
                    kapfile.filek5.Remove(se - II)
                    II += 1
                End If
            Next
            ' If files are still left, reset kapfile's controls, rebuild its list and show it
            ' again modally.
            If kapfile.filek1.Count > 0 Then
                kapfile.ListBox1.Items.Clear()
                kapfile.CheckBox2.Checked = False
                kapfile.CheckBox1.Checked = False
                kapfile.Button1.Enabled = True
                kapfile.Button2.Enabled = True
                kapfile.Button3.Enabled = True
                kapfile.ListBox1.Enabled = True
                kapfile.CheckBox1.Enabled = True
                kapfile.CheckBox2.Enabled = True
                kapfile.Panel1.Visible = False
                kapfile.Update()
                kapfile.hozzaad()
                kapfile.ShowDialog()
                kapfile.Focus()
            End If
        End If
    End Sub

End Class
