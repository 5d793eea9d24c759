''' <summary>
''' Issue 8: sending files to other users and receiving them, between users i8anna, i8bela and
''' i8cili on the central server, an own FTP server and an SFTP server.
''' </summary>
Public Class KuldesTeszt
    Private Shared ReadOnly Kozpont() As String = {"", "", "", "", ""}
    Private Shared ReadOnly SajatFtp() As String = {"FTP", "localhost", "sajat", "sajat", "/i8"}
    Private Shared ReadOnly Sftp() As String = {"SFTP", "localhost", "sftpjelszo", "sftpteszt", "/home/sftpteszt/i8"}
    Private Const Gyoker As String = "/tmp/i8teszt"

    Private Shared Function Forms() As Global.Szinkronizalas.My.MyProject.MyForms
        Return Global.Szinkronizalas.My.MyProject.Forms
    End Function

    ''' <summary>
    ''' Starts the program afresh and shows its window, makes the place's users (a "&lt;user&gt;.skr"
    ''' each) without records left by earlier runs, and logs in the first user. Local files start
    ''' afresh.
    ''' </summary>
    Private Function Indit(ByVal hely() As String, ParamArray ByVal nevek() As String) As Global.Szinkronizalas.Form1
        Restart("szinkronizal.skr", Nothing, "sajatfelhasznalo.skr", Nothing, "version.txt", "2")
        Assert.True(WaitFor(Function() Forms().ujfelhasznalo.Visible))
        Run(Sub() Forms().ujfelhasznalo.DialogResult = DialogResult.Cancel)
        Dim f = Main
        Assert.True(WaitFor(Function() f.Text = "Szinkronizálás  -  Nincs bejelentkezve" And Not f.Visible))
        Run(Sub() f.FűToolStripMenuItem.PerformClick())
        Assert.True(WaitFor(Function() f.Button6.CanSelect))
        If hely(0) = "FTP" Then
            Try
                Dim k = CType(Net.WebRequest.Create("ftp://localhost" & hely(4)), Net.FtpWebRequest)
                k.Method = Net.WebRequestMethods.Ftp.MakeDirectory
                k.Credentials = New Net.NetworkCredential(hely(3), hely(2))
                k.GetResponse().Close()
            Catch ex As Net.WebException
            End Try
        ElseIf hely(0) = "SFTP" Then
            Try
                f.mappanyit(hely(1), hely(3), hely(2), hely(4))
            Catch ex As Exception
            End Try
        End If
        For Each nev In nevek
            f.jelszofeltolt(nev, "jelszo", hely(0), hely(1), hely(2), hely(3), hely(4))
            Try
                f.cseretorol(nev & ".kapott.skr", hely(0), hely(1), hely(2), hely(3), hely(4))
            Catch ex As Exception
            End Try
        Next
        If IO.Directory.Exists(Gyoker) Then IO.Directory.Delete(Gyoker, True)
        Belep(hely, nevek(0))
        Return f
    End Function

    ''' <summary>The open windows and message boxes, and the errors, for a failing wait.</summary>
    Private Function Nyitott() As String
        Return Run(Function() String.Join(" | ", Application.OpenForms.Cast(Of Form).Select(Function(x) x.Name & ":" & x.Visible & x.Enabled & ":" & MessageText(x)))) & " / " & String.Join(";", Errors)
    End Function

    Private Sub Belep(ByVal hely() As String, ByVal nev As String)
        Dim sor = nev & "<>jelszo<>" & If(hely(0) = "", "normal<>", String.Join("<>", hely) & "<>")
        Run(Sub() Main.bejelentkezes(sor))
        Assert.Equal(nev, Main.felhasznalonev)
    End Sub

    ''' <summary>A file of the place's file exchange, or Nothing.</summary>
    Private Function Szerveren(ByVal hely() As String, ByVal nev As String) As String
        Dim helyi = IO.Path.Combine(Folder, "i8szerver.tmp")
        Try
            Main.csereletolt(nev, helyi, hely(0), hely(1), hely(2), hely(3), hely(4))
            Return IO.File.ReadAllText(helyi)
        Catch ex As Exception
            Return Nothing
        Finally
            IO.File.Delete(helyi)
        End Try
    End Function

    ''' <summary>Writes a local file and returns its path as the program writes paths.</summary>
    Private Function Fajl(ByVal ut As String, ByVal tartalom As String) As String
        ut = Gyoker & "/" & ut
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(ut))
        IO.File.WriteAllText(ut, tartalom)
        Return ut.Replace("/", "\")
    End Function

    ''' <summary>
    ''' Sends the items from "Fájl küldés" to the recipients (Nothing: those chosen in the address
    ''' book), as the user does, and waits for the end.
    ''' </summary>
    Private Sub Kuld(ByVal cimzettek() As String, ByVal uzenet As String, ParamArray ByVal utak() As String)
        Dim k = Run(Function() Forms().fajlkuld)
        Dim szovegek = KuldesInditasa(cimzettek, uzenet, utak)
        Assert.True(WaitFor(Function() szovegek.Contains("Készen van!")), Nyitott())
        Assert.Contains((utak.Length + 1) & "/" & (utak.Length + 1), szovegek)
        Run(Sub() k.Hide())
    End Sub

    ''' <summary>Starts a send as Kuld does; returns the list that gathers the texts fajlkuld shows.</summary>
    Private Function KuldesInditasa(ByVal cimzettek() As String, ByVal uzenet As String, ByVal utak() As String) As List(Of String)
        Dim k = Run(Function() Forms().fajlkuld)
        ' fajlkuld's Timer1 clears the text and the bar 3 s after the end, which the records' upload
        ' after it can outlast: every text it shows is kept, and with "Készen van!" the bar, as
        ' "value/maximum".
        Dim szovegek As New List(Of String)
        Run(Sub()
                AddHandler k.alulir.TextChanged, Sub()
                                                     szovegek.Add(k.alulir.Text)
                                                     If k.alulir.Text = "Készen van!" Then szovegek.Add(k.P.Value & "/" & k.P.Maximum)
                                                 End Sub
                Main.Button6.PerformClick()
                If cimzettek IsNot Nothing Then
                    k.ListBox1.Items.Clear()
                    k.ListBox1.Items.AddRange(cimzettek)
                End If
                k.ListBox2.Items.Clear()
                k.ListBox2.Items.AddRange(utak)
                k.TextBox1.Text = uzenet
                k.Button1.PerformClick()
            End Sub)
        Return szovegek
    End Function

    ''' <summary>
    ''' A send that stops on an error (the own server no longer answers) ends too, though the
    ''' program's start, which START runs again when the network comes back, tells its own end while
    ''' the error is shown.
    ''' </summary>
    <Fact>
    Public Sub HibasKuldesVegeAzIndulasVegeUtan()
        Dim f = Indit(SajatFtp, "i8anna", "i8bela")
        f.FtpHost = "localhost:1"
        Dim szovegek = KuldesInditasa({"i8bela"}, "", {Fajl("k/i8a.txt", "alma")})
        Dim hiba = MessageBoxOf("")
        Assert.True(hiba IsNot Nothing, Nyitott())
        Run(Sub() f.STARTING.RunWorkerAsync())
        ' The start's end gives Timer2 back.
        Assert.True(WaitFor(Function() Not f.STARTING.IsBusy And f.Timer2.Enabled))
        Run(Sub() hiba.DialogResult = DialogResult.OK)
        Assert.True(WaitFor(Function() szovegek.Contains("Készen van!")), Nyitott())
        Assert.Empty(Errors)
    End Sub

    ''' <summary>Looks for incoming files from the Műveletek menu; True when kapfile opens.</summary>
    Private Function Keres() As Boolean
        Run(Sub() Main.ÉrkezőFájlokKereséseToolStripMenuItem.PerformClick())
        Return WaitFor(Function() Forms().kapfile.Visible, 5)
    End Function

    <Fact>
    Public Sub KuldesFajltEsMappat()
        Dim f = Indit(Kozpont, "i8anna", "i8bela")
        Dim a = Fajl("k/i8a.txt", "alma")
        Fajl("k/i8mappa/b.txt", "banan")
        Kuld({"i8bela"}, "Szia" & vbCrLf & "Bela", a, Gyoker.Replace("/", "\") & "\k\i8mappa")

        Dim sorok = Szerveren(Kozpont, "i8bela.kapott.skr").Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, sorok.Length)
        Dim t = sorok(0).Split({"<>"}, StringSplitOptions.None)
        Assert.Equal({"i8a.txt", "i8anna"}, t.Take(2))
        Assert.Equal({a, "Szia Bela", ""}, t.Skip(3))
        Assert.True(Date.Now.Subtract(Date.Parse(t(2))).TotalMinutes < 5)
        Assert.StartsWith("i8mappa<>i8anna<>", sorok(1))
        Assert.Equal("1", Szerveren(Kozpont, "i8a.txt.zip.skr").Trim())
        Assert.NotNull(Szerveren(Kozpont, "i8mappa.zip"))
        Assert.False(IO.File.Exists(IO.Path.Combine(Folder, "i8a.txt.zip")))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub ErkezoFajlLetolteseValasztottHelyre()
        Dim f = Indit(Kozpont, "i8anna", "i8bela")
        Kuld({"i8bela"}, "Szia", Fajl("k/i8a.txt", "alma"))
        Belep(Kozpont, "i8bela")
        Assert.True(Keres(), Nyitott())
        Dim k = Run(Function() Forms().kapfile)
        Assert.Equal({"i8a.txt", "Feladó: i8anna", "Forráshely: \tmp\i8teszt\k", "Szia"}, Run(Function() {k.ListBox1.SelectedItem, k.Label2.Text, k.Label4.Text, k.TextBox1.Text}))
        Run(Sub()
                k.Label6.Text = "Letöltés helye: " & Gyoker & "/le"
                k.Button2.PerformClick()
            End Sub)
        Assert.True(WaitFor(Function() Not k.Visible And f.Enabled), Nyitott())
        Dim l = Run(Function() Forms().lf)
        Assert.Equal("A szinkronizálás a következő fájlt töltötte le: i8a.txt", Run(Function() l.Label1.Text))
        Assert.True(WaitFor(Function() l.Visible And l.Opacity = 1 And l.Height = 100))
        Run(Sub() l.Hide())
        Assert.Equal("alma", IO.File.ReadAllText(Gyoker & "/le/i8a.txt"))
        Assert.False(IO.File.Exists(Gyoker & "/le/i8a.txt.zip"))
        Assert.Null(Szerveren(Kozpont, "i8bela.kapott.skr"))
        Assert.False(Keres())

        ' Without 7za the file stays packed, and the download still ends.
        Kuld({"i8bela"}, "", Fajl("k/i8e.txt", "eper"))
        Assert.True(Keres(), Nyitott())
        Dim hetza = IO.Path.Combine(Folder, "7za.exe")
        IO.File.Move(hetza, hetza & ".nincs")
        Try
            Run(Sub()
                    k.Label6.Text = "Letöltés helye: " & Gyoker & "/le"
                    k.Button2.PerformClick()
                End Sub)
            Assert.NotNull(Answer("hiányzik egy fájl", DialogResult.OK))
            Assert.True(WaitFor(Function() Not k.Visible And f.Enabled), Nyitott())
        Finally
            IO.File.Move(hetza & ".nincs", hetza)
        End Try
        Assert.True(IO.File.Exists(Gyoker & "/le/i8e.txt.zip"))
        Run(Sub() Forms().lf.Hide())
        Assert.Empty(Errors)
    End Sub

    ''' <summary>
    ''' Two of four incoming files chosen (ctrl-click) and downloaded at once: both are unpacked and
    ''' exactly the other two stay. After the notice the login dialog opens usable.
    ''' </summary>
    <Fact>
    Public Sub TobbKijeloltFajlLetoltese()
        Dim f = Indit(Kozpont, "i8anna", "i8bela")
        Kuld({"i8bela"}, "", Fajl("k/i8a.txt", "alma"), Fajl("k/i8b.txt", "banan"), Fajl("k/i8c.txt", "cekla"), Fajl("k/i8d.txt", "dio"))
        Fajl("le/i8a.txt", "regi")
        Belep(Kozpont, "i8bela")
        Assert.True(Keres(), Nyitott())
        Dim k = Run(Function() Forms().kapfile)
        Run(Sub()
                k.ListBox1.ClearSelected()
                k.ListBox1.SetSelected(0, True)
                k.ListBox1.SetSelected(2, True)
                k.Label6.Text = "Letöltés helye: " & Gyoker & "/le"
                k.Button2.PerformClick()
            End Sub)
        ' Keeping the first file leaves the next one's download alone.
        Assert.NotNull(Answer("Felül akarja írni a már meglévő fájlt?", DialogResult.No))
        Assert.True(WaitFor(Function() k.Button2.Enabled And Not k.Panel1.Visible), Nyitott())
        Assert.Equal({"regi", "cekla"}, {"a", "c"}.Select(Function(n) IO.File.ReadAllText(Gyoker & "/le/i8" & n & ".txt")))
        Assert.Empty(IO.Directory.GetFiles(Gyoker & "/le", "*.zip"))
        Assert.Equal({"i8b.txt", "i8d.txt"}, Run(Function() k.ListBox1.Items.Cast(Of String).ToArray()))
        Assert.Equal({"i8b.txt", "i8d.txt"}, Run(Function() k.filek1.Cast(Of String).ToArray()))
        ' A file gone from the server: the one before it is downloaded and leaves the list, it stays.
        f.cseretorol("i8d.txt.zip", "", "", "", "", "")
        Run(Sub()
                k.ListBox1.SetSelected(0, True)
                k.ListBox1.SetSelected(1, True)
                k.Label6.Text = "Letöltés helye: " & Gyoker & "/le"
                k.Button2.PerformClick()
            End Sub)
        Assert.NotNull(Answer("(550)", DialogResult.OK))
        Assert.True(WaitFor(Function() k.Button2.Enabled And Not k.Panel1.Visible), Nyitott())
        Assert.Equal("banan", IO.File.ReadAllText(Gyoker & "/le/i8b.txt"))
        Assert.Equal({"i8d.txt"}, Run(Function() k.ListBox1.Items.Cast(Of String).ToArray()))
        Run(Sub()
                k.Close()
                Forms().lf.Hide()
            End Sub)
        Later(Sub() f.BejelentkezésToolStripMenuItem.PerformClick())
        Assert.True(WaitFor(Function() Forms().bejelentkez.Visible))
        Assert.True(Run(Function() Forms().bejelentkez.Enabled And Forms().bejelentkez.Button2.CanSelect))
        Run(Sub() Forms().bejelentkez.Close())
        Assert.True(WaitFor(Function() Not Forms().bejelentkez.Visible And f.Enabled))
        Assert.Empty(Errors)
    End Sub

    ''' <summary>Picks a user from the address book that gomb opens, after "Lista frissítése".</summary>
    Private Sub Cimjegyzek(ByVal gomb As Button, ByVal nev As String)
        Dim fh = Run(Function() Forms().felhasznalok)
        Dim kesz = False
        Later(Sub()
                  gomb.PerformClick()
                  kesz = True
              End Sub)
        Assert.True(WaitFor(Function() fh.Visible), Nyitott())
        Run(Sub()
                fh.Button2.PerformClick()
                fh.ListBox1.SetSelected(fh.ListBox1.Items.IndexOf(nev), True)
                fh.Button1.PerformClick()
            End Sub)
        Assert.True(WaitFor(Function() kesz And Main.Enabled))
    End Sub

    <Fact>
    Public Sub AutomatikusLetoltesSzabalyokSzerint()
        Dim f = Indit(Kozpont, "i8anna", "i8bela", "i8cili")
        Dim c = Fajl("k/c/i8c.txt", "cekla")
        Dim d = Fajl("k/d/i8d.txt", "dinnye")
        Dim e = Fajl("k/e/i8e.txt", "eper")
        Kuld({"i8bela"}, "", c, d, e)
        ' Bela's machine: c is missing at its source place, e holds an older text.
        IO.File.Delete(Gyoker & "/k/c/i8c.txt")
        IO.File.WriteAllText(Gyoker & "/k/e/i8e.txt", "regi")
        Belep(Kozpont, "i8bela")

        Dim a = Run(Function() Forms().AutoDownloadListForm)
        Run(Sub()
                f.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.PerformClick()
                f.ÍrjaFelülACélhelyenLévőtToolStripMenuItem.PerformClick()
                For Each nev In {"i8c.txt", "i8d.txt"}
                    a.TextBox1.Text = nev
                    a.Button2.PerformClick()
                Next
                a.ListBox1.SelectedItem = "i8c.txt"
                a.CheckBox1.Checked = True
                a.CheckBox2.Checked = True
            End Sub)
        Cimjegyzek(a.Button4, "i8anna")
        Run(Sub()
                a.ListBox1.SelectedItem = "i8d.txt"
                a.CheckBox1.Checked = True
                a.CheckBox2.Checked = True
            End Sub)
        Cimjegyzek(a.Button4, "i8cili")
        Run(Sub()
                a.TextBox2.Text = Gyoker.Replace("/", "\") & "\k\e"
                a.Button5.PerformClick()
                a.CheckBox3.Checked = True
                a.Hide()
            End Sub)
        Assert.Equal({"i8anna|", "i8cili|"}, {f.autlefelh(1), f.autlefelh(2)})

        Assert.True(Keres(), Nyitott())
        Dim k = Run(Function() Forms().kapfile)
        Assert.Equal({"i8d.txt"}, Run(Function() k.ListBox1.Items.Cast(Of String).ToArray()))
        Assert.Equal({"Feladó: i8anna", "Forráshely: \tmp\i8teszt\k\d"}, Run(Function() {k.Label2.Text, k.Label4.Text}))
        Assert.Equal("cekla", IO.File.ReadAllText(Gyoker & "/k/c/i8c.txt"))
        Assert.Equal("eper", IO.File.ReadAllText(Gyoker & "/k/e/i8e.txt"))
        Assert.Equal("A szinkronizálás a következő fájlokat töltötte le: i8c.txt, i8e.txt", Run(Function() Forms().lf.Label1.Text))
        Run(Sub() k.Close())
        Assert.True(WaitFor(Function() Not k.Visible))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub CimjegyzekAKozpontiSzerverFelhasznaloibol()
        Dim f = Indit(Kozpont, "i8anna", "i8bela")
        Kuld({"i8bela"}, "", Fajl("k/i8a.txt", "alma"))
        Dim k = Run(Function() Forms().fajlkuld)
        Run(Sub() f.Button6.PerformClick())
        Cimjegyzek(k.Button2, "i8bela")
        Dim lista = Run(Function() Forms().felhasznalok.ListBox1.Items.Cast(Of String).ToArray())
        Assert.Contains("i8anna", lista)
        Assert.DoesNotContain(lista, Function(n) n.Contains("."))
        Assert.Equal({"i8bela"}, Run(Function() k.ListBox1.Items.Cast(Of String).ToArray()))
        Run(Sub()
                k.Hide()
                f.MódosításokMentéseToolStripMenuItem.PerformClick()
            End Sub)
        Assert.StartsWith("1<>i8bela<>", IO.File.ReadAllText(IO.Path.Combine(Folder, "szinkronizal.skr")))
        Assert.Empty(Errors)
    End Sub

    ''' <summary>
    ''' SFTP: recipients from the server's address book; the counter falls with each recipient and
    ''' the last one (here a rejection) removes the file.
    ''' </summary>
    <Fact>
    Public Sub SftpSzamlaloAzUtolsoLetoltesigEsElutasitas()
        Dim f = Indit(Sftp, "i8anna", "i8bela", "i8cili")
        Dim k = Run(Function() Forms().fajlkuld)
        Run(Sub() f.Button6.PerformClick())
        Cimjegyzek(k.Button2, "i8bela")
        Cimjegyzek(k.Button2, "i8cili")
        Kuld(Nothing, "", Fajl("k/i8a.txt", "alma"))
        Assert.Equal("2", Szerveren(Sftp, "i8a.txt.zip.skr").Trim())

        ' Bela's machine has no such folder: the download to the source place makes it.
        IO.Directory.Delete(Gyoker & "/k", True)
        Belep(Sftp, "i8bela")
        Assert.True(Keres(), Nyitott())
        Dim kf = Run(Function() Forms().kapfile)
        ' Closing the window while the download runs leaves the download as it is.
        Run(Sub()
                kf.CheckBox2.Checked = True
                kf.Button2.PerformClick()
                kf.Close()
            End Sub)
        Assert.True(WaitFor(Function() Not kf.Visible And f.Enabled), Nyitott())
        Assert.Equal("alma", IO.File.ReadAllText(Gyoker & "/k/i8a.txt"))
        Assert.Equal("1", Szerveren(Sftp, "i8a.txt.zip.skr").Trim())

        ' Cili's program has its own kapfile, which has downloaded nothing yet. She rejects the
        ' file, then closes the window with Bela's other file in it while that rejection still runs.
        Kuld({"i8cili"}, "", Fajl("k/i8e.txt", "eper"))
        Run(Sub() Forms().kapfile = Nothing)
        Belep(Sftp, "i8cili")
        Assert.True(Keres(), Nyitott())
        kf = Run(Function() Forms().kapfile)
        Run(Sub()
                kf.ListBox1.ClearSelected()
                kf.ListBox1.SelectedItem = "i8a.txt"
                kf.Button3.PerformClick()
                kf.Close()
            End Sub)
        Assert.True(WaitFor(Function() Not kf.Visible And f.Enabled And Not kf.RejectWorker.IsBusy), Nyitott())
        Assert.Null(Szerveren(Sftp, "i8a.txt.zip.skr"))
        Assert.Null(Szerveren(Sftp, "i8a.txt.zip"))
        Assert.True(WaitFor(Function() Szerveren(Sftp, "i8e.txt.zip") Is Nothing))
        Run(Sub() Forms().lf.Hide())
        ' A central login after an SFTP one sends through the central server.
        f.jelszofeltolt("i8cili", "jelszo", "", "", "", "", "")
        Belep(Kozpont, "i8cili")
        Kuld({"i8anna"}, "", Fajl("k/i8b.txt", "korte"))
        Assert.Equal("1", Szerveren(Kozpont, "i8b.txt.zip.skr").Trim())
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub SajatFtpMappaLetolteseAForrashelyre()
        Dim f = Indit(SajatFtp, "i8anna", "i8bela")
        Dim k = Run(Function() Forms().fajlkuld)
        Run(Sub() f.Button6.PerformClick())
        Cimjegyzek(k.Button2, "i8bela")
        Fajl("k/i8mappa/b.txt", "banan")
        Kuld(Nothing, "", Gyoker.Replace("/", "\") & "\k\i8mappa")
        ' Bela's machine has no such folder.
        IO.Directory.Delete(Gyoker & "/k", True)
        Belep(SajatFtp, "i8bela")
        Assert.True(Keres(), Nyitott())
        Dim kf = Run(Function() Forms().kapfile)
        Run(Sub()
                kf.CheckBox2.Checked = True
                kf.Button2.PerformClick()
            End Sub)
        Assert.True(WaitFor(Function() Not kf.Visible And f.Enabled), Nyitott())
        Assert.Equal("banan", IO.File.ReadAllText(Gyoker & "/k/i8mappa/b.txt"))
        Run(Sub() Forms().lf.Hide())
        Assert.Empty(Errors)
    End Sub

    ''' <summary>"Csak akkor jelezze, ha automatikusan tölti le": the notice follows the automatic download only.</summary>
    <Fact>
    Public Sub ErtesitesCsakAutomatikusLetoltesnel()
        Dim f = Indit(Kozpont, "i8anna", "i8bela")
        Kuld({"i8bela"}, "", Fajl("k/i8a.txt", "alma"), Fajl("k/i8c.txt", "cekla"))
        Belep(Kozpont, "i8bela")
        Dim a = Run(Function() Forms().AutoDownloadListForm)
        Run(Sub()
                f.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.PerformClick()
                f.ÍrjaFelülACélhelyenLévőtToolStripMenuItem.PerformClick()
                f.ToolStripMenuItem10.PerformClick()
                a.TextBox1.Text = "i8c.txt"
                a.Button2.PerformClick()
                a.CheckBox1.Checked = True
                a.Hide()
            End Sub)
        Assert.Equal({False, True, False, False, True, False}, Run(Function() {f.MindigJelezzeToolStripMenuItem.Checked, f.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Checked, f.SohaNeJelezzeToolStripMenuItem.Checked, f.ToolStripMenuItem12.Checked, f.ToolStripMenuItem13.Checked, f.ToolStripMenuItem14.Checked}))

        Assert.True(Keres(), Nyitott())
        Dim l = Run(Function() Forms().lf)
        Assert.Equal("A szinkronizálás a következő fájlokat töltötte le: i8c.txt", Run(Function() l.Label1.Text))
        Dim kf = Run(Function() Forms().kapfile)
        Run(Sub()
                kf.Label6.Text = "Letöltés helye: " & Gyoker & "/le"
                kf.Button2.PerformClick()
            End Sub)
        Assert.True(WaitFor(Function() Not kf.Visible And f.Enabled), Nyitott())
        Assert.Equal("alma", IO.File.ReadAllText(Gyoker & "/le/i8a.txt"))
        Assert.DoesNotContain("i8a.txt", Run(Function() l.Label1.Text))
        Run(Sub() l.Hide())
        Assert.Empty(Errors)
    End Sub

    ''' <summary>
    ''' Timer2 looks every CheckFrequency minutes (here 3 seconds): a record reaches only its
    ''' recipient, once, and later records are found too.
    ''' </summary>
    <Fact>
    Public Sub CsakACimzettLatjaEgyszer()
        Dim f = Indit(Kozpont, "i8anna", "i8bela", "i8cili")
        Kuld({"i8bela"}, "", Fajl("k/i8a.txt", "alma"))
        f.CheckFrequency = 0.05
        Dim kf = Run(Function() Forms().kapfile)
        Belep(Kozpont, "i8cili")
        Assert.False(WaitFor(Function() kf.Visible, 6))
        Belep(Kozpont, "i8bela")
        Assert.True(WaitFor(Function() kf.Visible, 10), Nyitott())
        Assert.Equal({"i8a.txt"}, Run(Function() kf.ListBox1.Items.Cast(Of String).ToArray()))
        Run(Sub() kf.Close())
        Assert.True(WaitFor(Function() Not kf.Visible And f.Enabled))
        Assert.False(WaitFor(Function() kf.Visible, 6))
        ' A new record, as another sender leaves it, is found by the next look.
        Dim uj = IO.Path.Combine(Folder, "i8uj.tmp")
        IO.File.WriteAllText(uj, "i8b.txt<>i8cili<>2026.01.02. 3:04:05<>\tmp\i8b.txt<><>" & vbCrLf)
        f.cserefeltolt(uj, "i8bela.kapott.skr", "", "", "", "", "")
        IO.File.Delete(uj)
        Assert.True(WaitFor(Function() kf.Visible, 10), Nyitott())
        Assert.Equal("Feladó: i8cili", Run(Function() kf.Label2.Text))
        Run(Sub() kf.Close())
        Assert.True(WaitFor(Function() Not kf.Visible And f.Enabled))
        Assert.Empty(Errors)
    End Sub
End Class
