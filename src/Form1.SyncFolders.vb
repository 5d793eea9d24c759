Imports System.Collections.ObjectModel
Imports Jscape.Sftp
Imports Jscape.Ssh

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of these four wrappers runs the same local copy with a different pair of copiers; the
    ''' first delegate of each pair receives file paths and the second receives directory paths.
    ''' </summary>
    Private Sub SyncLocalFolders()
        SyncLocalFolders(AddressOf masolasq, AddressOf mappamasolq)
    End Sub

    Private Sub snk()
        SyncLocalFolders(AddressOf masolas, AddressOf mappamasol)
    End Sub

    Private Sub snkw()
        SyncLocalFolders(AddressOf masolasw, AddressOf mappamasolw)
    End Sub

    Private Sub snke()
        SyncLocalFolders(AddressOf masolase, AddressOf mappamasole)
    End Sub

    ''' <summary>
    ''' First empty slot of elemek from 1, that is the count of extension entries plus one.
    ''' </summary>
    Public Function sza() As Double
        ' The result is a Double so callers can compare it with their Double counters; if
        ' elemek(1) is already empty the result is 1 and a loop from 1 up to it does no work.
        sza = 1
        Do Until elemek(sza) = ""
            sza += 1
        Loop
    End Function

    ''' <summary>
    ''' Takes the first extension of RemainingExtensions, the text before its first ";" without the leading
    ''' "*.", and leaves the rest in RemainingExtensions. "*.tex;*.bib;" gives "tex", then "bib". A last
    ''' extension typed without its ";" ("*.doc;*.xls") is read as if it had one.
    ''' </summary>
    Private Function bt1() As String
        If InStr(RemainingExtensions, ";") = 0 Then RemainingExtensions = RemainingExtensions & ";"
        ' With "*.tex;*.bib;", InStr gives the one-based position 6, so Substring(0, 5) is "*.tex"
        ' and Substring(2) drops the first two characters to leave "tex"; each extension therefore
        ' needs at least two characters before its ";".
        bt1 = RemainingExtensions.Substring(0, InStr(RemainingExtensions, ";") - 1).Substring(2)
        ' Because InStr is one-based, its result is the zero-based index just past the ";", so the
        ' remainder here is "*.bib;", and after the last extension it is empty, which ends the
        ' caller's loop.
        RemainingExtensions = RemainingExtensions.Substring(InStr(RemainingExtensions, ";"))
    End Function

    ''' <summary>
    ''' Writes the list of files the last copy wrote (kiment, "path|" each) to files.txt in the
    ''' program's folder.
    ''' </summary>
    Private Sub kim()
        Dim szam As Double
        ' FreeFile supplies a file number not in use, and OpenMode.Output replaces any earlier
        ' files.txt rather than appending to it.
        szam = FreeFile()
        FileOpen(szam, honnanindul & "\files.txt", OpenMode.Output)
        PrintLine(szam, kiment)
        FileClose(szam)
    End Sub

    ''' <summary>
    ''' Copies the checked jobs into the local target in filename, files with fajlmasolo and folders
    ''' with mappamasolo. Nothing is copied when filename is empty, but kim() still runs at the end.
    ''' </summary>
    Private Sub SyncLocalFolders(ByVal fajlmasolo As Action(Of String, String), ByVal mappamasolo As Action(Of String, String))
        ' Cleared first so files.txt reflects only what this run adds to kiment.
        kiment = ""
        If filename <> "" Then
            ' With CheckBox2 unchecked, mindene is set and vege is not rebuilt, so the duplicate
            ' pass below works on whatever vege already holds.
            If CheckBox2.Checked = False Then
                mindene = True
            Else
                mindene = False
                ' BaseCount walks elemek from 1; jj counts ticked entries and NewValue counts the
                ' extra extensions that split entries add beyond one each, so jj + NewValue is
                ' always the next free slot of vege, starting at 0.
                BaseCount = 1
                NewValue = 0
                Dim jj As Double = 0
                ' sza() is called again on every pass, rescanning elemek for its first empty slot;
                ' the loop stops when BaseCount reaches that slot.
                Do While BaseCount <> sza()
                    If elemekch(BaseCount) = True Then
                        If InStr(elemek(BaseCount), ";") <> 0 Then
                            RemainingExtensions = elemek(BaseCount)
                            ' This loop ends only when bt1() leaves RemainingExtensions empty, since nothing
                            ' else in the loop changes it.
                            Do Until RemainingExtensions = ""
                                vege(jj + NewValue) = bt1()
                                NewValue += 1
                            Loop
                            ' Lowered by one because the jj += 1 below already counts one of this
                            ' entry's extensions. For ticked "*.tex;*.bib;" then "*.doc", tex goes
                            ' to vege(0) and bib to vege(1), NewValue ends at 2 and drops to 1 as
                            ' jj becomes 1, doc lands in vege(2), and ExtensionCount becomes 3.
                            NewValue -= 1
                            jj += 1
                        Else
                            ' An entry without ";" is taken whole minus its first two characters,
                            ' so "*.doc" gives "doc".
                            vege(jj + NewValue) = elemek(BaseCount).Substring(2)
                            jj += 1
                        End If
                    End If
                    BaseCount += 1
                Loop
                ' ExtensionCount holds the number of entries written to vege.
                ExtensionCount = jj + NewValue
            End If
            Dim ee As Double = 0
            ' The pass relies on an empty string after the last extension; each vege(ee) is
            ' compared with every earlier slot, and a repeat is removed by shifting the rest left.
            Do Until vege(ee) = ""
                Dim isDuplicate As Boolean = False
                Dim ii As Double = 0
                Do While ii <= ee - 1
                    If vege(ee) = vege(ii) Then
                        isDuplicate = True
                        Exit Do
                    End If
                    ii += 1
                Loop
                If isDuplicate = True Then
                    ExtensionCount -= 1
                    ' Shifting starts at the repeat and copies each following slot one place down
                    ' until it reaches the empty terminator, which is then set empty again.
                    ii = ee
                    Do Until vege(ii) = ""
                        vege(ii) = vege(ii + 1)
                        ii += 1
                    Loop
                    vege(ii) = ""
                    ' ee steps back so the value just shifted into this slot is checked too. With
                    ' tex, bib, tex, the third slot is emptied, ExtensionCount drops from 3 to 2,
                    ' and the pass ends at the new terminator.
                    ee -= 1
                End If
                ee += 1
            Loop
            ' ff gathers the path lists (szink) of ticked tasks and gg their indices so each
            ' task's name can be shown; these Collections are one-based, hence the loop from 1 To
            ' ff.Count.
            Dim ff As New Microsoft.VisualBasic.Collection
            Dim gg As New Microsoft.VisualBasic.Collection
            ' The file jobs run only when HasAnyFileChecked() reports a ticked task. TaskNames, fich
            ' and szink are parallel arrays that end at the first empty name.
            If HasAnyFileChecked() = True Then
                ee = 1
                Do Until TaskNames(ee) = ""
                    If fich(ee) = True Then
                        ff.Add(szink(ee))
                        gg.Add(ee)
                    End If
                    ee += 1
                Loop
                For ee = 1 To ff.Count
                    ' mithajt slots are only written in this file: slots 4 and 5 get short codes
                    ' appended, while slots 1, 2 and 6 are replaced, here with the task's name
                    ' line.
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    mithajt(1) = "L2|Feladat: " & CStr(TaskNames(gg.Item(ee)))
                    masol = CStr(ff.Item(ee))
                    Counter = 0
                    ' Each job string is a list of paths that each end in "¤", as in
                    ' "C:\a¤C:\b.txt¤". This first pass only counts them, giving Counter 2 for
                    ' that example, and the last path must end in "¤" too, since the inner loop
                    ' expects one before the text runs out.
                    Do While Len(masol) <> 0
                        Counter += 1
                        Do While masol.Substring(0, 1) <> "¤"
                            masol = masol.Substring(1)
                        Loop
                        masol = masol.Substring(1)
                    Loop
                    mithajt(2) = "PM|" & CStr(Counter)
                    ' The second pass, over a fresh copy of the same string, cuts the paths one by
                    ' one into masol1 and drops each "¤".
                    masol = CStr(ff.Item(ee))
                    Do While (Len(masol)) <> 0
                        masol1 = ""
                        Do While masol.Substring(0, 1) <> "¤"
                            masol1 = masol1 & masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        Loop
                        masol = masol.Substring(1)
                        masol2 = masol1
                        ' Only an existing directory goes to the folder copier; a file path, or a
                        ' path that no longer exists, goes to the file copier, and both copiers
                        ' receive filename as the target.
                        If My.Computer.FileSystem.DirectoryExists(masol2) Then
                            talalte = False
                        Else
                            talalte = True
                        End If
                        If talalte = True Then
                            fajlmasolo(masol1, filename)
                        Else
                            mappamasolo(masol1, filename)
                        End If
                        ' A step code is appended after each path: PVAL while the bar is below its
                        ' maximum, and PVA0 once it has reached it.
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    Loop
                Next
            End If
            mithajt(6) = "UPD"
            Dim aa As New Microsoft.VisualBasic.Collection
            Dim bb As New Microsoft.VisualBasic.Collection
            ' The ticked path entries run the same way, reading PathItems for names, pich for
            ' ticks and szinkprogram for the ¤ lists, again stopping at the first empty name.
            If HasAnyPathChecked() = True Then
                ee = 1
                Do Until PathItems(ee) = ""
                    If pich(ee) = True Then
                        bb.Add(ee)
                        aa.Add(szinkprogram(ee))
                    End If
                    ee += 1
                Loop
                For ee = 1 To aa.Count
                    mithajt(4) = mithajt(4) & "PVA0"
                    mithajt(5) = mithajt(5) & "PVA0"
                    mithajt(1) = "L2|Feladat: " & CStr(PathItems(bb.Item(ee)))
                    masol = CStr(aa.Item(ee))
                    Counter = 0
                    Do While Len(masol) <> 0
                        Counter += 1
                        Do While masol.Substring(0, 1) <> "¤"
                            masol = masol.Substring(1)
                        Loop
                        masol = masol.Substring(1)
                    Loop
                    mithajt(2) = "PM|" & CStr(Counter)
                    mithajt(6) = "UPD"

                    masol = CStr(aa.Item(ee))
                    Do While Len(masol) <> 0
                        masol1 = ""
                        Do While masol.Substring(0, 1) <> "¤"
                            masol1 = masol1 & masol.Substring(0, 1)
                            masol = masol.Substring(1)
                        Loop
                        masol = masol.Substring(1)
                        masol2 = masol1
                        If My.Computer.FileSystem.DirectoryExists(masol2) Then
                            talalte = False
                        Else
                            talalte = True
                        End If
                        If talalte = True Then
                            fajlmasolo(masol1, filename)
                        Else
                            mappamasolo(masol1, filename)
                        End If
                        If ProgressBar1.Value < ProgressBar1.Maximum Then
                            mithajt(5) = mithajt(5) & "PVAL"
                        Else
                            mithajt(5) = mithajt(5) & "PVA0"
                        End If
                    Loop
                Next
            End If
        End If
        kim()
    End Sub
    ''' <summary>
    ''' Runs the same extension build and job walk as SyncLocalFolders, but with no check on
    ''' filename and no files.txt at the end; each path goes to masolasf or mappamasolf with only
    ''' its source path.
    ''' </summary>
    Private Sub UploadTasksToFtp()
        mithajt(4) = mithajt(4) & "PVA0"
        mithajt(5) = mithajt(5) & "PVA0"
        mithajt(6) = "UPD"
        If CheckBox2.Checked = False Then
            mindene = True
        Else
            mindene = False
            BaseCount = 1
            NewValue = 0
            Dim jj As Double = 0
            Do While BaseCount <> sza()
                If elemekch(BaseCount) = True Then
                    If InStr(elemek(BaseCount), ";") <> 0 Then
                        RemainingExtensions = elemek(BaseCount)
                        Do Until RemainingExtensions = ""
                            vege(jj + NewValue) = bt1()
                            NewValue += 1
                        Loop
                        NewValue -= 1
                        jj += 1
                    Else
                        vege(jj + NewValue) = elemek(BaseCount).Substring(2)
                        jj += 1
                    End If
                End If
                BaseCount += 1
            Loop
            ExtensionCount = jj + NewValue
        End If

        Dim ee As Double = 0
        Do Until vege(ee) = ""
            Dim isDuplicate As Boolean = False
            Dim ii As Double = 0
            Do While ii <= ee - 1
                If vege(ee) = vege(ii) Then
                    isDuplicate = True
                    Exit Do
                End If
                ii += 1
            Loop
            If isDuplicate = True Then
                ExtensionCount -= 1
                ii = ee
                Do Until vege(ii) = ""
                    vege(ii) = vege(ii + 1)
                    ii += 1
                Loop
                vege(ii) = ""
                ee -= 1
            End If
            ee += 1
        Loop

        Dim ff As New Microsoft.VisualBasic.Collection
        Dim gg As New Microsoft.VisualBasic.Collection
        mithajt(6) = "UPD"
        If HasAnyFileChecked() = True Then
            ee = 1
            Do Until TaskNames(ee) = ""
                If fich(ee) = True Then
                    ff.Add(szink(ee))
                    gg.Add(ee)
                End If
                ee += 1
            Loop
            For ee = 1 To ff.Count
                mithajt(4) = mithajt(4) & "PVA0"
                mithajt(5) = mithajt(5) & "PVA0"
                mithajt(1) = "L2|Feladat: " & CStr(TaskNames(gg.Item(ee)))
                ' Here mithajt(6) is set to UPD after nearly every change to the other slots,
                ' whereas the local runner sets it less often.
                mithajt(6) = "UPD"
                masol = CStr(ff.Item(ee))
                Counter = 0
                Do While Len(masol) <> 0
                    Counter += 1
                    Do While masol.Substring(0, 1) <> "¤"
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                Loop
                mithajt(2) = "PM|" & CStr(Counter)
                mithajt(6) = "UPD"
                masol = CStr(ff.Item(ee))
                Do While Len(masol) <> 0
                    masol1 = ""
                    Do While masol.Substring(0, 1) <> "¤"
                        masol1 = masol1 & masol.Substring(0, 1)
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                    masol2 = masol1
                    If My.Computer.FileSystem.DirectoryExists(masol2) Then
                        talalte = False
                    Else
                        talalte = True
                    End If
                    If talalte = True Then
                        masolasf(masol1)
                    Else
                        mappamasolf(masol1)
                    End If
                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        mithajt(5) = mithajt(5) & "PVAL"
                        mithajt(6) = "UPD"
                    Else
                        mithajt(5) = mithajt(5) & "PVA0"
                        mithajt(6) = "UPD"
                    End If
                    ' hiba is not set in this method; once it reads True after an item, the method
                    ' returns at once, leaving the remaining paths and jobs undone and skipping
                    ' the final UPD.
                    If hiba = True Then
                        Exit Sub
                    End If
                Loop
            Next
        End If
        mithajt(6) = "UPD"
        Dim aa As New Microsoft.VisualBasic.Collection
        Dim bb As New Microsoft.VisualBasic.Collection
        If HasAnyPathChecked() = True Then
            ee = 1
            Do Until PathItems(ee) = ""
                If pich(ee) = True Then
                    bb.Add(ee)
                    aa.Add(szinkprogram(ee))
                End If
                ee += 1
            Loop
            For ee = 1 To aa.Count
                mithajt(4) = mithajt(4) & "PVA0"
                mithajt(5) = mithajt(5) & "PVA0"
                mithajt(1) = "L2|Feladat: " & CStr(PathItems(bb.Item(ee)))
                masol = CStr(aa.Item(ee))
                Counter = 0
                Do While Len(masol) <> 0
                    Counter += 1
                    Do While masol.Substring(0, 1) <> "¤"
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                Loop
                mithajt(2) = "PM|" & CStr(Counter)
                mithajt(6) = "UPD"
                masol = CStr(aa.Item(ee))
                Do While Len(masol) <> 0
                    masol1 = ""
                    Do While masol.Substring(0, 1) <> "¤"
                        masol1 = masol1 & masol.Substring(0, 1)
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                    masol2 = masol1
                    If My.Computer.FileSystem.DirectoryExists(masol2) Then
                        talalte = False
                    Else
                        talalte = True
                    End If
                    If talalte = True Then
                        masolasf(masol1)
                    Else
                        mappamasolf(masol1)
                    End If
                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        mithajt(5) = mithajt(5) & "PVAL"
                        mithajt(6) = "UPD"
                    Else
                        mithajt(5) = mithajt(5) & "PVA0"
                        mithajt(6) = "UPD"
                    End If
                    If hiba = True Then
                        Exit Sub
                    End If
                Loop
            Next
        End If
        mithajt(6) = "UPD"
    End Sub
    ''' <summary>
    ''' Creates each level of the remote folder path almappa in turn: "a/b/c" becomes "a/b/c/", and
    ''' MakeDir is called with "a", then "a/b", then "a/b/c".
    ''' </summary>
    Private Sub mappasit(ByVal sftp As Jscape.Sftp.Sftp)
        ' On Error Resume Next lets the chain go on when any MakeDir call fails and keeps such
        ' errors out of the caller's error handler.
        On Error Resume Next
        Dim almappa1 As String
        Dim fmappa As String = ""
        ' The appended "/" makes the last level end like the others, so the InStr search below
        ' finds a separator on every pass.
        almappa1 = almappa & "/"
        Do While almappa1 <> ""
            fmappa = fmappa & almappa1.Substring(0, InStr(almappa1, "/") - 1)
            sftp.MakeDir(fmappa)
            fmappa = fmappa & "/"
            almappa1 = almappa1.Substring(InStr(almappa1, "/"))
        Loop
    End Sub
    ''' <summary>
    ''' Same flow as UploadTasksToFtp, but each item is uploaded over SFTP.
    ''' </summary>
    Private Sub UploadTasksToSftp()
        ' Any error raised here or in a called method jumps to hibak, which shows its text and
        ' disconnects.
        On Error GoTo hibak
        ' The connection uses the BackupSftp host, user and password fields. sftp is tested for
        ' Nothing in hibak because an error may come before it is assigned.
        Dim param As SshParameters = New SshParameters(BackupSftpHost, BackupSftpUser, BackupSftpPassword)
        Dim sftp As Jscape.Sftp.Sftp = New Jscape.Sftp.Sftp(param)
        sftp.LicenseKey = jscape
        sftp.Connect()
        ' The remote folder chain is made once before any upload, on the same connection that
        ' every smasolasf and smappamasolf call then reuses.
        mappasit(sftp)
        mithajt(4) = mithajt(4) & "PVA0"
        mithajt(5) = mithajt(5) & "PVA0"
        mithajt(6) = "UPD"
        ' The extension list is rebuilt and deduplicated exactly as in SyncLocalFolders, but after
        ' the connection is open, so an error here also reaches hibak and closes it.
        If CheckBox2.Checked = False Then
            mindene = True
        Else
            mindene = False
            BaseCount = 1
            NewValue = 0
            Dim jj As Double = 0
            Do While BaseCount <> sza()
                If elemekch(BaseCount) = True Then
                    If InStr(elemek(BaseCount), ";") <> 0 Then
                        RemainingExtensions = elemek(BaseCount)
                        Do Until RemainingExtensions = ""
                            vege(jj + NewValue) = bt1()
                            NewValue += 1
                        Loop
                        NewValue -= 1
                        jj += 1
                    Else
                        vege(jj + NewValue) = elemek(BaseCount).Substring(2)
                        jj += 1
                    End If
                End If
                BaseCount += 1
            Loop
            ExtensionCount = jj + NewValue
        End If

        Dim ee As Double = 0
        Do Until vege(ee) = ""
            Dim isDuplicate As Boolean = False
            Dim ii As Double = 0
            Do While ii <= ee - 1
                If vege(ee) = vege(ii) Then
                    isDuplicate = True
                    Exit Do
                End If
                ii += 1
            Loop
            If isDuplicate = True Then
                ExtensionCount -= 1
                ii = ee
                Do Until vege(ii) = ""
                    vege(ii) = vege(ii + 1)
                    ii += 1
                Loop
                vege(ii) = ""
                ee -= 1
            End If
            ee += 1
        Loop

        Dim ff As New Microsoft.VisualBasic.Collection
        Dim gg As New Microsoft.VisualBasic.Collection
        mithajt(6) = "UPD"
        If HasAnyFileChecked() = True Then
            ee = 1
            Do Until TaskNames(ee) = ""
                If fich(ee) = True Then
                    ff.Add(szink(ee))
                    gg.Add(ee)
                End If
                ee += 1
            Loop
            For ee = 1 To ff.Count
                mithajt(4) = mithajt(4) & "PVA0"
                mithajt(5) = mithajt(5) & "PVA0"
                mithajt(1) = "L2|Feladat: " & CStr(TaskNames(gg.Item(ee)))
                mithajt(6) = "UPD"
                masol = CStr(ff.Item(ee))
                Counter = 0
                Do While Len(masol) <> 0
                    Counter += 1
                    Do While masol.Substring(0, 1) <> "¤"
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                Loop
                mithajt(2) = "PM|" & CStr(Counter)
                mithajt(6) = "UPD"
                masol = CStr(ff.Item(ee))
                Do While Len(masol) <> 0
                    masol1 = ""
                    Do While masol.Substring(0, 1) <> "¤"
                        masol1 = masol1 & masol.Substring(0, 1)
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                    masol2 = masol1
                    If My.Computer.FileSystem.DirectoryExists(masol2) Then
                        talalte = False
                    Else
                        talalte = True
                    End If
                    If talalte = True Then
                        ' Files and directories are passed with the open connection rather than a
                        ' target path.
                        smasolasf(masol1, sftp)
                    Else
                        smappamasolf(masol1, sftp)
                    End If
                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        mithajt(5) = mithajt(5) & "PVAL"
                        mithajt(6) = "UPD"
                    Else
                        mithajt(5) = mithajt(5) & "PVA0"
                        mithajt(6) = "UPD"
                    End If
                    ' On hiba the connection is closed before returning, since the Disconnect at
                    ' the normal end is skipped.
                    If hiba = True Then
                        sftp.Disconnect()
                        Exit Sub
                    End If
                Loop
            Next
        End If
        mithajt(6) = "UPD"

        Dim aa As New Microsoft.VisualBasic.Collection
        Dim bb As New Microsoft.VisualBasic.Collection
        If HasAnyPathChecked() = True Then
            ee = 1
            Do Until PathItems(ee) = ""
                If pich(ee) = True Then
                    bb.Add(ee)
                    aa.Add(szinkprogram(ee))
                End If
                ee += 1
            Loop
            For ee = 1 To aa.Count
                mithajt(4) = mithajt(4) & "PVA0"
                mithajt(5) = mithajt(5) & "PVA0"
                mithajt(1) = "L2|Feladat: " & CStr(PathItems(bb.Item(ee)))
                masol = CStr(aa.Item(ee))
                Counter = 0
                Do While Len(masol) <> 0
                    Counter += 1
                    Do While masol.Substring(0, 1) <> "¤"
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                Loop
                mithajt(2) = "PM|" & CStr(Counter)
                mithajt(6) = "UPD"
                masol = CStr(aa.Item(ee))
                Do While Len(masol) <> 0
                    masol1 = ""
                    Do While masol.Substring(0, 1) <> "¤"
                        masol1 = masol1 & masol.Substring(0, 1)
                        masol = masol.Substring(1)
                    Loop
                    masol = masol.Substring(1)
                    masol2 = masol1
                    If My.Computer.FileSystem.DirectoryExists(masol2) Then
                        talalte = False
                    Else
                        talalte = True
                    End If
                    If talalte = True Then
                        smasolasf(masol1, sftp)
                    Else
                        smappamasolf(masol1, sftp)
                    End If
                    If ProgressBar1.Value < ProgressBar1.Maximum Then
                        mithajt(5) = mithajt(5) & "PVAL"
                        mithajt(6) = "UPD"
                    Else
                        mithajt(5) = mithajt(5) & "PVA0"
                        mithajt(6) = "UPD"
                    End If
                    If hiba = True Then
                        sftp.Disconnect()
                        Exit Sub
                    End If
                Loop
            Next
        End If
        mithajt(6) = "UPD"
        sftp.Disconnect()
        ' Exit Sub keeps the normal path from falling into the error handler below.
        Exit Sub
hibak:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        If sftp IsNot Nothing Then sftp.Disconnect()
    End Sub
    ''' <summary>
    ''' Creates the folder mit only when it does not already exist; mit has no declared type, so it
    ''' arrives as Object.
    ''' </summary>
    Private Sub mappaletrehoz(ByVal mit)
        If My.Computer.FileSystem.DirectoryExists(mit) = False Then
            MkDir(mit)
        End If
    End Sub
End Class
