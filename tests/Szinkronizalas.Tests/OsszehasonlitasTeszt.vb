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

    ''' <summary>Clicks c (a control or menu item) and waits until the worker it starts has finished.</summary>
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

    Private Sub Esemeny(ByVal c As Control, ByVal nev As String, ByVal e As EventArgs)
        Run(Sub() GetType(Control).GetMethod(nev, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e}))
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
        Dim f1 = Indit()
        ' The main window's filter on, with *.txt added to the checked extensions.
        Run(Sub()
                f1.CheckBox2.Checked = True
                f1.TextBox1.Text = "*.txt"
                f1.Button5.PerformClick()
            End Sub)
        Dim f = Nyit(f1, bal, jobb)
        Vegig(f, Sub() f.Button3.PerformClick())
        Assert.Equal({"level.txt|J|", "|B|al\jegyzet.txt"}, Sorok(f))
        Assert.Empty(Errors)
    End Sub
End Class
