''' <summary>
''' Issue 5: the main window's lists, and Copy, Pack and Unpack, on folders under /tmp/i5teszt_*.
''' </summary>
Public Class ListakMasolasTeszt

    ''' <summary>
    ''' A settings file (betolt's order) with the lists given as "name|tick|path|path…" (paths in
    ''' "/" form; they are stored with "\" as the program stores them) and the two overwrite settings.
    ''' </summary>
    Private Shared Function Beallitas(ByVal szurok() As String, ByVal szuro As Boolean, ByVal feladatok() As String, ByVal programok() As String, ByVal becs() As String, ByVal ujabb As Boolean, ByVal regebbi As Boolean, Optional ByVal formatum As String = "zip") As String
        ' Beallitas writes the settings as fields, each followed by "<>", in the order betolt
        ' reads them; these six leading fields are the same for every test.
        Dim s As String = "0<>1<>2<>0<>0<>1<>"
        ' One True/False field per archive format, always in this order, and True for the one
        ' equal to formatum. With the default "zip" this gives
        ' "True<>False<>False<>False<>False<>".
        For Each t In {"zip", "7z", "gzip", "bzip2", "tar"}
            s &= (t = formatum) & "<>"
        Next
        ' A "1" field and fifteen empty fields come next, then ujabb and regebbi as True/False, in
        ' that order, then a fixed False and empty fields.
        s &= "1<>" & String.Concat(Enumerable.Repeat("<>", 15)) & ujabb & "<>" & regebbi & "<>False<><><><>"
        ' lista writes the entry count, then each entry's name and tick taken from the first two
        ' "|" parts. For {"i5 f1|False", "i5 f2|True"} it gives "2<>i5 f1<>False<>i5 f2<>True<>".
        Dim lista = Function(l() As String) l.Length & "<>" & String.Concat(l.Select(Function(e) e.Split("|"c)(0) & "<>" & e.Split("|"c)(1) & "<>"))
        ' utak writes, for each entry, every part after the second "|" with "/" turned to "\" and
        ' "¤" after it, then "<>" to close the entry, and "_" to close the list. {"x|True|/a/b"}
        ' gives "\a\b¤<>_"; an entry without paths gives just "<>", and an empty list gives "_".
        Dim utak = Function(l() As String) String.Concat(l.Select(Function(e) String.Concat(e.Split("|"c).Skip(2).Select(Function(u) u.Replace("/", "\") & "¤")) & "<>")) & "_"
        ' Names and ticks of all lists come first (filters, then the filter switch, tasks,
        ' programs, a "0" field, then unpack entries). The filters get no path block.
        s &= lista(szurok) & szuro & "<>" & lista(feladatok) & lista(programok) & "0<>" & lista(becs)
        ' The path blocks follow in the same list order as the names, so the n-th block belongs to
        ' the n-th entry of that list.
        Return s & utak(feladatok) & utak(programok) & utak(becs) & "_False<><><><><><>"
    End Function

    ''' <summary>Starts the program afresh with these settings and waits for its start to end.</summary>
    Private Shared Function Indit(ByVal beall As String) As Global.Szinkronizalas.Form1
        ' Names and contents are given in pairs. files.txt is named here because several tests
        ' read it back after a copy to see which files were written.
        Restart("szinkronizal.skr", beall, "sajatfelhasznalo.skr", Nothing, "version.txt", "2", "files.txt", Nothing)
        Dim f = Main
        ' The start counts as ended when the title shows that no one is logged in (note the two
        ' spaces) and ProgressTimer has stopped.
        Assert.True(WaitFor(Function() f.Text = "Szinkronizálás  -  Nincs bejelentkezve" AndAlso Not f.ProgressTimer.Enabled))
        Return f
    End Function

    ''' <summary>A fresh folder /tmp/i5teszt_nev with the files given as "relative path=content".</summary>
    Private Shared Function Mappa(ByVal nev As String, ParamArray ByVal fajlok() As String) As String
        ' The folder is emptied if it is left from an earlier run, so that no old file can pass an
        ' assertion.
        Dim d = IO.Path.Combine(IO.Path.GetTempPath(), "i5teszt_" & nev)
        If IO.Directory.Exists(d) Then IO.Directory.Delete(d, True)
        IO.Directory.CreateDirectory(d)
        For Each f In fajlok
            ' The text before the first "=" is the relative path and the text after it is the
            ' content. "cel/.keep=" writes an empty file, which makes an otherwise empty target
            ' folder exist.
            Dim p = IO.Path.Combine(d, f.Split("="c)(0))
            ' Parent folders of nested paths such as "m/b.txt" are made first, or WriteAllText
            ' would fail.
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(p))
            IO.File.WriteAllText(p, f.Split("="c)(1))
        Next
        Return d
    End Function

    ''' <summary>
    ''' Each path is cut after d and its separator, so d="/tmp/i5teszt_x" turns
    ''' "/tmp/i5teszt_x/cel/a.txt" into "cel/a.txt". Ordinal sorting keeps the order stable for
    ''' array comparisons.
    ''' </summary>
    Private Shared Function Fajlok(ByVal d As String) As String()
        Return IO.Directory.GetFiles(d, "*", IO.SearchOption.AllDirectories).Select(Function(p) p.Substring(d.Length + 1)).OrderBy(Function(p) p, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>
    ''' The form is picked inside the wait, so the one returned is the first visible form whose
    ''' title equals cim at the moment the wait succeeds.
    ''' </summary>
    Private Shared Function Dialogus(ByVal cim As String) As Form
        Dim d As Form = Nothing
        Assert.True(WaitFor(Function()
                                d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Text = cim AndAlso x.Visible)
                                Return d IsNot Nothing
                            End Function))
        Return d
    End Function

    ''' <summary>Chooses ut in the open folder dialog (Mono's "Browse For Folder").</summary>
    Private Shared Sub MappaValaszt(ByVal ut As String)
        Dim d = Dialogus("Browse For Folder")
        Run(Sub()
                ' The dialog form's private "owner" field leads to its FolderBrowserDialog. The
                ' path is set on it directly rather than by walking the folder tree.
                CType(d.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(d), FolderBrowserDialog).SelectedPath = ut
                d.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
            End Sub)
        ' Waiting until the dialog form is no longer modal makes sure its modal loop has ended
        ' before the caller goes on to wait for the job.
        Assert.True(WaitFor(Function() Not d.Modal))
    End Sub

    ''' <summary>Types ut into the open file dialog (Mono's "Open") and opens it.</summary>
    Private Shared Sub FajlValaszt(ByVal ut As String)
        Dim d = Dialogus("Open")
        Run(Sub()
                ' The file name box is the ComboBox that can be typed in; DropDownList boxes, such
                ' as the file type choice, are skipped.
                d.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = ut
                d.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
            End Sub)
        Assert.True(WaitFor(Function() Not d.Modal))
    End Sub

    ''' <summary>Calls a control's protected event method, as the window system would.</summary>
    Private Shared Sub Hiv(ByVal c As Control, ByVal nev As String, ByVal arg As Object)
        ' NonPublic and Instance let GetMethod find protected On* and Process* methods. If no
        ' method has that name, GetMethod gives Nothing and the call fails.
        c.GetType().GetMethod(nev, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {arg})
    End Sub

    Private Shared Sub Kattint(ByVal link As LinkLabel)
        ' The click is raised through OnLinkClicked with the label's first link, since a LinkLabel
        ' has no PerformClick.
        Run(Sub() Hiv(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0))))
    End Sub

    ''' <summary>
    ''' Answers the overwrite question (Form5, shown on a copy worker's thread) with button 1
    ''' (Felülírás), 2 (Megtartás) or 3 (Kihagyás), "always" ticked or not; returns its question.
    ''' </summary>
    Private Shared Function Kerdes(ByVal gomb As Integer, Optional ByVal mindig As Boolean = False) As String
        Dim k As Global.Szinkronizalas.Form5 = Nothing
        Assert.True(WaitFor(Function()
                                ' A Form5 counts as an open question only while it is visible and
                                ' Label2 is not empty. Clearing Label2 after each answer keeps an
                                ' answered window from being taken as the next question.
                                k = Application.OpenForms.OfType(Of Global.Szinkronizalas.Form5).FirstOrDefault(Function(x) x.Visible AndAlso x.Label2.Text <> "")
                                Return k IsNot Nothing
                            End Function), "Nincs kérdés")
        ' The answer is given through k.Invoke, on the thread that owns Form5, because Form5's
        ' controls must be used from that thread.
        Return CStr(k.Invoke(Function()
                                 Dim t = k.Label1.Text
                                 ' Every question must come with "always" unticked, so a tick left
                                 ' over from an earlier answer fails the test here.
                                 Assert.False(k.CheckBox1.Checked)
                                 k.CheckBox1.Checked = mindig
                                 ' Any number other than 1 or 2 presses Button3.
                                 Select Case gomb
                                     Case 1 : k.Button1.PerformClick()
                                     Case 2 : k.Button2.PerformClick()
                                     Case Else : k.Button3.PerformClick()
                                 End Select
                                 k.Label2.Text = ""
                                 Return t
                             End Function))
    End Function

    Private Shared Function VanKerdes() As Boolean
        ' This uses the same test as Kerdes, so a question that has been answered (Label2 cleared)
        ' no longer counts.
        Return Run(Function() Application.OpenForms.OfType(Of Global.Szinkronizalas.Form5).Any(Function(x) x.Visible AndAlso x.Label2.Text <> ""))
    End Function

    ''' <summary>Waits until the copy, pack or unpack job has ended and unlocked the window.</summary>
    Private Shared Sub Vege(ByVal f As Global.Szinkronizalas.Form1)
        ' An idle worker is not enough: the job counts as ended only when ProgressTimer has
        ' stopped and both the menu and GroupBox3 are usable again.
        Assert.True(WaitFor(Function() Not (f.SyncWorker1.IsBusy Or f.SyncWorker2.IsBusy Or f.SyncWorker3.IsBusy Or f.SyncWorker4.IsBusy Or f.PackWorker.IsBusy Or f.Worker10.IsBusy) AndAlso Not f.ProgressTimer.Enabled AndAlso f.MenuStrip1.Enabled AndAlso f.GroupBox3.Enabled))
    End Sub

    ''' <summary>Waits until the archive (7za runs without being waited for) holds these entries.</summary>
    Private Shared Sub Archivum(ByVal archiv As String, ParamArray ByVal elvart() As String)
        Dim van() As String = {}
        WaitFor(Function()
                    If Not IO.File.Exists(archiv) Then Return False
                    ' "l -slt" prints one "Path = " line for each entry, plus one naming the
                    ' archive itself, which is filtered out below.
                    Dim p = Process.Start(New ProcessStartInfo("7za", "l -slt """ & archiv & """") With {.RedirectStandardOutput = True, .UseShellExecute = False})
                    ' Substring(7) drops "Path = ". The entries are sorted ordinally, so callers
                    ' must list the expected names in that order, folders included.
                    van = p.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("Path = ") AndAlso l <> "Path = " & archiv).Select(Function(l) l.Substring(7)).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray()
                    ' The output is read to its end before WaitForExit, so a full output pipe
                    ' cannot stall 7za.
                    p.WaitForExit()
                    ' A listing that fails or differs is retried until the wait runs out.
                    ' WaitFor's result is ignored, so the assertion below shows the last listing
                    ' read.
                    Return p.ExitCode = 0 AndAlso van.SequenceEqual(elvart)
                End Function)
        ' If the archive never appears, van stays empty and the comparison fails with an empty
        ' actual array.
        Assert.Equal(elvart, van)
    End Sub

    <Fact>
    Public Sub Listak_HozzaadasPipaTorlesGorgetes()
        ' Twelve unticked tasks, "i5 feladat 1" to "i5 feladat 12", plus the one added below make
        ' more tasks than there are rows, which gives the wheel something to scroll.
        Dim feladatok = Enumerable.Range(1, 12).Select(Function(i) "i5 feladat " & i & "|False").ToArray()
        Dim f = Indit(Beallitas({"*.txt|False"}, False, feladatok, {}, {}, False, False))
        ' With nothing ticked, Másolás (Button4) starts off.
        Assert.False(Run(Function() f.Button4.Enabled))
        ' Add a task with Enter in the name box (not Másolás, the window's AcceptButton), a program
        ' backup and an unpack entry with OK: all come ticked.
        Run(Sub()
                f.Activate()
                f.Button1.PerformClick()
                f.TextBox5.Text = "i5 uj feladat"
            End Sub)
        ' The Enter must reach TextBox5 while the window has no AcceptButton, or it would press
        ' Másolás. The failure message shows both values.
        Assert.True(WaitFor(Function() f.TextBox5.Focused AndAlso f.AcceptButton Is Nothing, 5), Run(Function() f.TextBox5.Focused & " " & (f.AcceptButton Is Nothing)))
        Later(Sub()
                  ' The Enter is delivered the way the window system would deliver it: first the
                  ' dialog key step, then the key-up.
                  Hiv(f.TextBox5, "ProcessDialogKey", Keys.Enter)
                  Hiv(f.TextBox5, "OnKeyUp", New KeyEventArgs(Keys.Enter))
              End Sub)
        ' The new task is the 13th in TaskNames (counting from 1, after the twelve loaded), and
        ' Panel6, the name panel, closes.
        Assert.True(WaitFor(Function() f.TaskNames(13) = "i5 uj feladat" AndAlso Not f.Panel6.Visible, 5))
        For Each t In {New Tuple(Of Button, String)(f.Button2, "i5 uj program"), New Tuple(Of Button, String)(f.Button17, "i5 uj becs")}
            Run(Sub()
                    t.Item1.PerformClick()
                    f.TextBox5.Text = t.Item2
                    ' Programs and unpack entries are confirmed with Button9 (OK), not with Enter.
                    f.Button9.PerformClick()
                    Assert.False(f.Panel6.Visible)
                End Sub)
        Next
        ' fich(13) is the new task's tick. Button3 (Becsomagolás) and Button15 (Kicsomagolás) are
        ' on because the new program and unpack entries come ticked.
        Assert.True(Run(Function() f.fich(13) AndAlso f.Button4.Enabled AndAlso f.Button3.Enabled AndAlso f.Button15.Enabled))
        Assert.Equal("i5 uj program", Run(Function() f.FirstCheckBox.Text))
        Assert.Equal("i5 uj becs", Run(Function() f.OptionCheckBox1.Text))
        ' The wheel over the task list scrolls it one row a notch.
        Run(Sub()
                ' The mouse must be over Panel2 first; each wheel event then goes to the form with
                ' -120, one notch down.
                Hiv(f.Panel2, "OnMouseEnter", EventArgs.Empty)
                For i = 1 To 2
                    Hiv(f, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120))
                Next
            End Sub)
        ' Two notches move the 13 tasks down two rows: the first row now shows task 3 and the
        ' eleventh row shows task 13.
        Assert.Equal("i5 feladat 3", Run(Function() f.FlagCheckBox1.Text))
        Assert.Equal("i5 uj feladat", Run(Function() f.FlagCheckBox11.Text))
        ' Untick the new task and program: Másolás and Becsomagolás go off; tick again: on.
        Run(Sub()
                f.FlagCheckBox11.Checked = False
                f.FirstCheckBox.Checked = False
            End Sub)
        ' Or evaluates all three, and the assertion needs every one of them to be False.
        Assert.False(Run(Function() f.fich(13) Or f.Button4.Enabled Or f.Button3.Enabled))
        Run(Sub() f.FlagCheckBox11.Checked = True)
        Assert.True(Run(Function() f.Button4.Enabled AndAlso f.Button3.Enabled))
        Run(Sub() f.OptionCheckBox1.Checked = False)
        Assert.False(Run(Function() f.Button15.Enabled))
        Run(Sub() f.OptionCheckBox1.Checked = True)
        Assert.True(Run(Function() f.Button15.Enabled))
        ' Deleting the only unpack entry turns Kicsomagolás off.
        Later(Sub() Kattint(f.ActionLinkLabel1))
        ' Yes confirms the delete of the only unpack entry, after which Kicsomagolás has nothing
        ' left to work on.
        Assert.NotNull(Answer("Biztos benne, törli ezt az elemet?", DialogResult.Yes))
        Assert.True(WaitFor(Function() Not f.Button15.Enabled))
        ' The filter on opens its list; with no extension ticked nothing can be copied.
        Run(Sub() f.CheckBox2.Checked = True)
        ' Turning the filter on makes its list (Panel1) usable. With no extension ticked, both
        ' Másolás and Button13 go off.
        Assert.True(Run(Function() f.Panel1.Enabled AndAlso Not f.Button4.Enabled AndAlso Not f.Button13.Enabled))
        Run(Sub() f.C1.Checked = True)
        ' Ticking C1 sets elemekch(1), the first filter's tick, and turns both buttons back on.
        Assert.True(Run(Function() f.elemekch(1) AndAlso f.Button4.Enabled AndAlso f.Button13.Enabled))
        ' Delete asks first: No keeps the entry, Yes removes it and closes the gap.
        Later(Sub() Kattint(f.FtLinkLabel1))
        Assert.NotNull(Answer("Biztos benne, törli ezt az elemet?", DialogResult.No))
        ' Answering No leaves task 3 in its place.
        Assert.Equal("i5 feladat 3", Run(Function() f.TaskNames(3)))
        Later(Sub() Kattint(f.FtLinkLabel1))
        Assert.NotNull(Answer("Biztos benne, törli ezt az elemet?", DialogResult.Yes))
        ' After Yes the later tasks move up one slot each: task 4 lands in slot 3, and the added
        ' task moves from slot 13 to slot 12.
        Assert.True(WaitFor(Function() f.TaskNames(3) = "i5 feladat 4"))
        Assert.Equal("i5 uj feladat", Run(Function() f.TaskNames(12)))
        Assert.True(WaitFor(Function() f.Enabled))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Szerkesztes_Form2_FajlMappaTorlesAtnevezesMentes()
        Dim d = Mappa("szerk", "a.txt=a", "m/b.txt=b")
        Dim f = Indit(Beallitas({}, False, {"i5 szerk|True|" & d & "/a.txt"}, {}, {}, False, False))
        ' The first task's edit link opens Form2 for that task.
        Kattint(f.SzLinkLabel1)
        Dim f2 = Run(Function() Global.Szinkronizalas.My.MyProject.Forms.Form2)
        Assert.True(WaitFor(Function() f2.Visible))
        ' The button opens a modal folder dialog, so it is pressed from Later, and MappaValaszt
        ' answers the dialog.
        Later(Sub() f2.Button2.PerformClick())
        MappaValaszt(d & "/m")
        Later(Sub() f2.Button1.PerformClick())
        FajlValaszt(d & "/m/b.txt")
        Dim w = d.Replace("/", "\")
        ' szink(1) holds the task's paths in "\" form, each ended by "¤", in the order added: the
        ' loaded file, the chosen folder, then the chosen file.
        Assert.True(WaitFor(Function() f.szink(1) = w & "\a.txt¤" & w & "\m¤" & w & "\m\b.txt¤"), Run(Function() f.szink(1)))
        Run(Sub()
                ' The first path (a.txt) is selected and removed, the task is renamed, and Form2's
                ' changes are applied.
                f2.ListBox1.SelectedIndex = 0
                f2.Button3.PerformClick()
                f2.TextBox1.Text = "i5 szerkesztett"
                f2.Button4.PerformClick()
                f2.Button5.PerformClick()
            End Sub)
        ' With a.txt gone, the chosen folder and file are left in their order.
        Assert.Equal(w & "\m¤" & w & "\m\b.txt¤", Run(Function() f.szink(1)))
        Assert.Equal("i5 szerkesztett", Run(Function() f.FlagCheckBox1.Text))
        Run(Sub() f.MódosításokMentéseToolStripMenuItem.PerformClick())
        Dim mentett = IO.File.ReadAllText(IO.Path.Combine(Folder, "szinkronizal.skr"))
        ' The saved file carries the new name with its tick, in the same form Beallitas writes.
        Assert.Contains("<>i5 szerkesztett<>True<>", mentett)
        ' As the only task's path block, the paths end with "<>" and then the list's closing "_".
        Assert.Contains("<>" & w & "\m¤" & w & "\m\b.txt¤<>_", mentett)
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Atnevezes_HaromListaban()
        Dim f = Indit(Beallitas({}, False, {"i5 f1|False", "i5 f2|False"}, {"i5 p1|False"}, {"i5 b1|False"}, False, False))
        For Each t In {New Tuple(Of Button, String)(f.Button10, "FELADAT"), New Tuple(Of Button, String)(f.Button11, "PROGRAM"), New Tuple(Of Button, String)(f.Button16, "BECS")}
            Later(Sub() t.Item1.PerformClick())
            Dim a = Run(Function() Global.Szinkronizalas.My.MyProject.Forms.atnevez)
            ' a.mit tells which list the rename window was opened for, so the wait also checks
            ' that the right list came up.
            Assert.True(WaitFor(Function() a.Visible AndAlso a.mit = t.Item2))
            Run(Sub()
                    ' The last entry of the list is renamed each time.
                    a.ListBox1.SelectedIndex = a.ListBox1.Items.Count - 1
                    a.TextBox1.Text = "i5 uj " & t.Item2
                    a.Button1.PerformClick()
                    a.Button2.PerformClick()
                End Sub)
            Assert.True(WaitFor(Function() Not a.Modal AndAlso f.Enabled))
        Next
        ' The last task, "i5 f2", is renamed, which shows in the second row; the first task keeps
        ' its name.
        Assert.Equal("i5 uj FELADAT", Run(Function() f.FlagCheckBox2.Text))
        Assert.Equal("i5 f1", Run(Function() f.TaskNames(1)))
        Assert.Equal("i5 uj PROGRAM", Run(Function() f.FirstCheckBox.Text))
        Assert.Equal("i5 uj BECS", Run(Function() f.OptionCheckBox1.Text))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Masolas_MenubolAKijeloltFeladatokEsProgramok()
        Dim d = Mappa("masol", "src/docs/a.tex=a", "src/docs/sub/b.bib=b", "src/note.txt=n", "src/prog/p.ini=p", "src/nem/x.txt=x", "cel/.keep=")
        ' "i5 nem" is unticked, so src/nem must not reach the target. ujabb is True, but no target
        ' file exists, so nothing is asked.
        Dim f = Indit(Beallitas({}, False, {"i5 nem|False|" & d & "/src/nem", "i5 docs|True|" & d & "/src/docs|" & d & "/src/note.txt"}, {"i5 prog|True|" & d & "/src/prog"}, {}, True, False))
        ' The Szinkronizálás menu is opened first; its Másolás item is pressed from Later, because
        ' it opens a modal folder dialog.
        Run(Sub() f.SzinkronizálásToolStripMenuItem.PerformClick())
        Later(Sub() f.MásolásToolStripMenuItem.PerformClick())
        MappaValaszt(d & "/cel")
        Vege(f)
        ' A folder path is copied as a folder of the same name under cel, while note.txt lands
        ' directly in cel.
        Assert.Equal({".keep", "docs/a.tex", "docs/sub/b.bib", "note.txt", "prog/p.ini"}, Fajlok(d & "/cel"))
        Dim w = d.Replace("/", "\") & "\cel\"
        ' files.txt lists the written target paths in "\" form, separated by "|". The list is
        ' sorted, so the copy order does not matter.
        Dim irt = IO.File.ReadAllText(IO.Path.Combine(Folder, "files.txt")).Trim().Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal({w & "docs\a.tex", w & "docs\sub\b.bib", w & "note.txt", w & "prog\p.ini"}, irt.OrderBy(Function(p) p, StringComparer.Ordinal))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Becsomagolas_MenubolUtankentEgyArchivum()
        Dim d = Mappa("csomag", "src/docs/a.tex=a", "src/docs/sub/b.bib=b", "src/note.txt=n", "src/prog/p.ini=p", "masik/docs/c.txt=c", "cel/.keep=")
        ' The format is set to "7z", so each path gets its own ".7z" archive named after the
        ' path's last part.
        Dim f = Indit(Beallitas({}, False, {"i5 docs|True|" & d & "/src/docs|" & d & "/src/note.txt"}, {"i5 prog|True|" & d & "/src/prog|" & d & "/masik/docs"}, {}, False, False, "7z"))
        Run(Sub() f.SzinkronizálásToolStripMenuItem.PerformClick())
        Later(Sub() f.BecsomagolásToolStripMenuItem1.PerformClick())
        MappaValaszt(d & "/cel")
        Vege(f)
        ' Folder entries are listed along with the files, and everything sits under the packed
        ' folder's own name.
        Archivum(d & "/cel/docs.7z", "docs", "docs/a.tex", "docs/sub", "docs/sub/b.bib")
        Archivum(d & "/cel/note.txt.7z", "note.txt")
        Archivum(d & "/cel/prog.7z", "prog", "prog/p.ini")
        ' A second folder named docs gets its own archive.
        Archivum(d & "/cel/docs_.7z", "docs", "docs/c.txt")
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Kicsomagolas_AKijeloltBejegyzesekArchivumai()
        Dim d = Mappa("kicsomag", "src/docs/a.tex=a", "src/docs/sub/b.bib=b", "src/x.txt=x", "cel/.keep=")
        ' The archives are made from src, so their entries are relative ("docs/...", "x.txt").
        Process.Start(New ProcessStartInfo("7za", "a -tzip ../a.zip docs") With {.WorkingDirectory = d & "/src", .UseShellExecute = False}).WaitForExit()
        Process.Start(New ProcessStartInfo("7za", "a -ttar ../b.tar x.txt") With {.WorkingDirectory = d & "/src", .UseShellExecute = False}).WaitForExit()
        ' The b.tar entry is unticked, so only a.zip should be unpacked.
        Dim f = Indit(Beallitas({}, False, {}, {}, {"i5 nem|False|" & d & "/b.tar", "i5 becs|True|" & d & "/a.zip"}, False, False))
        Later(Sub() f.Button15.PerformClick())
        MappaValaszt(d & "/cel")
        Vege(f)
        ' The count is awaited before the exact comparison, since the unpacked files may appear
        ' after Vege returns.
        Assert.True(WaitFor(Function() Fajlok(d & "/cel").Length = 3))
        Assert.Equal({".keep", "docs/a.tex", "docs/sub/b.bib"}, Fajlok(d & "/cel"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Folyamat_APanelMutatjaEsAVegenFeloldja()
        Dim d = Mappa("folyamat", "src/a.txt=uj", "cel/a.txt=regi")
        ' The target is an hour newer, so with ujabb on, the copy stops on a question, which keeps
        ' the job running long enough to be checked.
        IO.File.SetLastWriteTime(d & "/cel/a.txt", DateTime.Now.AddHours(1))
        Dim f = Indit(Beallitas({}, False, {"i5 folyamat|True|" & d & "/src/a.txt"}, {}, {}, True, False))
        Later(Sub() f.Button4.PerformClick())
        MappaValaszt(d & "/cel")
        Assert.True(WaitFor(Function() VanKerdes() AndAlso f.Label2.Text = "Feladat: i5 folyamat"))
        ' While the question is open, the progress panel shows, the menu and both group boxes are
        ' locked, and ProgressTimer runs.
        Assert.True(Run(Function() f.Panel5.Visible AndAlso Not f.MenuStrip1.Enabled AndAlso Not f.GroupBox1.Enabled AndAlso Not f.GroupBox3.Enabled AndAlso f.ProgressTimer.Enabled))
        Kerdes(3)
        Vege(f)
        ' After the end, the panel hides, the controls come back, and the bar is reset to 0.
        Assert.True(Run(Function() Not f.Panel5.Visible AndAlso f.GroupBox1.Enabled AndAlso f.Enabled AndAlso f.ProgressBar1.Value = 0))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Szuro_TobbKiterjesztesesBejegyzesEsKozvetlenFajlok()
        Dim d = Mappa("szuro", "src/d/a.tex=a", "src/d/b.bib=b", "src/d/c.pdf=c", "src/d/e.txt=e", "src/d/al/f.tex=f", "src/d/al/g.pdf=g", "src/h.pdf=h", "src/i.txt=i", "src/j.latex=j", "cel/d/a.tex=cel")
        ' The target a.tex is made an hour newer, so it brings up a question.
        IO.File.SetLastWriteTime(d & "/cel/d/a.tex", DateTime.Now.AddHours(1))
        ' A folder of many subfolders is read whole.
        For i = 1 To 1002
            IO.Directory.CreateDirectory(d & "/src/sok/" & i)
            IO.File.WriteAllText(d & "/src/sok/" & i & "/s.txt", "s")
        Next
        ' "Ha a célhelyen újabb fájl van" alone: SyncLocalFolders with masolas and mappamasol.
        ' A file goes by its extension: j.latex is not a .tex file. Repeated extensions, even two
        ' in a row, are read once: the newer a.tex is asked about once. An entry typed without its
        ' closing ";" is read whole.
        Dim f = Indit(Beallitas({"*.tex;*.bib|True", "*.pdf|False", "*.bib|True", "*.tex|True", "*.txt|True"}, True, {"i5 szuro|True|" & d & "/src/d|" & d & "/src/h.pdf|" & d & "/src/i.txt|" & d & "/src/j.latex|" & d & "/src/sok"}, {}, {}, True, False))
        Later(Sub() f.Button4.PerformClick())
        MappaValaszt(d & "/cel")
        ' The single question, about a.tex, is answered with Kihagyás, so the target keeps "cel".
        Kerdes(3)
        Vege(f)
        ' The listed paths are what gets through: ticked extensions in the folder and its
        ' subfolder, plus i.txt given directly; j.latex and h.pdf are left out.
        Assert.Equal({"d/a.tex", "d/al/f.tex", "d/b.bib", "d/e.txt", "i.txt"}, Fajlok(d & "/cel").Where(Function(p) Not p.StartsWith("sok/")))
        ' All 1002 subfolders' s.txt files are copied, since .txt is ticked.
        Assert.Equal(1002, IO.Directory.GetFiles(d & "/cel/sok", "s.txt", IO.SearchOption.AllDirectories).Length)
        Assert.Equal("cel", IO.File.ReadAllText(d & "/cel/d/a.tex"))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Szuro_HianyzoCelfajlEgyszerAKivalasztottRegebbiMellett()
        ' "Ha a célhelyen régebbi fájl van" alone (SyncLocalFolders with masolasq): a file missing
        ' from the target is copied once, and only through the filter.
        Dim d = Mappa("hianyzo", "src/a.txt=a", "src/b.doc=b", "cel/.keep=")
        ' regebbi is True and ujabb is False. b.doc matches no ticked filter.
        Dim f = Indit(Beallitas({"*.txt|True"}, True, {"i5 hianyzo|True|" & d & "/src/a.txt|" & d & "/src/b.doc"}, {}, {}, False, True))
        Later(Sub() f.Button4.PerformClick())
        MappaValaszt(d & "/cel")
        Vege(f)
        Assert.Equal({".keep", "a.txt"}, Fajlok(d & "/cel"))
        ' Only a.txt is written, once, so files.txt holds one path followed by "|".
        Assert.Equal(d.Replace("/", "\") & "\cel\a.txt|", IO.File.ReadAllText(IO.Path.Combine(Folder, "files.txt")).Trim())
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Felulirás_AHaromValasz()
        ' The second file is in a folder of the task (mappamasol).
        Dim nevek = {"1.txt", "m/2.txt", "3.txt"}
        Dim d = Mappa("harom", "src/1.txt=forras1", "src/m/2.txt=forras2", "src/3.txt=forras3", "cel/1.txt=cel1", "cel/m/2.txt=cel2", "cel/3.txt=cel3")
        For Each n In nevek
            ' Every target is an hour newer than its source, so each of the three files brings up
            ' the newer question.
            IO.File.SetLastWriteTime(d & "/cel/" & n, DateTime.Now.AddHours(1))
        Next
        Dim f = Indit(Beallitas({}, False, {"i5 harom|True|" & d & "/src/1.txt|" & d & "/src/m|" & d & "/src/3.txt"}, {}, {}, True, False))
        Later(Sub() f.Button4.PerformClick())
        MappaValaszt(d & "/cel")
        For i = 1 To 3
            ' The questions come in the task's path order and are answered 1, 2, 3: Felülírás for
            ' 1.txt, Megtartás for m/2.txt, and Kihagyás for 3.txt.
            Assert.Equal("A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?", Kerdes(i))
        Next
        Vege(f)
        ' Felülírás put the source text into 1.txt; m/2.txt and 3.txt keep the target texts.
        Assert.Equal({"forras1", "cel2", "cel3"}, nevek.Select(Function(n) IO.File.ReadAllText(d & "/cel/" & n)).ToArray())
        ' Megtartás wrote the target's text back over the source of m/2.txt, and Kihagyás left
        ' 3.txt alone on both sides.
        Assert.Equal({"forras1", "cel2", "forras3"}, nevek.Select(Function(n) IO.File.ReadAllText(d & "/src/" & n)).ToArray())
        ' files.txt names the files written: the target of Felülírás, the source of Megtartás.
        Dim w = d.Replace("/", "\")
        Assert.Equal(w & "\cel\1.txt|" & w & "\src\m\2.txt|", IO.File.ReadAllText(IO.Path.Combine(Folder, "files.txt")).Trim())
        Assert.True(Run(Function() f.Enabled))
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Felulirás_AKetBeallitasEsAMindig()
        Dim d = Mappa("ket", "src/u1.txt=s", "src/u2.txt=s", "src/r1.txt=s", "src/r2.txt=s", "src/m/u3.txt=s", "src/m/r3.txt=s",
                      "cel/u1.txt=c", "cel/u2.txt=c", "cel/r1.txt=c", "cel/r2.txt=c", "cel/m/u3.txt=c", "cel/m/r3.txt=c")
        ' ido sets each target's time relative to its source's time: +1 hour makes it newer, -1
        ' older, and 0 the same.
        Dim ido = Sub(nevek As String(), orak As Integer)
                      For Each n In nevek
                          IO.File.SetLastWriteTime(d & "/cel/" & n & ".txt", IO.File.GetLastWriteTime(d & "/src/" & n & ".txt").AddHours(orak))
                      Next
                  End Sub
        ' cel returns the target texts in this order: the three "u" files (newer) first, then the
        ' three "r" files (older).
        Dim cel = Function() {"u1", "u2", "m/u3", "r1", "r2", "m/r3"}.Select(Function(n) IO.File.ReadAllText(d & "/cel/" & n & ".txt")).ToArray()
        ido({"u1", "u2", "m/u3"}, 1)
        ido({"r1", "r2", "m/r3"}, -1)
        ' Both overwrite settings start off; the menu clicks below set them.
        Dim f = Indit(Beallitas({}, False, {"i5 ket|True|" & d & "/src/u1.txt|" & d & "/src/r1.txt|" & d & "/src/u2.txt|" & d & "/src/r2.txt|" & d & "/src/m"}, {}, {}, False, False))
        ' The two settings switch on and off from their menu items.
        Run(Sub()
                ' Newer goes on, and older goes on and then off again, to check that a second
                ' click turns it back off.
                f.HaACélhelyenÚjabbFájlVanToolStripMenuItem.PerformClick()
                f.HaACélhelyenRégebbiFájlVanToolStripMenuItem.PerformClick()
                f.HaACélhelyenRégebbiFájlVanToolStripMenuItem.PerformClick()
            End Sub)
        Assert.True(Run(Function() f.HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked AndAlso Not f.HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked))
        Run(Sub() f.HaACélhelyenRégebbiFájlVanToolStripMenuItem.PerformClick())
        ' Both on (snkw): "always" on the newer question answers every newer target, and leaves
        ' the older question to be asked, whose own "always" answers the other older ones.
        Later(Sub() f.Button4.PerformClick())
        MappaValaszt(d & "/cel")
        ' Kihagyás with "always" on the newer question keeps all three "u" targets as "c".
        Assert.Equal("A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?", Kerdes(3, True))
        ' Felülírás with "always" on the older question writes "s" into all three "r" targets.
        Assert.Equal("A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?", Kerdes(1, True))
        Vege(f)
        Assert.Equal({"c", "c", "c", "s", "s", "s"}, cel())
        ' A new run asks again.
        ido({"u1", "u2", "m/u3"}, 0)
        ido({"r1", "r2", "m/r3"}, -1)
        Later(Sub() f.Button4.PerformClick())
        MappaValaszt(d & "/cel")
        ' Two of the three older files are asked about, the second with "always", and after that
        ' nothing more is asked.
        Assert.Equal("A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?", Kerdes(3))
        Kerdes(3, True)
        Vege(f)
        Assert.False(VanKerdes())
        ' Both off (snke): nothing is asked, a newer target is overwritten too.
        ido({"u1"}, 1)
        Run(Sub()
                f.HaACélhelyenÚjabbFájlVanToolStripMenuItem.PerformClick()
                f.HaACélhelyenRégebbiFájlVanToolStripMenuItem.PerformClick()
            End Sub)
        Later(Sub() f.Button4.PerformClick())
        MappaValaszt(d & "/cel")
        Vege(f)
        Assert.False(VanKerdes())
        ' With both settings off, u1 is overwritten with "s" even though it is newer; u2 and m/u3,
        ' with equal times, keep "c".
        Assert.Equal({"s", "c", "c", "s", "s", "s"}, cel())
        Assert.Empty(Errors)
    End Sub

    <Fact>
    Public Sub Becsomagolas_KerdesreEsSzurovel()
        ' Packing through the filter moves the process's current folder (7za's patterns are relative).
        Dim mostani = Environment.CurrentDirectory
        Try
            Dim d = Mappa("csomagszuro", "src/d/a.tex=a", "src/d/c.pdf=c", "src/d/al/b.tex=b", "src/e.txt=e", "cel/.keep=")
            ' The format is tar, and the filter is on with only *.tex ticked.
            Dim f = Indit(Beallitas({"*.tex|True"}, True, {"i5 csomag|True|" & d & "/src/d|" & d & "/src/e.txt"}, {}, {}, True, False, "tar"))
            Later(Sub() f.Button3.PerformClick())
            MappaValaszt(d & "/cel")
            Vege(f)
            ' d.tar holds only the .tex files, and e.txt, which does not match the filter, gets no
            ' archive.
            Archivum(d & "/cel/d.tar", "d/a.tex", "d/al/b.tex")
            Assert.False(IO.File.Exists(d & "/cel/e.txt.tar"))
            ' Without the filter a path whose archive is there is asked about: No keeps the old
            ' archive. One not there yet is made without a question.
            Run(Sub() f.CheckBox2.Checked = False)
            Later(Sub() f.Button3.PerformClick())
            MappaValaszt(d & "/cel")
            ' d.tar already exists, so it is asked about; No keeps the first archive.
            Assert.NotNull(Answer("A célhelyen már van ilyen fájl. Felülírjam?", DialogResult.No))
            Vege(f)
            ' e.txt.tar did not exist yet, so it is made without a question.
            Archivum(d & "/cel/e.txt.tar", "e.txt")
            ' d.tar still holds only the .tex entries, which shows that the No kept the old
            ' archive.
            Archivum(d & "/cel/d.tar", "d/a.tex", "d/al/b.tex")
            Assert.Empty(Errors)
        Finally
            Environment.CurrentDirectory = mostani
        End Try
    End Sub
End Class
