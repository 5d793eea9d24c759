Imports System.IO
Imports System.Reflection

''' <summary>
''' Issue 9: the compare window (Form9) on two temporary folders, driven through its own buttons
''' and menus.
''' </summary>
Public Class OsszehasonlitasTeszt
    ''' <summary>
    ''' Starts the program with its default settings (which start it in the tray), shows the main
    ''' window as the tray icon does, and drops the compare window of an earlier test.
    ''' </summary>
    Private Function Indit(Optional ByVal friss As Boolean = True) As Global.Szinkronizalas.Form1
        If friss Then
            Restart("szinkronizal.skr", Nothing, "sajatfelhasznalo.skr", Nothing)
            Assert.True(WaitFor(Function() Global.Szinkronizalas.My.MyProject.Forms.ujfelhasznalo.Visible))
            Run(Sub() Global.Szinkronizalas.My.MyProject.Forms.ujfelhasznalo.Hide())
        End If
        Restart()
        Dim f1 = Main
        Assert.True(WaitFor(Function() f1.IsHandleCreated AndAlso Not f1.Visible))
        Run(Sub()
                Dim forms = Global.Szinkronizalas.My.MyProject.Forms
                forms.Form9.Dispose()
                forms.Form9 = Nothing
                f1.Show()
            End Sub)
        Return f1
    End Function

    ''' <summary>Opens the compare window with Button13 on the pair left, right.</summary>
    Private Function Nyit(ByVal f1 As Global.Szinkronizalas.Form1, ByVal bal As String, ByVal jobb As String) As Global.Szinkronizalas.Form9
        Run(Sub()
                f1.balot(1) = bal
                f1.jobbot(1) = jobb
                f1.Button13.PerformClick()
            End Sub)
        Dim f = Run(Function() Global.Szinkronizalas.My.MyProject.Forms.Form9)
        Assert.True(WaitFor(Function() f.Visible))
        Return f
    End Function

    ''' <summary>Two empty folders bal and jobb under a fresh temporary folder.</summary>
    Private Function Mappak(ByVal nev As String) As String
        Dim root = Path.Combine(Path.GetTempPath(), "i9-" & nev)
        If Directory.Exists(root) Then Directory.Delete(root, True)
        Directory.CreateDirectory(Path.Combine(root, "bal"))
        Directory.CreateDirectory(Path.Combine(root, "jobb"))
        Return root
    End Function

    Private Sub Fajl(ByVal p As String, ByVal ido As DateTime)
        Directory.CreateDirectory(Path.GetDirectoryName(p))
        File.WriteAllText(p, p)
        File.SetLastWriteTime(p, ido)
    End Sub

    ''' <summary>Runs katt (a click that compares or copies) and waits until the window is unlocked.</summary>
    Private Sub Vegig(ByVal f As Global.Szinkronizalas.Form9, ByVal katt As Action)
        Run(katt)
        Assert.True(WaitFor(Function() Not f.ProgressTimer.Enabled AndAlso f.Button3.Enabled))
    End Sub

    ''' <summary>The rows on the board: "left name|arrow|right name", J = →, B = ←, S = none.</summary>
    Private Function Sorok(ByVal f As Global.Szinkronizalas.Form9) As String()
        Return Run(Function()
                       Dim le = CType(GetType(Global.Szinkronizalas.Form9).GetField("ListEntries", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), String(,))
                       Dim s As New List(Of String)
                       Dim i = 1
                       Do While le(2, i) <> ""
                           s.Add(le(1, i) & "|" & le(2, i) & "|" & le(3, i))
                           i += 1
                       Loop
                       Return s.ToArray()
                   End Function)
    End Function

    ''' <summary>Raises c's event nev (OnClick, OnMouseWheel, ...) as the user's mouse does.</summary>
    Private Sub Esemeny(ByVal c As Control, ByVal nev As String, ByVal e As EventArgs)
        Run(Sub() GetType(Control).GetMethod(nev, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e}))
    End Sub

    ''' <summary>Clicks c with Shift held, Shift sent as Mono does (KeyValue 65552).</summary>
    Private Sub ShiftKattintas(ByVal f As Global.Szinkronizalas.Form9, ByVal c As Control)
        Esemeny(f, "OnKeyDown", New KeyEventArgs(Keys.ShiftKey Or Keys.Shift))
        Esemeny(c, "OnClick", EventArgs.Empty)
        Esemeny(f, "OnKeyUp", New KeyEventArgs(Keys.ShiftKey))
    End Sub

    ''' <summary>Deletes the selected files with the bin box and Igen, and waits until fajl is gone.</summary>
    Private Sub Torles(ByVal f As Global.Szinkronizalas.Form9, ByVal fajl As String)
        Later(Sub() Esemeny(f.PictureBox4, "OnClick", EventArgs.Empty))
        Assert.NotNull(Answer("Biztosan törölni", DialogResult.Yes))
        Assert.True(WaitFor(Function() Not File.Exists(fajl)))
    End Sub

    ''' <summary>
    ''' Chooses mappa in the folder dialog dlg that katt opens and presses OK, as the user does.
    ''' </summary>
    Private Sub Tallozas(ByVal dlg As FolderBrowserDialog, ByVal mappa As String, ByVal katt As Action)
        Later(katt)
        Dim ablak As Form = Nothing
        Assert.True(WaitFor(Function()
                                ablak = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(d) d.Modal)
                                Return ablak IsNot Nothing
                            End Function))
        Run(Sub()
                dlg.SelectedPath = mappa
                ablak.DialogResult = DialogResult.OK
            End Sub)
    End Sub

    ''' <summary>The folders of a list, joined with ","; to be read on the UI thread.</summary>
    Private Function Lista(ByVal l As ListBox) As String
        Return String.Join(",", l.Items.Cast(Of String))
    End Function

    <Fact>
    Public Sub MappaHozzaadasaTorleseValasztasa_AzEredmenyTorlodik()
        Dim root = Mappak("valaszt")
        Dim bal = Path.Combine(root, "bal"), jobb = Path.Combine(root, "jobb"), uj = Path.Combine(root, "uj")
        Directory.CreateDirectory(uj)
        Fajl(Path.Combine(bal, "a.txt"), DateTime.Now)
        Dim f1 = Indit()
        Dim f = Nyit(f1, bal, jobb)
        Vegig(f, Sub() f.Button3.PerformClick())
        Assert.Single(Sorok(f))
        Tallozas(f.FolderBrowserDialog1, uj, Sub() f.Button1.PerformClick())
        Assert.True(WaitFor(Function() Lista(f.ListBox1) = uj & "," & bal))
        Assert.Equal(uj, Run(Function() CStr(f.ListBox1.SelectedItem)))
        Assert.Equal({uj, bal, ""}, Run(Function() f1.balot.Skip(1).Take(3).ToArray()))
        Assert.Empty(Sorok(f))
        Assert.Equal("", Run(Function() f.BSlot1.Text))
        Assert.False(Run(Function() f.Button4.Enabled))
        ' The menu's Tallózás adds the same way, through the main window's folder dialog.
        Tallozas(f1.FolderBrowserDialog1, jobb, Sub() f.TallózásToolStripMenuItem.PerformClick())
        Assert.True(WaitFor(Function() Lista(f.ListBox1) = jobb & "," & uj & "," & bal))
        ' Törlés removes the chosen folder, also from the saved list.
        Run(Sub() f.Button5.PerformClick())
        Assert.Equal({uj, bal}, Run(Function() f.ListBox1.Items.Cast(Of String).ToArray()))
        Assert.Equal({uj, bal, ""}, Run(Function() f1.balot.Skip(1).Take(3).ToArray()))
        ' Picking the older folder brings it first again.
        Run(Sub() f.ListBox1.SelectedIndex = 1)
        Assert.Equal({bal, uj}, Run(Function() f.ListBox1.Items.Cast(Of String).ToArray()))
        Assert.True(Run(Function() f.Button3.Enabled))
        ' Removing every folder leaves none saved.
        Run(Sub() f.Button5.PerformClick())
        Run(Sub() f.Button5.PerformClick())
        Assert.Equal({"", ""}, Run(Function() f1.balot.Skip(1).Take(2).ToArray()))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub GombbalNyilikBezarasraVisszater_APárokAMentessel()
        Dim root = Mappak("nyit")
        Dim f1 = Indit()
        Run(Sub() f1.balot(2) = Path.Combine(root, "masik"))
        Dim f = Nyit(f1, Path.Combine(root, "bal"), Path.Combine(root, "jobb"))
        Assert.False(Run(Function() f1.Visible))
        Assert.Equal({Path.Combine(root, "bal"), Path.Combine(root, "masik")}, Run(Function() f.ListBox1.Items.Cast(Of String).ToArray()))
        Assert.Equal(Path.Combine(root, "jobb"), Run(Function() CStr(f.ListBox2.SelectedItem)))
        Assert.True(Run(Function() f.Button3.Enabled))
        ' The user picks the other left folder: it becomes the most recent.
        Run(Sub() f.ListBox1.SelectedIndex = 1)
        Run(Sub() f.BezárásToolStripMenuItem.PerformClick())
        Assert.False(Run(Function() f.Visible))
        Assert.True(Run(Function() f1.Visible))
        Run(Sub() f1.MódosításokMentéseToolStripMenuItem.PerformClick())

        f1 = Indit(False)
        Run(Sub() f1.SzinkronizálásToolStripMenuItem1.PerformClick())
        f = Run(Function() Global.Szinkronizalas.My.MyProject.Forms.Form9)
        Assert.True(WaitFor(Function() f.Visible))
        Assert.Equal({Path.Combine(root, "masik"), Path.Combine(root, "bal")}, Run(Function() f.ListBox1.Items.Cast(Of String).ToArray()))
        Assert.Equal(Path.Combine(root, "masik"), Run(Function() CStr(f.ListBox1.SelectedItem)))
        Assert.Equal(Path.Combine(root, "jobb"), Run(Function() CStr(f.ListBox2.SelectedItem)))
        Run(Sub() f.BezárásToolStripMenuItem.PerformClick())
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub OsszehasonlitasNyilai_CsakBalCsakJobbUjabbNyer_HuszMasodpercenBelulEgyenlo()
        Dim root = Mappak("szabaly")
        Dim bal = Path.Combine(root, "bal"), jobb = Path.Combine(root, "jobb")
        Dim t = DateTime.Now.AddHours(-1)
        Fajl(Path.Combine(bal, "csakbal.txt"), t)
        Fajl(Path.Combine(bal, "al", "mely.txt"), t)
        Fajl(Path.Combine(jobb, "csakjobb.txt"), t)
        Fajl(Path.Combine(bal, "balujabb.txt"), t.AddSeconds(30))
        Fajl(Path.Combine(jobb, "balujabb.txt"), t)
        Fajl(Path.Combine(bal, "jobbujabb.txt"), t)
        Fajl(Path.Combine(jobb, "jobbujabb.txt"), t.AddMinutes(5))
        Fajl(Path.Combine(bal, "kozel.txt"), t.AddSeconds(10))
        Fajl(Path.Combine(jobb, "kozel.txt"), t)
        Fajl(Path.Combine(bal, "tegnapi.txt"), t)
        Fajl(Path.Combine(jobb, "tegnapi.txt"), t.AddDays(-1))
        Dim f1 = Indit()
        Run(Sub()
                f1.CheckBox2.Checked = True
                f1.CheckBox2.Checked = False
            End Sub)
        Dim f = Nyit(f1, bal, jobb)
        Vegig(f, Sub() f.ÖsszehasonlításToolStripMenuItem.PerformClick())
        Assert.Equal({"balujabb.txt|J|balujabb.txt", "csakbal.txt|J|", "|B|csakjobb.txt", "jobbujabb.txt|B|jobbujabb.txt", "tegnapi.txt|J|tegnapi.txt", "al\mely.txt|J|"}, Sorok(f))
        Assert.Equal("balujabb.txt", Run(Function() f.BSlot1.Text))
        Assert.Equal("csakjobb.txt", Run(Function() f.InfoLabel3.Text))
        Assert.True(Run(Function() f.Button4.Enabled))
        Assert.False(Run(Function() f.Panel4.Visible))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub OsszehasonlitasSzurovel_CsakABejeloltKiterjesztesek()
        Dim root = Mappak("szuro")
        Dim bal = Path.Combine(root, "bal"), jobb = Path.Combine(root, "jobb")
        Dim t = DateTime.Now.AddHours(-1)
        Fajl(Path.Combine(bal, "level.txt"), t)
        Fajl(Path.Combine(bal, "kep.png"), t)
        Fajl(Path.Combine(jobb, "al", "jegyzet.txt"), t)
        Fajl(Path.Combine(jobb, "al", "adat.dat"), t)
        Fajl(Path.Combine(jobb, "level.txt.bak"), t)
        ' A name shorter than another checked extension, and names with no dot, which "*.*" lists.
        Fajl(Path.Combine(bal, "a.c"), t)
        Fajl(Path.Combine(bal, "OLVASS"), t)
        Fajl(Path.Combine(jobb, "al", "OLVASS"), t)
        Dim f1 = Indit()
        ' The main window's filter on, with *.txt, "*.html;*.c" (typed without its closing ";") and
        ' *.* added to the checked extensions.
        Run(Sub()
                f1.CheckBox2.Checked = True
                f1.TextBox1.Text = "*.txt"
                f1.Button5.PerformClick()
                f1.TextBox1.Text = "*.html;*.c"
                f1.Button5.PerformClick()
                f1.TextBox1.Text = "*.*"
                f1.Button5.PerformClick()
            End Sub)
        Dim f = Nyit(f1, bal, jobb)
        Vegig(f, Sub() f.Button3.PerformClick())
        Assert.Equal({"a.c|J|", "level.txt|J|", "|B|al\jegyzet.txt"}, Sorok(f))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub NyilakValtoztatasa_SorKijeloltekMindenEsSzures()
        Dim root = Mappak("nyilak")
        Dim bal = Path.Combine(root, "bal"), jobb = Path.Combine(root, "jobb")
        Dim t = DateTime.Now.AddHours(-1)
        Fajl(Path.Combine(bal, "a.txt"), t)
        Fajl(Path.Combine(bal, "b.txt"), t)
        Fajl(Path.Combine(jobb, "c.txt"), t)
        Fajl(Path.Combine(bal, "d.txt"), t.AddMinutes(1))
        Fajl(Path.Combine(jobb, "d.txt"), t)
        Dim f1 = Indit()
        Dim f = Nyit(f1, bal, jobb)
        Vegig(f, Sub() f.Button3.PerformClick())
        Assert.Equal({"a.txt|J|", "b.txt|J|", "|B|c.txt", "d.txt|J|d.txt"}, Sorok(f))
        ' One row: its arrow box steps → none ← →, skipping the side that has no file.
        Esemeny(f.FirstPreview, "OnClick", EventArgs.Empty)
        Esemeny(f.PhotoBox4, "OnClick", EventArgs.Empty)
        Assert.Equal({"a.txt|S|", "b.txt|J|", "|B|c.txt", "d.txt|S|d.txt"}, Sorok(f))
        Esemeny(f.FirstPreview, "OnClick", EventArgs.Empty)
        Esemeny(f.PhotoBox4, "OnClick", EventArgs.Empty)
        Assert.Equal({"a.txt|J|", "b.txt|J|", "|B|c.txt", "d.txt|B|d.txt"}, Sorok(f))
        ' The selected rows (a left and a right name): Kijelölt › Üres, Balra, Jobbra, Megfordít.
        Esemeny(f.BSlot2, "OnClick", EventArgs.Empty)
        Esemeny(f.InfoLabel3, "OnClick", EventArgs.Empty)
        Run(Sub() f.ÜresToolStripMenuItem.PerformClick())
        Assert.Equal({"a.txt|J|", "b.txt|S|", "|S|c.txt", "d.txt|B|d.txt"}, Sorok(f))
        Run(Sub() f.BalraToolStripMenuItem.PerformClick())
        Assert.Equal({"a.txt|J|", "b.txt|S|", "|B|c.txt", "d.txt|B|d.txt"}, Sorok(f))
        Run(Sub() f.JobbraToolStripMenuItem.PerformClick())
        Assert.Equal({"a.txt|J|", "b.txt|J|", "|B|c.txt", "d.txt|B|d.txt"}, Sorok(f))
        Esemeny(f, "OnClick", EventArgs.Empty)
        Esemeny(f.InfoLabel4, "OnClick", EventArgs.Empty)
        Run(Sub() f.MegfordítToolStripMenuItem.PerformClick())
        Assert.Equal({"a.txt|J|", "b.txt|J|", "|B|c.txt", "d.txt|J|d.txt"}, Sorok(f))
        ' All rows: Mindent balra, then Mindent jobbra.
        Run(Sub() f.ModeBMenuItem.PerformClick())
        Assert.Equal({"a.txt|S|", "b.txt|S|", "|B|c.txt", "d.txt|B|d.txt"}, Sorok(f))
        Run(Sub() f.ModeJMenuItem.PerformClick())
        Assert.Equal({"a.txt|J|", "b.txt|J|", "|S|c.txt", "d.txt|J|d.txt"}, Sorok(f))
        ' The → box hides the → rows; the menu item shows them again.
        Esemeny(f.PictureBox1, "OnClick", EventArgs.Empty)
        Assert.Equal({"|S|c.txt"}, Sorok(f))
        Assert.Equal("c.txt", Run(Function() f.InfoLabel1.Text))
        Run(Sub() f.JobbNyílToolStripMenuItem.PerformClick())
        Assert.Equal(4, Sorok(f).Length)
        ' With the none box released, a selected row turned to none leaves the board, and the next
        ' selected row is still the one chosen: Megfordít, Üres, then an arrow box.
        For Each valaszt As Action In {Sub() f.MegfordítToolStripMenuItem.PerformClick(), Sub() f.ÜresToolStripMenuItem.PerformClick(), Sub() Esemeny(f.FirstPreview, "OnClick", EventArgs.Empty)}
            Esemeny(f.PictureBox3, "OnClick", EventArgs.Empty)
            Esemeny(f.BSlot1, "OnClick", EventArgs.Empty)
            Esemeny(f.BSlot2, "OnClick", EventArgs.Empty)
            Run(valaszt)
            Assert.Equal({"d.txt|J|d.txt"}, Sorok(f))
            ' The row that took a gone row's place is not left marked.
            Assert.Equal(Color.White, Run(Function() f.BSlot1.BackColor))
            Esemeny(f.PictureBox3, "OnClick", EventArgs.Empty)
            Esemeny(f.BSlot1, "OnClick", EventArgs.Empty)
            Esemeny(f.BSlot2, "OnClick", EventArgs.Empty)
            Run(Sub() f.JobbraToolStripMenuItem.PerformClick())
            Esemeny(f, "OnClick", EventArgs.Empty)
        Next
        Assert.Equal({"a.txt|J|", "b.txt|J|", "|S|c.txt", "d.txt|J|d.txt"}, Sorok(f))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Szinkronizalas_NyilSzerintMasolMajdUresATabla()
        Dim root = Mappak("szinkron")
        Dim bal = Path.Combine(root, "bal"), jobb = Path.Combine(root, "jobb")
        Dim t = DateTime.Now.AddHours(-1)
        Fajl(Path.Combine(bal, "a.txt"), t)
        Fajl(Path.Combine(bal, "al", "m.txt"), t)
        Fajl(Path.Combine(jobb, "c.txt"), t)
        Fajl(Path.Combine(bal, "d.txt"), t.AddMinutes(1))
        Fajl(Path.Combine(jobb, "d.txt"), t)
        Fajl(Path.Combine(bal, "e.txt"), t)
        Fajl(Path.Combine(jobb, "e.txt"), t.AddMinutes(1))
        Fajl(Path.Combine(bal, "marad.txt"), t)
        Dim f1 = Indit()
        Dim f = Nyit(f1, bal, jobb)
        Vegig(f, Sub() f.Button3.PerformClick())
        Assert.Equal({"a.txt|J|", "|B|c.txt", "d.txt|J|d.txt", "e.txt|B|e.txt", "marad.txt|J|", "al\m.txt|J|"}, Sorok(f))
        Esemeny(f.PhotoBox5, "OnClick", EventArgs.Empty)
        Vegig(f, Sub() f.SzinkronizálásToolStripMenuItem1.PerformClick())
        Assert.Equal(Path.Combine(bal, "a.txt"), File.ReadAllText(Path.Combine(jobb, "a.txt")))
        Assert.Equal(Path.Combine(bal, "al", "m.txt"), File.ReadAllText(Path.Combine(jobb, "al", "m.txt")))
        Assert.Equal(Path.Combine(jobb, "c.txt"), File.ReadAllText(Path.Combine(bal, "c.txt")))
        Assert.Equal(Path.Combine(bal, "d.txt"), File.ReadAllText(Path.Combine(jobb, "d.txt")))
        Assert.Equal(Path.Combine(jobb, "e.txt"), File.ReadAllText(Path.Combine(bal, "e.txt")))
        Assert.False(File.Exists(Path.Combine(jobb, "marad.txt")))
        Assert.Empty(Sorok(f))
        Assert.Equal("", Run(Function() f.BSlot1.Text))
        Assert.False(Run(Function() f.Button4.Enabled))
        Assert.False(Run(Function() f.Panel4.Visible))
        Assert.Contains(jobb & "\a.txt|", File.ReadAllText(Path.Combine(Folder, "files.txt")))
        ' The copies keep their dates, so a new comparison finds only the row left out.
        Vegig(f, Sub() f.Button3.PerformClick())
        Assert.Equal({"marad.txt|J|"}, Sorok(f))
        ' A file gone since the comparison is told, and the window is unlocked.
        File.Delete(Path.Combine(bal, "marad.txt"))
        Run(Sub() f.SzinkronizálásToolStripMenuItem1.PerformClick())
        Assert.NotNull(Answer("marad.txt", DialogResult.OK))
        Assert.True(WaitFor(Function() Not f.ProgressTimer.Enabled AndAlso f.Button3.Enabled))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub KijeloltFajlokTorlese_KerdesUtan()
        Dim root = Mappak("torles")
        Dim bal = Path.Combine(root, "bal"), jobb = Path.Combine(root, "jobb")
        Dim t = DateTime.Now.AddHours(-1)
        Fajl(Path.Combine(bal, "a.txt"), t)
        Fajl(Path.Combine(bal, "b.txt"), t.AddMinutes(1))
        Fajl(Path.Combine(jobb, "b.txt"), t)
        Dim f1 = Indit()
        Dim f = Nyit(f1, bal, jobb)
        Vegig(f, Sub() f.Button3.PerformClick())
        Esemeny(f.BSlot1, "OnClick", EventArgs.Empty)
        Later(Sub() Esemeny(f.PictureBox4, "OnClick", EventArgs.Empty))
        Assert.NotNull(Answer("Biztosan törölni kívánja a kijelölt fájlokat?", DialogResult.No))
        Assert.True(WaitFor(Function() Not Application.OpenForms.Cast(Of Form).Any(Function(d) d.Modal)))
        Assert.True(File.Exists(Path.Combine(bal, "a.txt")))
        Later(Sub() Esemeny(f.PictureBox4, "OnClick", EventArgs.Empty))
        Answer("Biztosan törölni", DialogResult.Yes)
        Assert.True(WaitFor(Function() Sorok(f).Length = 1))
        Assert.False(File.Exists(Path.Combine(bal, "a.txt")))
        Assert.Equal({"b.txt|J|b.txt"}, Sorok(f))
        ' The right name of the remaining row, through the menu: the row keeps its left file.
        Esemeny(f.InfoLabel1, "OnClick", EventArgs.Empty)
        Later(Sub() f.KijelöltFájlokTörléseToolStripMenuItem.PerformClick())
        Answer("Biztosan törölni", DialogResult.Yes)
        Assert.True(WaitFor(Function() Sorok(f)(0) = "b.txt|J|"))
        Assert.False(File.Exists(Path.Combine(jobb, "b.txt")))
        Assert.True(File.Exists(Path.Combine(bal, "b.txt")))
        ' With a filter box hiding rows before the chosen one, on either side exactly that row goes.
        Fajl(Path.Combine(jobb, "c.txt"), t)
        Fajl(Path.Combine(bal, "x.txt"), t)
        Fajl(Path.Combine(jobb, "y.txt"), t)
        Vegig(f, Sub() f.Button3.PerformClick())
        Esemeny(f.PictureBox1, "OnClick", EventArgs.Empty)
        Assert.Equal({"|B|c.txt", "|B|y.txt"}, Sorok(f))
        Esemeny(f.InfoLabel2, "OnClick", EventArgs.Empty)
        Torles(f, Path.Combine(jobb, "y.txt"))
        Assert.Equal({"|B|c.txt"}, Sorok(f))
        Esemeny(f.PictureBox1, "OnClick", EventArgs.Empty)
        Esemeny(f.PictureBox2, "OnClick", EventArgs.Empty)
        Assert.Equal({"b.txt|J|", "x.txt|J|"}, Sorok(f))
        Esemeny(f.BSlot2, "OnClick", EventArgs.Empty)
        Torles(f, Path.Combine(bal, "x.txt"))
        Assert.Equal({"b.txt|J|"}, Sorok(f))
        Esemeny(f.PictureBox2, "OnClick", EventArgs.Empty)
        Assert.Equal({"b.txt|J|", "|B|c.txt"}, Sorok(f))
        Assert.Empty(Errors)
    End Sub

    ''' <summary>
    ''' Several files deleted at once, three chosen with a Shift-click: the row of a file on one side
    ''' only goes, a pair whose left file goes turns to ←, and the board holds just the rows the
    ''' remaining files give, which sync copies back.
    ''' </summary>
    <Fact>
    Public Sub TobbKijeloltFajlTorlese_ShiftKattintassal()
        Dim root = Mappak("tobbtorles")
        Dim bal = Path.Combine(root, "bal"), jobb = Path.Combine(root, "jobb")
        Dim t = DateTime.Now.AddHours(-1)
        For Each n In {"a", "b", "c"}
            Fajl(Path.Combine(bal, n & ".txt"), t.AddMinutes(1))
        Next
        For Each n In {"b", "c", "d"}
            Fajl(Path.Combine(jobb, n & ".txt"), t)
        Next
        Dim f1 = Indit()
        Dim f = Nyit(f1, bal, jobb)
        Vegig(f, Sub() f.Button3.PerformClick())
        Assert.Equal({"a.txt|J|", "b.txt|J|b.txt", "c.txt|J|c.txt", "|B|d.txt"}, Sorok(f))
        Esemeny(f.BSlot1, "OnClick", EventArgs.Empty)
        ShiftKattintas(f, f.BSlot3)
        Esemeny(f.InfoLabel4, "OnClick", EventArgs.Empty)
        Torles(f, Path.Combine(jobb, "d.txt"))
        Assert.Equal({"|B|b.txt", "|B|c.txt"}, Sorok(f))
        Assert.Empty(Directory.GetFiles(bal))
        Vegig(f, Sub() f.Button4.PerformClick())
        Assert.Equal(Path.Combine(jobb, "c.txt"), File.ReadAllText(Path.Combine(bal, "c.txt")))
        ' With ← hidden, rows whose arrow turns to ← leave the board and later rows keep their files;
        ' a row whose two files both go is removed.
        For Each n In {"m", "n"}
            Fajl(Path.Combine(bal, n & ".txt"), t.AddMinutes(1))
            Fajl(Path.Combine(jobb, n & ".txt"), t)
        Next
        Fajl(Path.Combine(bal, "z.txt"), t)
        Vegig(f, Sub() f.Button3.PerformClick())
        Esemeny(f.PictureBox2, "OnClick", EventArgs.Empty)
        Assert.Equal({"m.txt|J|m.txt", "n.txt|J|n.txt", "z.txt|J|"}, Sorok(f))
        Esemeny(f.BSlot1, "OnClick", EventArgs.Empty)
        ShiftKattintas(f, f.BSlot2)
        Esemeny(f.InfoLabel2, "OnClick", EventArgs.Empty)
        Torles(f, Path.Combine(jobb, "n.txt"))
        Assert.Equal({"z.txt|J|"}, Sorok(f))
        Esemeny(f.PictureBox2, "OnClick", EventArgs.Empty)
        Assert.Equal({"|B|m.txt", "z.txt|J|"}, Sorok(f))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub GorgetesRamutatasEsDatumMegjelenites()
        Dim root = Mappak("gorget")
        Dim bal = Path.Combine(root, "bal"), jobb = Path.Combine(root, "jobb")
        For i = 1 To 40
            Fajl(Path.Combine(bal, "f" & i.ToString("00") & ".txt"), DateTime.Now)
        Next
        Fajl(Path.Combine(jobb, "zz.txt"), DateTime.Now)
        Dim f1 = Indit()
        Dim f = Nyit(f1, bal, jobb)
        Vegig(f, Sub() f.Button3.PerformClick())
        Assert.True(Run(Function() f.VScrollBar1.Enabled))
        Assert.Equal(25, Run(Function() f.VScrollBar2.Maximum))
        Esemeny(f.Panel1, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 5, 5, -120))
        Assert.Equal("f06.txt", Run(Function() f.BSlot1.Text))
        Assert.Equal(5, Run(Function() f.VScrollBar2.Value))
        ' The wheel stops where the last row is in the last place.
        For i = 1 To 5
            Esemeny(f.StatusStrip1, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 5, 5, -120))
        Next
        Assert.Equal("f17.txt", Run(Function() f.BSlot1.Text))
        Assert.Equal("zz.txt", Run(Function() f.ExtraLabel25.Text))
        ' The right name's tooltip tells its own date and size.
        Assert.StartsWith("zz.txt          Módosítva: ", Run(Function() f.ToolTip1.GetToolTip(f.ExtraLabel25)))
        ' Műveletek › Jobb nyíl hides the → rows as their box does, and shows the rest from the top.
        Run(Sub() f.JobbNyílToolStripMenuItem.PerformClick())
        Assert.Equal("zz.txt", Run(Function() f.InfoLabel1.Text))
        Run(Sub() f.JobbNyílToolStripMenuItem.PerformClick())
        For i = 1 To 5
            Esemeny(f.Panel2, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 120))
        Next
        Assert.Equal("f01.txt", Run(Function() f.BSlot1.Text))
        ' Hover shows the date and size in the status bar; leaving the right list clears it.
        Esemeny(f.BSlot1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
        Assert.StartsWith("Módosítva: " & File.GetLastWriteTime(Path.Combine(bal, "f01.txt")).ToString() & "  -  nincs fájl", Run(Function() f.folyamat.Text))
        Esemeny(f.Panel2, "OnMouseLeave", EventArgs.Empty)
        Assert.Equal("", Run(Function() f.folyamat.Text))
        ' Rámutatásnál: the date pops up by the name; Mindig: it stands after every name; Soha: never.
        Run(Sub() f.SecondMenuItem.PerformClick())
        Esemeny(f.BSlot1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0))
        Assert.True(Run(Function() f.modpan.Visible))
        Esemeny(f.Panel2, "OnMouseLeave", EventArgs.Empty)
        Assert.False(Run(Function() f.modpan.Visible))
        Run(Sub() f.ThirdMenuItem.PerformClick())
        Assert.StartsWith("f01.txt       Módosítva: ", Run(Function() f.BSlot1.Text))
        Run(Sub() f.FirstMenuItem.PerformClick())
        Assert.Equal("f01.txt", Run(Function() f.BSlot1.Text))
        Assert.Equal(0, Run(Function() f1.megjelen))
        Assert.Empty(Errors)
    End Sub
End Class
