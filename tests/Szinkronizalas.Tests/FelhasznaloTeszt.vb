''' <summary>
''' Issue 4: new user, log in, automatic login, login data, delete user, password change, against
''' the stand-in servers (central ftp.uw.hu, own FTP sajat/sajat, SFTP sftpteszt).
''' </summary>
Public Class FelhasznaloTeszt
    Const Kozponti = "/srv/szinkronizalas/ftp/central/Szinkronizalas/", Sajat = "/srv/szinkronizalas/ftp/sajat/", Sftp = "/home/sftpteszt/"
    Const SajatSor = "<>FTP<>localhost<>sajat<>sajat<><>", SftpSor = "<>SFTP<>localhost<>sftpjelszo<>sftpteszt<>/home/sftpteszt<>"
    ' The first-start settings (ment1) with the window left visible.
    Const Beallitas = "0<>1<>2<>0<>0<>1<>True<>False<>False<>False<>False<>1<><><><><><><><><><><><><><><><>True<>True<>False<><><><>11<>*.exe<>False<>*.pdf<>True<>*.tex;*.bib;*.dvi;<>False<>*.bib<>False<>*.tex<>False<>*.jpg<>False<>*.dvi<>False<>*.txt<>False<>*.rtf<>False<>*.sml<>False<>*.doc;*.docx;*.xls;*.xlsx;*.trf;<>True<>False<>1<>1. feladat<>True<>4<>Outlook Express<>False<>Outlook<>False<>Mozilla Firefox<>False<>Internet Explorer<>False<>0<>0<><>_a¤<>b¤<>c¤<>d¤<>___True<><><><><><>"
    Const Ki = "Szinkronizálás  -  Nincs bejelentkezve", Be = "Szinkronizálás  -  Bejelentkezve: "

    ''' <summary>The program's default form instances of the calling (UI) thread.</summary>
    Private Shared ReadOnly Property Ablak As Global.Szinkronizalas.My.MyProject.MyForms
        Get
            Return Global.Szinkronizalas.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Starts the program with the given sajatfelhasznalo.skr (Nothing: none) and waits for the start's title.</summary>
    Private Function Indit(ByVal sajat As String, ByVal cim As String) As Global.Szinkronizalas.Form1
        Restart("szinkronizal.skr", Beallitas, "sajatfelhasznalo.skr", sajat, "sajatfelhasznalomentve.skr", Nothing)
        Dim f = Main
        Assert.True(WaitFor(Function() f.Text = cim And Not f.STARTING.IsBusy), f.Text)
        Return f
    End Function

    Private Function Felhasznalo(ByVal hely As String, ByVal nev As String, ByVal jelszo As String) As String
        IO.File.WriteAllText(hely & nev & ".skr", jelszo & vbCrLf)
        Return nev & "<>" & jelszo
    End Function

    Private Function SajatSkr() As String
        Return IO.File.ReadAllText(IO.Path.Combine(Folder, "sajatfelhasznalo.skr")).TrimEnd()
    End Function

    ''' <summary>Fills the login dialog (opened by menu) with a sajatfelhasznalo.skr line and presses Bejelentkezés.</summary>
    Private Sub Belep(ByVal menu As ToolStripMenuItem, ByVal sor As String, Optional ByVal auto As Boolean = False)
        Dim m = Split(sor, "<>")
        Later(Sub() menu.PerformClick())
        Assert.True(WaitFor(Function() Ablak.bejelentkez.Visible))
        Run(Sub()
                Dim d = Ablak.bejelentkez
                d.TextBox1.Text = m(0) : d.TextBox2.Text = m(1) : d.CheckBox1.Checked = auto
                d.CheckBox2.Checked = m(2) <> "normal" : d.CheckBox3.Checked = m(2) = "SFTP"
                If m(2) <> "normal" Then d.TextBox3.Text = m(3) : d.TextBox5.Text = m(4) : d.TextBox4.Text = m(5) : d.TextBox6.Text = m(6)
            End Sub)
        Later(Sub() Ablak.bejelentkez.Button2.PerformClick())
    End Sub

    ''' <summary>Closes the dialog and waits until its ShowDialog has ended, so that it can be opened again.</summary>
    Private Sub Becsuk(ByVal d As Form)
        Run(Sub() d.Close())
        Assert.True(WaitFor(Function() Not d.Visible And NoDialog()))
    End Sub

    <Fact>
    Public Sub UjFelhasznaloElsoInditaskorAKozpontiSzerveren()
        IO.File.Delete(Kozponti & "i4uj.skr")
        Restart("szinkronizal.skr", Nothing, "sajatfelhasznalo.skr", Nothing)
        Assert.True(WaitFor(Function() Ablak.ujfelhasznalo.Visible))
        Run(Sub()
                Dim d = Ablak.ujfelhasznalo
                d.TextBox1.Text = "i4uj" : d.TextBox2.Text = "uj1" : d.TextBox3.Text = "uj1"
            End Sub)
        Later(Sub() Ablak.ujfelhasznalo.Button2.PerformClick())
        Dim f = Main
        ' The start logs in with the saved line after the dialog: it ends (START off) before the
        ' user's file goes, or its failing login would show its message over the next test.
        Assert.True(WaitFor(Function() f.Text = Be & "i4uj" And f.Enabled And Not f.START.Enabled), f.Text)
        Assert.Equal("uj1", IO.File.ReadAllLines(Kozponti & "i4uj.skr")(0))
        Assert.Equal("i4uj<>uj1<>normal<>", SajatSkr())
        IO.File.Delete(Kozponti & "i4uj.skr")
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub UjFelhasznaloSftpSzerverenEsAFoglaltNev()
        If IO.File.Exists(Sftp & "i4sftpuj.skr") Then IO.File.Delete(Sftp & "i4sftpuj.skr")
        Dim f = Indit(Nothing, Ki)
        For Each menu In {f.ÚjFelhasználóToolStripMenuItem, f.ToolStripMenuItem8}
            Dim m = menu
            Later(Sub() m.PerformClick())
            Assert.True(WaitFor(Function() Ablak.ujfelhasznalo.Visible))
            Run(Sub()
                    Dim d = Ablak.ujfelhasznalo
                    d.TextBox1.Text = "i4sftpuj" : d.TextBox2.Text = "s1" : d.TextBox3.Text = "s1" : d.CheckBox1.Checked = True : d.CheckBox2.Checked = True
                    d.TextBox4.Text = "localhost" : d.TextBox5.Text = "sftpteszt" : d.TextBox6.Text = "sftpjelszo" : d.TextBox7.Text = "/home/sftpteszt"
                End Sub)
            Later(Sub() Ablak.ujfelhasznalo.Button2.PerformClick())
            If menu Is f.ToolStripMenuItem8 Then
                Assert.NotNull(Answer("Ez a felhasználónév már foglalt!", DialogResult.OK))
                Becsuk(Run(Function() CType(Ablak.ujfelhasznalo, Form)))
            Else
                Assert.True(WaitFor(Function() f.Text = Be & "i4sftpuj" And NoDialog()), f.Text)
                Assert.Equal("s1", IO.File.ReadAllLines(Sftp & "i4sftpuj.skr")(0))
                Assert.Equal("i4sftpuj<>s1" & SftpSor, SajatSkr())
            End If
        Next
        IO.File.Delete(Sftp & "i4sftpuj.skr")
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub BejelentkezesMindHaromSzerverFajtan()
        Dim f = Indit(Nothing, Ki)
        For Each eset In {({f.BejelentkezésToolStripMenuItem, Felhasznalo(Kozponti, "i4be", "k1") & "<>normal<>"}),
                         ({f.ToolStripMenuItem18, Felhasznalo(Sajat, "i4be", "s1") & SajatSor}),
                         ({f.BejelentkezésToolStripMenuItem, Felhasznalo(Sftp, "i4be", "t1") & SftpSor})}
            Run(Sub() f.Text = "")
            Belep(eset(0), eset(1))
            Assert.True(WaitFor(Function() f.Text = Be & "i4be" And Not Ablak.bejelentkez.Visible And f.Enabled And NoDialog()), eset(1))
        Next
        For Each hely In {Kozponti, Sajat, Sftp}
            IO.File.Delete(hely & "i4be.skr")
        Next
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub BejelentkezesRosszJelszovalIsmeretlenNevvelEsKiszolgaloval()
        Dim f = Indit(Nothing, Ki)
        Dim k = Felhasznalo(Kozponti, "i4hiba", "jo")
        For Each eset In {({"i4hiba<>rossz<>normal<>", "A jelszó hibás!"}), ({"i4nincs<>x<>normal<>", "Hibás felhasználónév!"}),
                         ({"i4nincs<>x" & SajatSor, "Hibás felhasználónév!"}), ({"i4nincs<>x<>FTP<>i4nincs.invalid<>sajat<>sajat<><>", "Hibás FTP-adatok!"}),
                         ({"i4nincs<>x" & SftpSor, "Hibás felhasználónév!"})}
            IO.File.WriteAllText(IO.Path.Combine(Folder, "sajatfelhasznalo.skr"), k & "<>normal<>")
            Belep(f.BejelentkezésToolStripMenuItem, eset(0), True)
            Assert.Equal(eset(1), Answer(eset(1), DialogResult.OK))
            Assert.True(WaitFor(Function() f.Text = Ki And Ablak.bejelentkez.Button2.Enabled))
            Assert.Equal("", SajatSkr())
            Becsuk(Run(Function() CType(Ablak.bejelentkez, Form)))
        Next
        IO.File.Delete(Kozponti & "i4hiba.skr")
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AutomatikusBejelentkezesInditaskorEsAKapcsolo()
        Dim sor = Felhasznalo(Sajat, "i4auto", "a1") & SajatSor
        Dim f = Indit(sor, Be & "i4auto")
        Assert.True(Run(Function() f.AutoLoginMenuItem.Checked))
        ' Opening the tray's Beállítások (on hover) shows the same tick.
        Run(Sub() GetType(ToolStripItem).GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.BeállításokToolStripMenuItem1, {New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)}))
        Assert.True(Run(Function() f.ToolStripMenuItem7.Checked))
        Run(Sub() f.ToolStripMenuItem7.PerformClick())
        Assert.Equal("", SajatSkr())
        Run(Sub() f.BeállításokToolStripMenuItem1.PerformClick())
        Assert.False(Run(Function() f.AutoLoginMenuItem.Checked Or f.ToolStripMenuItem7.Checked))
        Run(Sub() f.AutoLoginMenuItem.PerformClick())
        Assert.Equal(sor, SajatSkr())
        Assert.True(Run(Function() f.ToolStripMenuItem7.Checked))

        ' An empty line: the start shows the login dialog, emptied, on the UI thread.
        Run(Sub() Ablak.bejelentkez.TextBox1.Text = "i4regi")
        f = Indit(vbCrLf, Ki)
        Assert.True(WaitFor(Function() Ablak.bejelentkez.Visible))
        Assert.Equal("", Run(Function() Ablak.bejelentkez.TextBox1.Text))
        Becsuk(Run(Function() CType(Ablak.bejelentkez, Form)))
        Assert.True(Run(Function() f.Enabled))
        IO.File.Delete(Sajat & "i4auto.skr")
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub AutomatikusBejelentkezesRosszJelszoval()
        Felhasznalo(Kozponti, "i4autohiba", "a1")
        Restart("szinkronizal.skr", Beallitas, "sajatfelhasznalo.skr", "i4autohiba<>rossz<>normal<>")
        Assert.Equal("A jelszó hibás!", Answer("A jelszó hibás!", DialogResult.OK))
        Dim f = Main
        Assert.True(WaitFor(Function() f.Text = Ki And Not f.STARTING.IsBusy And f.Enabled))
        Assert.Equal("", SajatSkr())
        IO.File.Delete(Kozponti & "i4autohiba.skr")
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub BejelentkezesiAdatokMenteseEsTorlese()
        Dim f = Indit(Felhasznalo(Sajat, "i4adat", "s1") & SajatSor, Be & "i4adat")
        Dim sor = Felhasznalo(Kozponti, "i4adat", "k1") & "<>normal<>"
        Belep(f.BejelentkezésToolStripMenuItem, sor)
        Assert.True(WaitFor(Function() Not Ablak.bejelentkez.Visible And NoDialog()))
        Run(Sub() f.BejelentkezésiAdatokMentéseToolStripMenuItem.PerformClick())
        Dim mentve = IO.Path.Combine(Folder, "sajatfelhasznalomentve.skr")
        Assert.Equal(sor, IO.File.ReadAllText(mentve).TrimEnd())
        Later(Sub() f.BejelentkezésiAdatokTörléseToolStripMenuItem.PerformClick())
        Assert.NotNull(Answer("Biztosan törölni akarja a bejelentkezési adatait?", DialogResult.Yes))
        Assert.True(WaitFor(Function() Not IO.File.Exists(mentve)))
        IO.File.Delete(Sajat & "i4adat.skr")
        IO.File.Delete(Kozponti & "i4adat.skr")
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub FelhasznaloTorleseJelszoEllenorzessel()
        For Each eset In {({Sftp, SftpSor}), ({Kozponti, "<>normal<>"})}
            Dim f = Indit(Felhasznalo(eset(0), "i4tor", "t1") & eset(1), Be & "i4tor")
            Dim menu = If(eset(0) = Sftp, f.ToolStripMenuItem20, f.FELTOR)
            Later(Sub() menu.PerformClick())
            Assert.True(WaitFor(Function() Ablak.tor.Visible))
            For Each jelszo In {"rossz", "t1"}
                Run(Sub() Ablak.tor.TextBox2.Text = jelszo)
                Later(Sub() Ablak.tor.Button1.PerformClick())
                If jelszo = "rossz" Then
                    Assert.NotNull(Answer("A jelszó hibás!", DialogResult.OK))
                Else
                    Assert.NotNull(Answer("Biztosan törli a(z) i4tor felhasználót?", DialogResult.Yes))
                End If
                Assert.True(WaitFor(Function() Ablak.tor.Visible = (jelszo = "rossz")))
                Assert.Equal(jelszo = "rossz", IO.File.Exists(eset(0) & "i4tor.skr"))
            Next
            Assert.True(WaitFor(Function() f.Text = Ki And f.felhasznalonev = "" And f.Enabled))
            Assert.Equal("", SajatSkr())
        Next
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub JelszoModositasaARegiJelszoEllenorzesevel()
        Dim f = Indit(Felhasznalo(Sajat, "i4jelszo", "j1") & SajatSor, Be & "i4jelszo")
        Later(Sub() f.Jelmod.PerformClick())
        Assert.True(WaitFor(Function() Ablak.jelszo.Visible))
        For Each regi In {"rossz", "j1"}
            Run(Sub()
                    Dim d = Ablak.jelszo
                    d.TextBox1.Text = regi : d.TextBox2.Text = "j2" : d.TextBox3.Text = "j2"
                End Sub)
            Later(Sub() Ablak.jelszo.Button1.PerformClick())
            If regi = "rossz" Then Assert.NotNull(Answer("A jelszó hibás!", DialogResult.OK))
            Assert.True(WaitFor(Function() Ablak.jelszo.Visible = (regi = "rossz")))
        Next
        Assert.Equal("j2", IO.File.ReadAllLines(Sajat & "i4jelszo.skr")(0))
        Assert.Equal("i4jelszo<>j2" & SajatSor, SajatSkr())
        Assert.True(Run(Function() f.Enabled))
        IO.File.Delete(Sajat & "i4jelszo.skr")
        Assert.Empty(Errors)
    End Sub
End Class
