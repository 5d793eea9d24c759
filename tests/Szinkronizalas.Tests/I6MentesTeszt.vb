Imports System.IO

''' <summary>
''' Issue 6: FTP backup (sajat on the local FTP server), SFTP backup (sftpteszt on the local sshd)
''' and "FTP hely megjelenítése" (the Explorer stand-in).
''' </summary>
Public Class I6MentesTeszt
    Private Const FtpCel As String = "/srv/szinkronizalas/ftp/sajat/i6mentes"
    Private Const SftpCel As String = "/home/sftpteszt/i6mentes"
    Private ReadOnly forras As String = Path.Combine(Folder, "i6forras")
    Private ReadOnly egyedul As String = Path.Combine(Folder, "i6egyedul.doc")

    ''' <summary>
    ''' Starts the program with one ticked task (the folder i6forras with egy.txt, ketto.pdf,
    ''' al/mely/harom.txt and al/mely/negy.txt, and the file i6egyedul.doc), the extension entries
    ''' "*.txt;*.xls;" and "*.pdf" ticked, and the backup servers.
    ''' </summary>
    Private Function Indit(ByVal ftpJelszo As String, ByVal sftpJelszo As String, ByVal szures As Boolean) As Global.Szinkronizalas.Form1
        Directory.CreateDirectory(forras)
        File.WriteAllText(Path.Combine(forras, "egy.txt"), "egy")
        File.WriteAllText(Path.Combine(forras, "ketto.pdf"), "ketto")
        Directory.CreateDirectory(Path.Combine(forras, "al", "mely"))
        File.WriteAllText(Path.Combine(forras, "al", "mely", "harom.txt"), "harom")
        File.WriteAllText(Path.Combine(forras, "al", "mely", "negy.txt"), "negy")
        File.WriteAllText(egyedul, "harom")
        If Directory.Exists(FtpCel) Then Directory.Delete(FtpCel, True)
        Directory.CreateDirectory(FtpCel)
        If Directory.Exists(SftpCel) Then Directory.Delete(SftpCel, True)
        Dim feladat = forras.Replace("/", "\") & "¤" & egyedul.Replace("/", "\") & "¤"
        Restart("sajatfelhasznalo.skr", Nothing, "szinkronizal.skr",
                "0<>1<>2<>0<>0<>1<>True<>False<>False<>False<>False<>1<><>" & String.Concat(Enumerable.Repeat("<>", 14)) &
                "False<>True<>False<>127.0.0.1<>sajat<>" & ftpJelszo & "<>2<>*.txt;*.xls;<>True<>*.pdf<>True<>" & szures &
                "<>1<>i6feladat<>True<>0<>0<>0<>" & feladat & "<>____False<>/i6mentes<>127.0.0.1<>sftpteszt<>" &
                sftpJelszo & "<>" & SftpCel & "<>")
        Dim f = Main
        Assert.True(WaitFor(Function() f.Visible AndAlso Not f.STARTING.IsBusy AndAlso Not f.ProgressTimer.Enabled))
        Return f
    End Function

    ''' <summary>Waits until the backup has ended and the progress pump has unlocked the window.</summary>
    Private Function Feloldva(ByVal f As Global.Szinkronizalas.Form1) As Boolean
        Return WaitFor(Function() Not f.SyncWorkerEight.IsBusy AndAlso Not f.SyncWorkerNine.IsBusy AndAlso
                           Not f.ProgressTimer.Enabled AndAlso f.MenuStrip1.Enabled AndAlso f.GroupBox5.Enabled AndAlso Not f.Panel5.Visible)
    End Function

    ''' <summary>Opens the menu, as the user does (its handler enables the items), and clicks item.</summary>
    Private Sub Menubol(ByVal menu As ToolStripMenuItem, ByVal item As ToolStripMenuItem)
        Run(Sub()
                menu.PerformClick()
                menu.HideDropDown()
                item.PerformClick()
            End Sub)
    End Sub

    Private Function Nevek(ByVal mappa As String) As String
        Return String.Join(",", Directory.GetFiles(mappa).Select(Function(p) Path.GetFileName(p)).OrderBy(Function(n) n))
    End Function

    <Fact>
    Public Sub FtpMentesAzFtpMappabaTolt()
        Dim f = Indit("sajat", "sftpjelszo", False)
        ' FTP and SFTP mentés follow the task's tick.
        Run(Sub() f.FlagCheckBox1.Checked = False)
        Assert.False(Run(Function() f.Button7.Enabled Or f.Button14.Enabled))
        Run(Sub() f.FlagCheckBox1.Checked = True)
        Assert.True(Run(Function() f.Button7.Enabled And f.Button14.Enabled))
        Run(Sub() f.Button7.PerformClick())
        Assert.True(Feloldva(f))
        Assert.Equal("egy.txt,i6egyedul.doc,ketto.pdf", Nevek(FtpCel))
        Assert.Equal("harom.txt,negy.txt", Nevek(Path.Combine(FtpCel, "al", "mely")))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub SftpMentesMappatKeszitEsMasodszorIsFeltolt()
        Dim f = Indit("sajat", "sftpjelszo", False)
        Run(Sub() f.Button14.PerformClick())
        Assert.True(Feloldva(f))
        Assert.Equal("i6egyedul.doc", Nevek(SftpCel))
        Assert.Equal("egy.txt,ketto.pdf", Nevek(Path.Combine(SftpCel, "i6forras")))
        Assert.Equal("harom.txt,negy.txt", Nevek(Path.Combine(SftpCel, "i6forras", "al", "mely")))
        ' A second backup finds its folders on the server and writes the new content.
        File.WriteAllText(Path.Combine(forras, "egy.txt"), "egy2")
        Run(Sub() f.Button14.PerformClick())
        Assert.True(Feloldva(f))
        Assert.Equal("egy2", File.ReadAllText(Path.Combine(SftpCel, "i6forras", "egy.txt")))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub FtpHelyMegjeleniteseAzExplorertInditja()
        Dim log = Path.Combine(Folder, "i6explorer.log")
        File.Delete(log)
        Environment.SetEnvironmentVariable("EXPLORER_LOG", log)
        Dim f = Indit("sajat", "sftpjelszo", False)
        Menubol(f.MűveletekToolStripMenuItem, f.FTPHelyMegjelenítéseToolStripMenuItem)
        Assert.True(WaitFor(Function() File.Exists(log) AndAlso File.ReadAllText(log).Contains("i6mentes")))
        Assert.StartsWith("ftp://sajat:***@127.0.0.1/" & vbLf, File.ReadAllText(log))
        Environment.SetEnvironmentVariable("EXPLORER_LOG", Nothing)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub RosszJelszoHibauzenetetAdEsFeloldja()
        Dim f = Indit("rossz", "rossz", False)
        Run(Sub() f.Button7.PerformClick())
        Assert.NotNull(Answer("rossz adatokat adott meg", DialogResult.OK))
        Assert.True(Feloldva(f))
        Assert.Equal("", Nevek(FtpCel))

        Run(Sub() f.Button14.PerformClick())
        Assert.NotNull(Answer("Permission denied", DialogResult.OK))
        Assert.True(Feloldva(f))
        Assert.False(Directory.Exists(SftpCel))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub SikertelenFtpUtanAzSftpMentesMindentFeltolt()
        Dim f = Indit("rossz", "sftpjelszo", False)
        Run(Sub() f.Button7.PerformClick())
        Assert.NotNull(Answer("rossz adatokat adott meg", DialogResult.OK))
        Assert.True(Feloldva(f))
        Menubol(f.SzinkronizálásToolStripMenuItem, f.SFTPMentésToolStripMenuItem)
        Assert.True(Feloldva(f))
        Assert.Equal("i6egyedul.doc", Nevek(SftpCel))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub KiterjesztesiSzuresAzEppBejeloltKiterjeszteseketTolti()
        Dim f = Indit("sajat", "sftpjelszo", True)
        Menubol(f.SzinkronizálásToolStripMenuItem, f.FTPToolStripMenuItem)
        Assert.True(Feloldva(f))
        Assert.Equal("egy.txt,ketto.pdf", Nevek(FtpCel))
        ' "*.txt;*.xls;" unticked: the next backup takes *.pdf only.
        Directory.Delete(FtpCel, True)
        Directory.CreateDirectory(FtpCel)
        Run(Sub() f.C1.Checked = False)
        Menubol(f.SzinkronizálásToolStripMenuItem, f.FTPToolStripMenuItem)
        Assert.True(Feloldva(f))
        Assert.Equal("ketto.pdf", Nevek(FtpCel))
        Assert.Empty(Errors)
    End Sub
End Class
