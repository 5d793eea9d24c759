Imports System.IO

''' <summary>
''' Issue 3: start-up with a settings file, saving it, the window and the tray, the settings
''' toggles, reset, update check, help and about, the check-frequency dialog.
''' </summary>
Public Class BeallitasTeszt
    Private Const Cim As String = "Szinkronizálás  -  "

    ''' <summary>
    ''' A settings file with every field set, in the order SaveConfig writes them: recipients,
    ''' jelez, OverwriteMode, autle, minden, CheckFrequency, archive format, megjelen, TextBox1,
    ''' balot, jobbot, overwrite confirmation, Elrejt (off), FTP, elemek, CheckBox2, TaskNames,
    ''' PathItems, ScheduleNames (16 fields), becslist, the szink/szinkprogram/becsmi/idtart sections,
    ''' autostart (off), FTP folder, SFTP.
    ''' </summary>
    Private Const Teljes As String = "2<>i3anna<>i3bela<>2<>1<>" &
        "1<>i3minta.zip<>/tmp/i3cel<>True<>i3anna<>False<>" &
        "1<>i3m<>i3mf<>True<>/tmp/i3h<>False<>" &
        "7<>False<>True<>False<>False<>False<>2<>i3szoveg<>" &
        "/tmp/i3bal<><><><><><><>/tmp/i3jobb<><><><><><><>" &
        "False<>True<>False<>i3host<>i3user<>i3pass<>" &
        "2<>*.i3a<>True<>*.i3b<>False<>True<>" &
        "1<>i3feladat<>True<>1<>i3program<>False<>" &
        "1<>i3idozites<>3<>Naponta<>False<>10<>30<><>/tmp/i3ritka<>*.txt;<>2026.01.02. 10:30<><>/tmp/i3gyakori<>2<>Óránként<>False<>False<>" &
        "1<>i3becs<>True<>" &
        "/tmp/i3forras¤<>_/tmp/i3prog¤<>_/tmp/i3becs.zip<>_/tmp/i3idt¤<>_" &
        "False<>i3mappa<>i3sftphost<>i3sftpuser<>i3sftppass<>i3sftpmappa<>"

    Private Shared ReadOnly Property Beallitasok As String
        Get
            Return Path.Combine(Folder, "szinkronizal.skr")
        End Get
    End Property

    ''' <summary>Starts the program with this settings file (and login file) and waits for START_Tick's title.</summary>
    Friend Shared Function Indit(ByVal beallitas As String, Optional ByVal sajat As String = Nothing) As Global.Szinkronizalas.Form1
        ' The recipients list lives on the fajlkuld form, which outlives a restart in this process.
        Run(Sub() Global.Szinkronizalas.My.MyProject.Forms.fajlkuld.ListBox1.Items.Clear())
        Restart("szinkronizal.skr", beallitas, "sajatfelhasznalo.skr", sajat)
        Dim f = Main
        Assert.True(WaitFor(Function() f.Text.StartsWith(Cim) And Not f.STARTING.IsBusy))
        Return f
    End Function

    Private Shared Function Mentett(ByVal menu As ToolStripMenuItem) As String
        File.Delete(Beallitasok)
        Run(Sub() menu.PerformClick())
        Return File.ReadAllText(Beallitasok).TrimEnd()
    End Function

    ''' <summary>Puts the user i3teszt (password i3jelszo) on the central server, or deletes it.</summary>
    Private Shared Sub KozpontiFelhasznalo(ByVal mit As String)
        Dim ftp = CType(Net.WebRequest.Create("ftp://ftp.uw.hu/Szinkronizalas/i3teszt.skr"), Net.FtpWebRequest)
        ftp.Method = mit
        ftp.Credentials = New Net.NetworkCredential("FTP_USER", "FTP_PASSWORD")
        If mit = Net.WebRequestMethods.Ftp.UploadFile Then
            Using s = ftp.GetRequestStream(), w As New StreamWriter(s)
                w.WriteLine("i3jelszo")
            End Using
        End If
        ftp.GetResponse().Close()
    End Sub

    <Fact>
    Public Sub IndulasBeallitasfajllal()
        Dim f = Indit(Teljes)
        Assert.Equal(Cim & "Nincs bejelentkezve", Run(Function() f.Text))
        Assert.True(WaitFor(Function() f.Visible And f.Opacity = 1))
        Assert.True(Run(Function() f.NotifyIcon1.Visible And f.NotifyIcon1.ContextMenuStrip Is f.ContextMenuStrip1))
        Assert.Equal("i3feladat|i3program|*.i3a|*.i3b", Run(Function() f.FlagCheckBox1.Text & "|" & f.FirstCheckBox.Text & "|" & f.C1.Text & "|" & f.SyncCheckBox2.Text))
        Assert.Equal({"i3anna", "i3bela"}, Run(Function() Global.Szinkronizalas.My.MyProject.Forms.fajlkuld.ListBox1.Items.Cast(Of String).ToArray()))

        ' A saved login: STARTING logs in on the central server, START_Tick names the user.
        KozpontiFelhasznalo(Net.WebRequestMethods.Ftp.UploadFile)
        f = Indit(Teljes, "i3teszt<>i3jelszo<>normal<>")
        KozpontiFelhasznalo(Net.WebRequestMethods.Ftp.DeleteFile)
        Assert.Equal(Cim & "Bejelentkezve: i3teszt", Run(Function() f.Text))

        ' "Fájl küldés" shows the recipients kept with the settings; one removed there is left out of the saved file.
        Dim kuld = Run(Function() Global.Szinkronizalas.My.MyProject.Forms.fajlkuld)
        Run(Sub()
                f.Button6.PerformClick()
                kuld.ListBox1.SelectedIndex = 0
                kuld.Button3.PerformClick()
                kuld.Hide()
            End Sub)
        Assert.StartsWith("1<>i3bela<>2<>1<>", Mentett(f.MódosításokMentéseToolStripMenuItem))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub MentesEsVisszaolvasasMezorolMezore()
        Dim f = Indit(Teljes)
        Assert.True(Run(Function() f.HetzMenuItem.Checked And Not f.ZipMenuItem.Checked And f.HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked And Not f.HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked And Not f.ElrejtToolStripMenuItem.Checked And Not f.CheckBox1.Checked And f.CheckBox2.Checked))
        Assert.Equal("2|7|2|i3szoveg|/tmp/i3bal|/tmp/i3jobb|i3host|i3mappa|i3sftpmappa", Run(Function() f.jelez & "|" & f.CheckFrequency & "|" & f.megjelen & "|" & f.TextBox1.Text & "|" & f.balot(1) & "|" & f.jobbot(1) & "|" & f.BackupFtpHost & "|" & f.BackupFtpFolder & "|" & f.BackupSftpFolder))
        Assert.Equal("i3minta.zip|i3m|i3idozites|Naponta|30|2026.01.02. 10:30|Óránként|i3becs", Run(Function() f.autle(1) & "|" & f.minden(1) & "|" & f.ScheduleNames(1) & "|" & f.idozit(1) & "|" & f.perc(1) & "|" & f.lastmentdate(1) & "|" & f.FrequentUnits(1) & "|" & f.becslist(1)))
        Assert.Equal("/tmp/i3forras¤|/tmp/i3prog¤|/tmp/i3becs.zip|/tmp/i3idt¤", Run(Function() f.szink(1) & "|" & f.szinkprogram(1) & "|" & f.becsmi(1) & "|" & f.idtart(1)))

        ' Main menu and tray "Módosítások mentése" write back exactly what was read.
        Assert.Equal(Teljes, Mentett(f.MódosításokMentéseToolStripMenuItem))
        Assert.Equal(Teljes, Mentett(f.MódosításokMentéseToolStripMenuItem1))

        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub SerultBeallitasfajlHelyettAlapbeallitas()
        ' Cut off in the middle, as after a crash while writing: the defaults take its place.
        Restart("szinkronizal.skr", Teljes.Substring(0, 200), "sajatfelhasznalo.skr", Nothing)
        Dim uj = Run(Function() Global.Szinkronizalas.My.MyProject.Forms.ujfelhasznalo)
        Assert.True(WaitFor(Function() uj.Visible))
        Run(Sub() uj.Hide())
        Dim f = Main
        Assert.True(WaitFor(Function() f.Text = Cim & "Nincs bejelentkezve"))
        Dim alap = File.ReadAllText(Beallitasok).TrimEnd()
        Assert.Contains("<>1<>1. feladat<>True<>4<>Outlook Express<>False<>Outlook<>False<>", alap)
        Assert.EndsWith("\Favorites¤<>___True<><><><><><>", alap)
        Assert.True(Run(Function() f.ZipMenuItem.Checked And f.ElrejtToolStripMenuItem.Checked And f.CheckFrequency = 1 And f.TextBox1.Text = ""))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ElrejtTalcaraBezarEsVisszahoz()
        ' With Elrejt on, the program starts in the tray.
        Dim f = Indit(Teljes.Replace("False<>True<>False<>i3host", "False<>True<>True<>i3host"))
        Assert.True(WaitFor(Function() Not f.Visible))
        Run(Sub() f.FűToolStripMenuItem.PerformClick())
        Assert.True(WaitFor(Function() f.Visible And f.Opacity = 1))

        ' Closing saves, fades out and leaves the program in the tray.
        File.Delete(Beallitasok)
        Run(Sub() f.Close())
        Assert.True(File.Exists(Beallitasok))
        Assert.True(WaitFor(Function() Not f.Visible And f.Opacity = 0 And Not f.IsDisposed And f.NotifyIcon1.Visible))
        Run(Sub() f.FűToolStripMenuItem.PerformClick())
        Assert.True(WaitFor(Function() f.Visible And f.Opacity = 1))

        ' The main "Elrejt" toggles at the first click, and its tray twin follows.
        Run(Sub() f.ElrejtToolStripMenuItem.PerformClick())
        Assert.False(Run(Function() f.ElrejtToolStripMenuItem.Checked Or f.ElrejtToolStripMenuItem1.Checked))
        Run(Sub() f.ElrejtToolStripMenuItem1.PerformClick())
        Assert.True(Run(Function() f.ElrejtToolStripMenuItem.Checked And f.ElrejtToolStripMenuItem1.Checked))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub KapcsolokLepesbenEsMentve()
        Dim f = Indit(Teljes)
        Run(Sub()
                f.HaACélhelyenÚjabbFájlVanToolStripMenuItem.PerformClick()
                f.TarMenuItem.PerformClick()
                f.BeállításokToolStripMenuItem1.PerformClick()
                ' The mouse over the tray's "Becsomagolás".
                GetType(ToolStripItem).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.ToolStripMenuItem1, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)})
            End Sub)
        ' The tray shows what the main menu set, and the other way round.
        Assert.True(Run(Function() f.HaACélhelyenÚjabbFájlVanToolStripMenuItem1.Checked And f.HaACélhelyenRégebbiFájlVanToolStripMenuItem1.Checked And f.ToolStripMenuItem6.Checked And Not f.ToolStripMenuItem3.Checked))
        Run(Sub()
                f.HaACélhelyenRégebbiFájlVanToolStripMenuItem1.PerformClick()
                f.ToolStripMenuItem4.PerformClick()
            End Sub)
        Assert.True(Run(Function() Not f.HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked And f.GzipMenuItem.Checked And Not f.TarMenuItem.Checked))
        ' Not logged in: the tray's "Automatikus bejelentkezés" is off, whatever autostart is.
        Run(Sub()
                f.autostart.PerformClick()
                f.BeállításokToolStripMenuItem1.PerformClick()
            End Sub)
        Assert.True(Run(Function() f.autostart1.Checked And Not f.ToolStripMenuItem7.Checked))

        Dim fajl = Mentett(f.MódosításokMentéseToolStripMenuItem)
        Assert.Contains("<>False<>False<>True<>False<>False<>", fajl)
        f = Indit(fajl)
        Assert.True(Run(Function() f.HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked And Not f.HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked And f.GzipMenuItem.Checked And f.CheckBox1.Checked))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AutomatikusInditasBejegyzes()
        Dim f = Indit(Teljes)
        Dim bejegyzes = Function() Run(Function() Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run").GetValue("Szinkronizalas"))
        Assert.Null(bejegyzes())
        Run(Sub() f.autostart.PerformClick())
        Assert.Equal(Application.ExecutablePath, bejegyzes())
        Assert.True(Run(Function() f.CheckBox1.Checked And f.autostart.Checked And f.autostart1.Checked))
        Run(Sub() f.autostart1.PerformClick())
        Assert.Null(bejegyzes())
        Assert.False(Run(Function() f.CheckBox1.Checked Or f.autostart.Checked))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub VisszaallitasAlapallapotba()
        Dim f = Indit(Teljes)
        Later(Sub() f.VisszaállításAlapállapotbaToolStripMenuItem.PerformClick())
        Assert.NotNull(Answer("Biztos benne", DialogResult.No))
        Assert.Equal("i3program", Run(Function() f.PathItems(1)))

        File.Delete(Beallitasok)
        ' With the program list scrolled down, the defaults are shown from the first.
        Run(Sub() f.ItemScrollBar.Value = 3)
        Later(Sub() f.VisszaállításAlapállapotbaToolStripMenuItem1.PerformClick())
        Assert.NotNull(Answer("Biztos benne", DialogResult.Yes))
        Assert.True(WaitFor(Function() f.FirstCheckBox.Text = "Outlook Express"))
        Assert.Contains("<>4<>Outlook Express<>False<>Outlook<>False<>Mozilla Firefox<>False<>Internet Explorer<>False<>", File.ReadAllText(Beallitasok))
        Assert.Equal("i3feladat", Run(Function() f.TaskNames(1)))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub FrissitesKereses()
        Dim f = Indit(Teljes)
        Dim verzio = Path.Combine(Folder, "version.txt")
        Try
            File.WriteAllText(verzio, "1" & vbLf)
            Later(Sub() f.FrissítésekKereséseToolStripMenuItem.PerformClick())
            Assert.NotNull(Answer("megjelent egy új verziója", DialogResult.No))
            File.WriteAllText(verzio, "2" & vbLf)
            Later(Sub() f.ToolStripMenuItem17.PerformClick())
            Assert.Null(Answer("megjelent egy új verziója", DialogResult.No, 5))
            Assert.Equal("", Run(Function() f.folyamat.Text))
        Finally
            File.WriteAllText(verzio, "2" & vbLf)
        End Try
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub SugoEsNevjegy()
        Dim f = Indit(Teljes)
        Dim forms = Run(Function() Global.Szinkronizalas.My.MyProject.Forms)
        Run(Sub()
                f.OlvassElToolStripMenuItem.PerformClick()
                f.NévjegyToolStripMenuItem.PerformClick()
            End Sub)
        Assert.True(Run(Function() forms.olvass_el.Visible And Not forms.olvass_el.Modal And forms.olvass_el.TextBox1.Text.Contains("szinkronizal.skr") And forms.olvass_el.TextBox1.SelectionLength = 0))
        Assert.True(Run(Function() forms.nevjegy.Visible And Not forms.nevjegy.Modal))
        Run(Sub()
                forms.olvass_el.Hide()
                forms.nevjegy.Button1.PerformClick()
            End Sub)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub EllenorzesGyakorisaga()
        Dim f = Indit(Teljes)
        Dim ablak = Run(Function() Global.Szinkronizalas.My.MyProject.Forms.beallitgyakori)
        Later(Sub() f.ToolStripMenuItem21.PerformClick())
        Assert.True(WaitFor(Function() ablak.Visible AndAlso ablak.NumericUpDown1.Value = 7))
        Run(Sub()
                ablak.NumericUpDown1.Value = 45
                ablak.Button1.PerformClick()
            End Sub)
        ' The dialog is over and the main window works again.
        Assert.True(WaitFor(Function() Not ablak.Visible And f.Enabled))
        f = Indit(Mentett(f.MódosításokMentéseToolStripMenuItem))
        ablak = Run(Function() Global.Szinkronizalas.My.MyProject.Forms.beallitgyakori)
        Later(Sub() f.letoltkapottfile.PerformClick())
        Assert.True(WaitFor(Function() ablak.Visible AndAlso ablak.NumericUpDown1.Value = 45))
        Run(Sub() ablak.Button2.PerformClick())
        Assert.True(WaitFor(Function() Not ablak.Visible And f.Enabled))
        Assert.Equal(45, Run(Function() f.CheckFrequency))
        ' The dialog shows the saved recipients without adding them to the list again.
        Assert.Equal({"i3anna", "i3bela"}, Run(Function() Global.Szinkronizalas.My.MyProject.Forms.fajlkuld.ListBox1.Items.Cast(Of String).ToArray()))
        Assert.Empty(Errors)
    End Sub
End Class
