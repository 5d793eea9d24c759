''' <summary>
''' Shows a list of incoming files, lets the user download or reject the selected ones, and records
''' download choices in Form1. A download copies the selection and the server settings into fields.
''' FtpDownloadWorker then fetches each file as a .zip and hands it on through the shared allapot
''' string. PollTimer, on the UI thread, turns each handed-on file into an overwrite question and an
''' ArchiveExtractWorker run. allapot goes from "" to LETOLTOTT and KIBONT and back, or ends as
''' HIBA, VEG or VEG1, which re-enables the window and drops the handled items. Rejecting or closing
''' passes the selection to RejectWorker instead and drops the items at once.
''' </summary>
Public Class kapfile

    ''' <summary>
    ''' filek1 to filek5 are parallel 1-based collections: entry n of each describes the same file,
    ''' and filek1 holds the names in ListBox1's order, so list index i maps to collection index i +
    ''' 1.
    ''' </summary>
    Public filek1 As New Collection
    Public filek2 As New Collection
    Public filek3 As New Collection
    Public filek4 As New Collection
    Public filek5 As New Collection
    Dim filename As String
    Dim fhely As String
    ''' <summary>
    ''' Handoff state shared by the download worker, PollTimer and the extractor; "" means the next
    ''' downloaded file may be handed on.
    ''' </summary>
    Dim allapot As String
    Dim ftpjelszo As String
    Dim ftpkiszolgalo As String
    Dim ftpfelhasznalo As String
    ''' <summary>
    ''' kijeloltek and li1selit get the same selected names at positions 0 to hany, so one run
    ''' covers at most 1001 files.
    ''' </summary>
    Dim kijeloltek(1000) As String
    Dim hova As String
    Dim li1selit(1000) As String
    Dim milegyen As String
    Dim protokoll As String
    Dim ftpmappa As String
    ''' <summary>
    ''' Position of the last selected file in li1selit and kijeloltek; -1 when nothing is selected.
    ''' </summary>
    Dim hany As Integer
    ''' <summary>
    ''' Position of the file PollTimer and the extractor are working on; only the download worker
    ''' sets it.
    ''' </summary>
    Dim holtart As Integer
    Dim j As Integer
    ' The running Form1, taken on the UI thread: on a worker "Form1" is a new, empty instance.
    Dim f1 As Form1
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        ListBox1.Enabled = False
        CheckBox1.Enabled = False
        CheckBox2.Enabled = False
        Panel1.Visible = True
        Me.Update()
        ' With CheckBox2 ticked the files go to the source place. Otherwise they go to the folder
        ' in Label6, unless that text contains a dot, in which case the source place is used as
        ' well.
        If CheckBox2.Checked = False Then
            If InStr(Label6.Text, ".") = 0 Then
                hova = Label6.Text.Substring(Len("Letöltés helye: "))
            Else
                hova = Label4.Text.Substring(Len("Forráshely: "))
            End If

        Else
            hova = Label4.Text.Substring(Len("Forráshely: "))
        End If

        Dim n As Integer
        ' The names are copied because the worker runs while the list can change.
        For n = 0 To (ListBox1.SelectedItems.Count - 1)
            If InStr(ListBox1.SelectedItems(n), ".") = 0 Then
                li1selit(n) = ListBox1.SelectedItems(n)
            Else
                li1selit(n) = ListBox1.SelectedItems(n)
            End If
            kijeloltek(n) = ListBox1.SelectedItems(n)
        Next
        hany = ListBox1.SelectedItems.Count - 1
        ' The timer runs before the worker starts, so the first LETOLTOTT hand-off is picked up on
        ' a tick.
        PollTimer.Enabled = True
        ' The worker reads these fields only, never Form1's settings directly.
        ftpfelhasznalo = Form1.FtpUser
        ftpjelszo = Form1.FtpPassword
        ftpkiszolgalo = Form1.FtpHost
        protokoll = Form1.Protocol
        ftpmappa = Form1.szervermappa
        f1 = Form1
        FtpDownloadWorker.RunWorkerAsync()

    End Sub
    ''' <summary>
    ''' Setting SelectedIndex to 0 raises SelectedIndexChanged, which fills the labels; filek1 must
    ''' hold at least one name by then.
    ''' </summary>
    Sub hozzaad()
        For n = 1 To filek1.Count
            Me.ListBox1.Items.Add(filek1(n))
        Next
        ListBox1.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Cuts the last backslash and what follows from the selected filek4 entry. For example,
    ''' "C:\a\b\x.txt" leaves n = "x.txt", and 12 - 5 - 1 = 6 characters give "C:\a\b".
    ''' </summary>
    Private Sub fhelyesit()
        Dim n As String
        fhely = filek4(ListBox1.SelectedIndex + 1)
        n = filek4(ListBox1.SelectedIndex + 1)
        Do While InStr(n, "\") <> 0
            n = n.Substring(InStr(n, "\"))
        Loop
        fhely = fhely.Substring(0, Len(fhely) - Len(n) - 1)
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Under Mono an item being removed is still listed while the selection changes, after its
        ' filek entries are gone.
        If ListBox1.SelectedIndex > -1 And ListBox1.SelectedIndex < filek1.Count Then

            Label2.Text = "Feladó: " & filek2(ListBox1.SelectedIndex + 1)
            Label3.Text = "Dátum: " & filek3(ListBox1.SelectedIndex + 1)
            fhelyesit()
            Label4.Text = "Forráshely: " & fhely

            ' Only the bare label, which has no folder yet, takes the source place; a folder
            ' chosen with Button1 is kept across selections.
            If Label6.Text = "Letöltés helye:" Then
                Label6.Text = "Letöltés helye: " & fhely
            End If

            TextBox1.Text = filek5(ListBox1.SelectedIndex + 1)
        Else
            ' When the selection is out of range, it moves back to the first item, which raises
            ' this handler again.
            If ListBox1.Items.Count > 0 Then
                ListBox1.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ticking means "save where it came from", so browsing is switched off and Label4 is refreshed
    ''' from the selection.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            Button1.Enabled = False
            fhelyesit()
            Label4.Text = "Forráshely: " & fhely
        Else
            Button1.Enabled = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        filename = ""

        On Error GoTo hiba
        ' "D:\" doubles as a sentinel: if the path still reads "D:\" after the dialog, as after
        ' Cancel, nothing is taken, so D:\ itself cannot be chosen.
        FolderBrowserDialog1.SelectedPath = "D:\"
        FolderBrowserDialog1.ShowDialog()


        Me.filename = FolderBrowserDialog1.SelectedPath
        If FolderBrowserDialog1.SelectedPath = "D:\" Then
            filename = ""
        End If
        FolderBrowserDialog1.SelectedPath = "D:\"
        If filename <> "" Then
            Label6.Text = "Letöltés helye: " & filename
        End If
        Exit Sub
hiba:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)

    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' A rejection still running ends first: the worker and its file list are shared.
        Do While RejectWorker.IsBusy
            Application.DoEvents()
        Loop
        Dim n As Integer
        For n = 0 To (ListBox1.SelectedItems.Count - 1)
            If InStr(ListBox1.SelectedItems(n), ".") = 0 Then
                li1selit(n) = ListBox1.SelectedItems(n)
            Else
                li1selit(n) = ListBox1.SelectedItems(n)
            End If
            kijeloltek(n) = ListBox1.SelectedItems(n)
        Next
        hany = ListBox1.SelectedItems.Count - 1
        PollTimer.Enabled = True
        ftpfelhasznalo = Form1.FtpUser
        ftpjelszo = Form1.FtpPassword
        ftpkiszolgalo = Form1.FtpHost
        protokoll = Form1.Protocol
        ftpmappa = Form1.szervermappa
        f1 = Form1
        ' RejectWorker uses the copied names, so the items can be removed right after it starts.
        RejectWorker.RunWorkerAsync()

        kijeloltektorol()

        If ListBox1.Items.Count > 0 Then
            ListBox1.SelectedIndex = 0
        End If
        If ListBox1.Items.Count = 0 Then
            ' Close raises FormClosing, which returns at once because the list is empty.
            Me.Close()
        End If

        If ListBox1.SelectedIndex > -1 Then

            Label2.Text = "Feladó: " & filek2(ListBox1.SelectedIndex + 1)
            Label3.Text = "Dátum: " & filek3(ListBox1.SelectedIndex + 1)
            fhelyesit()
            Label4.Text = "Forráshely: " & fhely
            Label6.Text = "Letöltés helye: " & fhely
            TextBox1.Text = filek5(ListBox1.SelectedIndex + 1)
        Else
            If ListBox1.Items.Count > 0 Then
                ListBox1.SelectedIndex = 0
            End If
        End If

    End Sub
    ''' <summary>
    ''' Removes the chosen items and their filek1..5 entries. The choice is copied first: after
    ''' Items.Remove the selection shifts on Windows but stays where it was under Mono.
    ''' </summary>
    Private Sub kijeloltektorol()
        Dim valasztottak(ListBox1.SelectedItems.Count - 1) As Object
        ListBox1.SelectedItems.CopyTo(valasztottak, 0)
        For Each valasztott As Object In valasztottak
            ' IndexOf gives the item's current position. Removing the same index from all five
            ' collections before the item itself keeps them aligned with the list.
            Dim n As Integer = ListBox1.Items.IndexOf(valasztott) + 1
            filek1.Remove(n)
            filek2.Remove(n)
            filek3.Remove(n)
            filek4.Remove(n)
            filek5.Remove(n)
            ListBox1.Items.Remove(valasztott)
        Next
    End Sub

    ''' <summary>
    ''' Accepts only a single path element: not empty, not "." or "..", and free of characters
    ''' invalid in file names, so separators are rejected.
    ''' </summary>
    Private Function ervenyesnev(ByVal nev As String) As Boolean
        Return Not String.IsNullOrEmpty(nev) AndAlso nev <> "." AndAlso nev <> ".." _
            AndAlso nev.IndexOfAny(IO.Path.GetInvalidFileNameChars()) = -1
    End Function

    ''' <summary>
    ''' Err.Raise(5) passes the failure to the calling worker's On Error handler. That handler shows
    ''' the message and stops the loop, so no path is built from a bad name or folder.
    ''' </summary>
    Private Sub ellenoriz(ByVal nev As String)
        If Not ervenyesnev(nev) OrElse hova Is Nothing OrElse hova.IndexOfAny(IO.Path.GetInvalidPathChars()) <> -1 Then
            Err.Raise(5)
        End If
    End Sub

    Private Sub FtpDownloadWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles FtpDownloadWorker.DoWork
        On Error GoTo hiba
        ' j is a field, so the hiba handler knows which file failed.
        For j = 0 To hany
            ellenoriz(li1selit(j))
            ' An empty host selects the built-in server route; otherwise Protocol chooses between
            ' plain FTP and Form1's sleltolttorolis.
            If ftpkiszolgalo = "" Then
                My.Computer.Network.DownloadFile("ftp://" & "ftpuser:<password>" & "@ftp.uw.hu" & "/Szinkronizalas/" & li1selit(j) & ".zip", hova & "\" & li1selit(j) & ".zip", "", "", False, 100000, True)
            Else
                If protokoll = "FTP" Then
                    ' The credentials travel in the URL, so the user and password arguments are
                    ' empty. The timeout is 100000 ms, and an existing .zip is overwritten.
                    My.Computer.Network.DownloadFile("ftp://" & ftpfelhasznalo & ":" & ftpjelszo & "@" & ftpkiszolgalo & "/" & ftpmappa & "/" & li1selit(j) & ".zip", hova & "\" & li1selit(j) & ".zip", "", "", False, 100000, True)
                Else
                    ' DownloadFile makes a missing target folder; here it is made first.
                    My.Computer.FileSystem.CreateDirectory(hova)
                    f1.sleltolttorolis(ftpkiszolgalo, ftpfelhasznalo, ftpjelszo, ftpmappa & "/" & li1selit(j) & ".zip", hova & "\" & li1selit(j) & ".zip")

                End If
            End If
            ' The previous file is handed on only after PollTimer has taken it and it is unpacked
            ' (or declined): allapot is "" again. allapot is read first: an unpacking that ends
            ' between the two reads still counts as busy until its end is handled.
            While allapot <> "" Or ArchiveExtractWorker.IsBusy = True
            End While
            ' holtart changes only after the wait, so PollTimer and the extractor never see it
            ' move under them.
            holtart = j
            allapot = "LETOLTOTT"


        Next
        Exit Sub
hiba:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        ' The file that failed and those after it are not downloaded: once the one before is
        ' unpacked, PollTimer ends the run for the files before it only.
        While allapot <> "" Or ArchiveExtractWorker.IsBusy = True
        End While
        holtart = j
        allapot = "HIBA"
    End Sub

    ''' <summary>
    ''' The state checks run in sequence within one tick, so a state set by one block is handled by
    ''' the next in the same tick. For example, declining the last file sets VEG1, and the VEG1
    ''' block runs at once.
    ''' </summary>
    Private Sub PollTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PollTimer.Tick
        If allapot = "LETOLTOTT" Then
            ' KIBONT keeps later ticks from handling the same file twice while the question or the
            ' extraction runs.
            allapot = "KIBONT"

            ' A name without a dot is treated as a folder and checked with DirectoryExists, any
            ' other name as a file. Declining deletes the downloaded .zip and frees the hand-off.
            If InStr(kijeloltek(holtart), ".") = 0 Then
                If My.Computer.FileSystem.DirectoryExists(hova & "\" & kijeloltek(holtart)) = True Then
                    If MsgBox("Felül akarja írni a már meglévő mappát?", MsgBoxStyle.YesNo) = vbNo Then
                        If My.Computer.FileSystem.FileExists(hova & "\" & li1selit(holtart) & ".zip") = True Then
                            My.Computer.FileSystem.DeleteFile(hova & "\" & li1selit(holtart) & ".zip")
                        End If
                        If holtart = hany Then allapot = "VEG1" Else allapot = ""
                        Exit Sub
                    End If
                End If
            Else
                If My.Computer.FileSystem.FileExists(hova & "\" & kijeloltek(holtart)) = True Then
                    If MsgBox("Felül akarja írni a már meglévő fájlt?", MsgBoxStyle.YesNo) = vbNo Then
                        If My.Computer.FileSystem.FileExists(hova & "\" & li1selit(holtart) & ".zip") = True Then
                            My.Computer.FileSystem.DeleteFile(hova & "\" & li1selit(holtart) & ".zip")
                        End If
                        If holtart = hany Then allapot = "VEG1" Else allapot = ""
                        Exit Sub
                    End If
                End If
            End If
            ' The archive unpacks into the target folder itself, which is created if missing.
            milegyen = hova & "\"
            If My.Computer.FileSystem.DirectoryExists(milegyen) = False Then
                MkDir(milegyen)
            End If
            ArchiveExtractWorker.RunWorkerAsync()

        End If

        If allapot = "HIBA" Then
            ' This deselects the failed file and every file after it. With hany = 2 and file 1
            ' failing, items 2 and 1 lose their selection, and file 0 stays selected, so the run
            ' ends as VEG. If file 0 fails, nothing stays selected and the run ends as VEG1.
            For n As Integer = hany To holtart Step -1
                ListBox1.SetSelected(ListBox1.Items.IndexOf(kijeloltek(n)), False)
            Next
            If ListBox1.SelectedItems.Count > 0 Then allapot = "VEG" Else allapot = "VEG1"
        End If

        If allapot = "VEG" Then
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            ListBox1.Enabled = True
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
            Panel1.Visible = False
            Me.Update()
            allapot = ""
            PollTimer.Enabled = False


            ' When Form1.jelez is 1, the names of the downloaded files are shown.
            If Form1.jelez = 1 Then
                ' The first time, bejelentkez is shown fully transparent and maximized so that its
                ' size can be stored in ablakmeretx and ablakmerety.
                If Form1.ablakmeretx = 0 Then
                    bejelentkez.Opacity = 0
                    bejelentkez.Visible = True
                    bejelentkez.MaximizeBox = True
                    bejelentkez.WindowState = FormWindowState.Maximized
                    Form1.ablakmeretx = bejelentkez.Size.Width
                    Form1.ablakmerety = bejelentkez.Size.Height
                    bejelentkez.Visible = False
                    ' Under Mono a form once shown modelessly stays disabled in a later ShowDialog,
                    ' so the measured form goes and the login dialog is made anew.
                    bejelentkez.Dispose()
                End If
                Form1.merre = 1
                Form1.NoticeHeight = 0
                ' lf starts at zero size and at 10000,10000 with Form1's fade values reset; LFEL
                ' is switched on once it is shown.
                lf.Height = 0
                lf.Width = 0
                Form1.NoticeWidth = 0
                Form1.FadeLevel = 0
                lf.Top = 10000
                lf.Left = 10000
                ' Several names are joined with ", " and the last is added without a separator.
                If ListBox1.SelectedItems.Count = 1 Then
                    lf.Label1.Text = "A szinkronizálás a következő fájlt töltötte le: " & ListBox1.SelectedItem
                Else
                    lf.Label1.Text = "A szinkronizálás a következő fájltokat töltötte le: "
                    Dim p As Integer
                    For p = 0 To ListBox1.SelectedItems.Count - 2
                        lf.Label1.Text = lf.Label1.Text & ListBox1.SelectedItems(p) & ", "
                    Next
                    lf.Label1.Text = lf.Label1.Text & ListBox1.SelectedItems(ListBox1.SelectedItems.Count - 1)
                End If
                lf.Show()
                lf.Focus()
                Form1.LFEL.Enabled = True
                Form1.AnimationTimer.Enabled = False
            End If

            ' The first empty slot of autle from 1 up takes the first selected name, its folder
            ' and the CheckBox2 state. With slots 1 and 2 filled, dk ends at 3.
            If CheckBox1.Checked = True Then
                Dim dk As Integer
                dk = 1
                Do While Form1.autle(dk) <> ""
                    dk = dk + 1
                Loop
                Form1.autle(dk) = ListBox1.SelectedItem
                Form1.autlehely(dk) = Label6.Text.Substring(Len("Letöltés helye: "))
                Form1.autlech(dk) = CheckBox2.Checked
            End If


            ' Only items still selected are removed, so files deselected after a failure stay in
            ' the list.
            kijeloltektorol()

            If ListBox1.Items.Count > 0 Then
                ListBox1.SelectedIndex = 0
            End If
            If ListBox1.Items.Count = 0 Then
                Me.Close()
            End If
            If ListBox1.Items.Count = 0 Then
                Me.Close()
            End If
        End If

        ' This is the same ending as VEG but without showing the names: it is reached when nothing
        ' was unpacked on the last step or nothing succeeded.
        If allapot = "VEG1" Then
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            ListBox1.Enabled = True
            CheckBox1.Enabled = True
            CheckBox2.Enabled = True
            Panel1.Visible = False
            Me.Update()
            allapot = ""
            PollTimer.Enabled = False
            If CheckBox1.Checked = True Then
                Dim dk As Integer
                dk = 1
                Do While Form1.autle(dk) <> ""
                    dk = dk + 1
                Loop
                Form1.autle(dk) = ListBox1.SelectedItem
                Form1.autlehely(dk) = Label6.Text.Substring(Len("Letöltés helye: "))
                Form1.autlech(dk) = CheckBox2.Checked
            End If


            kijeloltektorol()

            If ListBox1.Items.Count > 0 Then
                ListBox1.SelectedIndex = 0
            End If
            If ListBox1.Items.Count = 0 Then
                Me.Close()
            End If
            If ListBox1.Items.Count = 0 Then
                Me.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' The extractor runs once per hand-off and reads holtart, which stays fixed until it clears
    ''' KIBONT.
    ''' </summary>
    Private Sub ArchiveExtractWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ArchiveExtractWorker.DoWork

        If My.Computer.FileSystem.FileExists(f1.honnanindul & "\7za.exe") = True Then

            ' Runs 7za hidden and waits for it to finish: x extracts with paths, -o sets the
            ' output folder, -r recurses and -y answers every prompt with yes.
            Shell(ControlChars.Quote & f1.honnanindul & "\7za" & ControlChars.Quote & " x " & ControlChars.Quote & hova & "\" & li1selit(holtart) & ".zip" & ControlChars.Quote & " -o" & ControlChars.Quote & milegyen & ControlChars.Quote & " -r -y", AppWinStyle.Hide, True)
            If My.Computer.FileSystem.FileExists(hova & "\" & li1selit(holtart) & ".zip") = True Then
                My.Computer.FileSystem.DeleteFile(hova & "\" & li1selit(holtart) & ".zip")
            End If
            ' VEG is set for the last file, so the KIBONT reset below no longer applies and
            ' PollTimer ends the run.
            If holtart = hany Then allapot = "VEG"
        Else
            MsgBox("Csatlakozzon az internethez, hogy a program frissíthesse magát, mert hiányzik egy fájl!", MsgBoxStyle.Critical)
            If My.Computer.Network.IsAvailable Then
                ' The next run finds 7za.exe in the program folder if this download succeeded.
                f1.letolt("https://downloads.example/Szinkronizalas/7za.exe", f1.honnanindul & "\7za.exe")
            End If
            ' The zip stays as it came; the run still ends with the last file.
            If holtart = hany Then allapot = "VEG"
        End If
        ' Done with this file: the download worker may hand on the next.
        If allapot = "KIBONT" Then allapot = ""
    End Sub

    ''' <summary>
    ''' Only the route through Form1's sleltolttorolis1 does anything; an empty host or plain FTP
    ''' leaves the loop with no work.
    ''' </summary>
    Private Sub RejectWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles RejectWorker.DoWork
        On Error GoTo hiba
        ' Nothing is downloaded here: the counter of a rejected file is fetched into the program's folder.
        hova = f1.honnanindul
        For j = 0 To hany
            ellenoriz(li1selit(j))
            If ftpkiszolgalo = "" Then

            Else
                If protokoll = "FTP" Then

                Else
                    f1.sleltolttorolis1(ftpkiszolgalo, ftpfelhasznalo, ftpjelszo, ftpmappa & "/" & li1selit(j) & ".zip", hova & "\" & li1selit(j) & ".zip")

                End If
            End If
        Next
        Exit Sub
hiba:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Sub

    ' The window is closed, not hidden, when its list is done: under Mono a modal window ended by
    ' Hide leaves the other windows disabled. Closing it then rejects nothing.
    Private Sub kapfile_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ListBox1.Items.Count = 0 Then Exit Sub
        ' While a download runs (Panel1 shows) its files and lists are in use: the window stays.
        If Panel1.Visible Then e.Cancel = True : Exit Sub
        Do While RejectWorker.IsBusy
            Application.DoEvents()
        Loop
        Dim i As Integer
        With ListBox1
            ' Everything still listed is selected so that the rejection below covers all of it.
            ListBox1.SelectedItems.Clear()
            For i = 0 To (.Items.Count - 1)
                ListBox1.SelectedItems.Add(.Items(i))
            Next
        End With
        Dim n As Integer
        For n = 0 To (ListBox1.SelectedItems.Count - 1)
            If InStr(ListBox1.SelectedItems(n), ".") = 0 Then
                li1selit(n) = ListBox1.SelectedItems(n)
            Else
                li1selit(n) = ListBox1.SelectedItems(n)
            End If
            kijeloltek(n) = ListBox1.SelectedItems(n)
        Next
        hany = ListBox1.SelectedItems.Count - 1
        PollTimer.Enabled = True
        ftpfelhasznalo = Form1.FtpUser
        ftpjelszo = Form1.FtpPassword
        ftpkiszolgalo = Form1.FtpHost
        protokoll = Form1.Protocol
        ftpmappa = Form1.szervermappa
        f1 = Form1
        RejectWorker.RunWorkerAsync()

        kijeloltektorol()

        If ListBox1.Items.Count > 0 Then
            ListBox1.SelectedIndex = 0
        End If
        If ListBox1.Items.Count = 0 Then
            ' The close then goes on, because Cancel is left unset.
            Me.Hide()
        End If

        If ListBox1.SelectedIndex > -1 Then

            Label2.Text = "Feladó: " & filek2(ListBox1.SelectedIndex + 1)
            Label3.Text = "Dátum: " & filek3(ListBox1.SelectedIndex + 1)
            fhelyesit()
            Label4.Text = "Forráshely: " & fhely
            Label6.Text = "Letöltés helye: " & fhely
            TextBox1.Text = filek5(ListBox1.SelectedIndex + 1)
        Else
            If ListBox1.Items.Count > 0 Then
                ListBox1.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The startup folder is where ArchiveExtractWorker looks for 7za.exe and where RejectWorker
    ''' stores what it fetches.
    ''' </summary>
    Private Sub kapfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Form1.honnanindul = Application.StartupPath
    End Sub
End Class
