' Packs chosen folders into archives by starting the 7za command-line tool, one archive per path,
' all placed in the folder named by filename. becsomagol first picks a mode from CheckBox2: whole
' paths, or only files whose extensions it gathers from the ticked elemek entries into vege and
' then de-duplicates. It then walks the "¤"-terminated path lists of ticked tasks (szink) and
' ticked program entries (szinkprogram). Each path's archive name comes from its last segment plus
' the checked format, made unique through egyedinev and the keszek collection shared by both
' lists. An existing archive is deleted first, with a Yes/No prompt when becskerdes is set, and
' 7za runs hidden without being awaited, so archives may still be written after becsomagol
' returns.
Imports Jscape.Ssh

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' ujfile, or, when this run has named that archive already, ujfile with "_" before its
    ''' extension as often as it takes; the name returned is kept in keszek.
    ''' </summary>
    Private Function egyedinev(ByVal ujfile As String, ByVal keszek As Collection) As String
        ' Keys are full archive paths, so a name is widened only when this run has already handed
        ' it out; whether such a file exists on disk is not checked here. Example: with
        ' "E:\Mentes\Docs.zip" taken once the result is "E:\Mentes\Docs_.zip", and with both taken
        ' it is "E:\Mentes\Docs__.zip".
        Do While keszek.Contains(ujfile)
            ' InStrRev gives the 1-based position of the last ".", so one less is the 0-based
            ' index of that dot and "_" lands just before it: in "D:\B\Docs.zip" the dot is at
            ' position 10, and Insert(9, "_") gives "D:\B\Docs_.zip". Callers always append "."
            ' and the format, so a dot is present.
            ujfile = ujfile.Insert(InStrRev(ujfile, ".") - 1, "_")
        Loop
        ' The path is both item and key, so the next lookup for the same base name sees it and
        ' moves on to the next "_" form.
        keszek.Add(ujfile, ujfile)
        Return ujfile
    End Function

    ''' <summary>
    ''' When filename is empty nothing is packed and only mithajt(0) is set at the end; otherwise
    ''' filename is the folder every archive path is built under.
    ''' </summary>
    Private Sub becsomagol()
        If filename <> "" Then
            ' collszink receives the szink strings of ticked tasks, and collszinkterm receives the
            ' matching task indexes in the same order.
            Dim collszink = New Collection
            Dim collszinkterm = New Collection
            Dim archive As String = ""
            Dim ujfile As String
            ' The archives named in this run: a second folder or file of the same name gets "_"
            ' before its extension, so it doesn't take the first one's archive.
            Dim keszek As New Collection
            Dim l1 As Double
            Dim l2 As Double
            ' Unchecked sets mindene and every path is archived whole; checked builds the
            ' extension list vege so existing folders are packed only with matching files.
            If CheckBox2.Checked = False Then
                mindene = True
            Else
                mindene = False
                l1 = 0
                ' vege is emptied from index 0 up to its first empty entry. Every reader of vege
                ' below also stops at the first empty entry, so anything past that gap is never
                ' used.
                While vege(l1) <> ""
                    vege(l1) = ""
                    l1 += 1
                End While
                ' Entries from 1 up to but not including sza() are visited, and only those whose
                ' elemekch flag is True add extensions.
                BaseCount = 1
                NewValue = 0
                Dim l5 As Double = 0
                While BaseCount <> sza()
                    If elemekch(BaseCount) = True Then
                        ' An entry with ";" yields several extensions. Each bt1() call adds one,
                        ' and the loop ends only once RemainingExtensions is empty, so bt1 must use it up.
                        If InStr(elemek(BaseCount), ";") <> 0 Then
                            RemainingExtensions = elemek(BaseCount)
                            While RemainingExtensions <> ""
                                ' Slot l5 + NewValue is the next free place in vege, whichever
                                ' kind of entry filled the slots before it.
                                vege(l5 + NewValue) = bt1()
                                NewValue += 1
                            End While
                            ' Worked case: with l5 = 0 and NewValue = 0, an entry yielding three
                            ' extensions fills vege(0) to vege(2) and leaves NewValue = 3. Taking
                            ' one back here and adding one to l5 keeps l5 + NewValue at 3, the
                            ' next free slot, because l5 counts each entry once.
                            NewValue -= 1
                            l5 += 1
                        Else
                            ' A plain entry has its first two characters dropped and the rest is
                            ' stored as the extension, taking one slot.
                            vege(l5 + NewValue) = elemek(BaseCount).Substring(2)
                            l5 += 1
                        End If
                    End If
                    BaseCount += 1
                End While
                ' ExtensionCount holds how many extensions were written, and the duplicate pass
                ' below keeps it in step.
                ExtensionCount = l5 + NewValue
            End If
            ' Removes repeated extensions so each appears once in vege. The pass runs in both
            ' modes, so with mindene set it still tidies whatever vege already held.
            l1 = 0
            While vege(l1) <> ""
                Dim isDuplicate As Boolean = False
                l2 = 0
                ' Only earlier entries 0 to l1 - 1 are compared, so the first occurrence stays and
                ' each later copy is removed.
                Dim d As Double = l1 - 1
                While l2 <= d
                    If vege(l1) = vege(l2) Then
                        isDuplicate = True
                        Exit While
                    End If
                    l2 += 1
                End While
                ' Example: vege holding "txt", "doc", "txt", "" finds at l1 = 2 a match with index
                ' 0. Everything after index 2 moves down one place, leaving "txt", "doc", "", and
                ' ExtensionCount drops from 3 to 2.
                If isDuplicate = True Then
                    ExtensionCount -= 1
                    l2 = l1
                    While vege(l2) <> ""
                        vege(l2) = vege(l2 + 1)
                        l2 += 1
                    End While
                    ' The shift loop ends after the terminating empty string has been copied down,
                    ' so this slot is already empty; clearing it again keeps the list ending in
                    ' "".
                    vege(l2) = ""
                    ' Stepping back makes the next pass re-examine the same index, which now holds
                    ' the entry moved into it.
                    l1 -= 1
                End If
                l1 += 1
            End While
            ' Both modes handle data folders first and program folders second. In this whole-path
            ' mode, every path, existing folder or not, is handed to 7za as it stands.
            If mindene = True Then
                ' Data folders are gathered only when HasAnyFileChecked() reports a ticked task.
                ' TaskNames is 1-based and ends at its first empty entry.
                If HasAnyFileChecked() = True Then
                    l1 = 1
                    While TaskNames(l1) <> ""
                        If fich(l1) = True Then
                            ' TaskNames only bounds the loop; the paths come from szink at the
                            ' same index, and only when fich is True there.
                            collszink.Add(szink(l1))
                            collszinkterm.Add(l1)
                        End If
                        l1 += 1
                    End While
                    ' Each collected string holds one or more paths, each followed by "¤"; the
                    ' inner While peels off one path per pass until the string is empty.
                    For l1 = 1 To collszink.Count
                        Dim folderName As String
                        masol = collszink(l1)
                        While Len(masol) <> 0
                            masol1 = ""
                            ' Copies characters up to the next "¤". The last path also needs a "¤"
                            ' after it, because reaching the end of masol without one makes
                            ' Substring(0, 1) fail.
                            While masol.Substring(0, 1) <> "¤"
                                masol1 += masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            End While
                            ' Drops the "¤" itself so the next pass starts at the following path.
                            masol = masol.Substring(1)

                            'lemezze kezeles'
                            'Ha nincs netkapcsolat, ezzel lehet megnezni, megy-e a halozati meghajto.'
                            masol2 = masol1
                            ' talalte is True when masol1 is not an existing directory. In this
                            ' whole-path mode both outcomes go on to build and run the same
                            ' command.
                            If My.Computer.FileSystem.DirectoryExists(masol2) = False Then
                                talalte = True
                            Else
                                talalte = False
                            End If
                            If talalte = True Then
                                folderName = masol1
                                ' Cuts through each "\" in turn to keep the last path segment:
                                ' "C:\Data\Docs" becomes "Data\Docs", then "Docs". A path ending
                                ' in "\" leaves an empty name, so the archive is named only by its
                                ' extension.
                                While InStr(folderName, "\") <> 0
                                    folderName = folderName.Substring(InStr(folderName, "\"))
                                End While
                                ' Example: filename "E:\Mentes" and masol1 "C:\Data\Docs" with zip
                                ' checked give "E:\Mentes\Docs.zip".
                                ujfile = filename & "\" & folderName
                                ' If more than one format is checked, the last checked one wins.
                                ' If none is checked, ArchiveFormat keeps its earlier value. The same
                                ' text is both the file extension and the 7za -t type.
                                If ZipMenuItem.Checked = True Then ArchiveFormat = "zip"
                                If HetzMenuItem.Checked = True Then ArchiveFormat = "7z"
                                If GzipMenuItem.Checked = True Then ArchiveFormat = "gzip"
                                If Bzip2MenuItem.Checked = True Then ArchiveFormat = "bzip2"
                                If TarMenuItem.Checked = True Then ArchiveFormat = "tar"
                                ujfile = ujfile & "." & ArchiveFormat
                                ' keszek is shared by data and program folders, so a program
                                ' folder whose last segment matches an earlier data folder's also
                                ' gets "_". The name stays reserved even if the user later answers
                                ' No.
                                ujfile = egyedinev(ujfile, keszek)
                                ' With becskerdes set, the user is asked once per folder whose
                                ' archive exists. No skips the folder and leaves that archive in place.
                                If becskerdes = True And My.Computer.FileSystem.FileExists(ujfile) Then
                                    ' A Yes deletes the old archive before 7za runs. The "a"
                                    ' command adds to an existing archive, so deleting first
                                    ' leaves the new archive holding only the current contents.
                                    If MsgBox("A célhelyen már van ilyen fájl. Felülírjam?", MsgBoxStyle.YesNo) = vbYes Then
                                        If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                            My.Computer.FileSystem.DeleteFile(ujfile)
                                        End If
                                        ' The command line is the quoted 7za path under
                                        ' honnanindul, "a" to add, -ssw so files held open for
                                        ' writing are packed too, -t with the format, then the
                                        ' quoted archive and source paths, e.g. "C:\Prog\7za" a
                                        ' -ssw -tzip "E:\Mentes\Docs.zip" "C:\Data\Docs".
                                        archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                        ' Wait is False, so Shell returns at once. Several 7za
                                        ' processes can run side by side, and the loop moves on
                                        ' before this archive is finished.
                                        Shell(archive, AppWinStyle.Hide, False)
                                    End If
                                Else
                                    ' Without becskerdes, an existing archive of this name is
                                    ' deleted without asking and then rebuilt.
                                    If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                        My.Computer.FileSystem.DeleteFile(ujfile)
                                    End If
                                    archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                    Shell(archive, AppWinStyle.Hide, False)
                                End If
                            Else
                                'lemezze kezeles vege'
                                folderName = masol1
                                ' Existing folders get the same naming, uniqueness and prompt
                                ' steps as the branch above.
                                While InStr(folderName, "\") <> 0
                                    folderName = folderName.Substring(InStr(folderName, "\"))
                                End While
                                ujfile = filename & "\" & folderName
                                If ZipMenuItem.Checked = True Then ArchiveFormat = "zip"
                                If HetzMenuItem.Checked = True Then ArchiveFormat = "7z"
                                If GzipMenuItem.Checked = True Then ArchiveFormat = "gzip"
                                If Bzip2MenuItem.Checked = True Then ArchiveFormat = "bzip2"
                                If TarMenuItem.Checked = True Then ArchiveFormat = "tar"
                                ujfile = ujfile & "." & ArchiveFormat
                                ujfile = egyedinev(ujfile, keszek)
                                If becskerdes = True And My.Computer.FileSystem.FileExists(ujfile) Then
                                    If MsgBox("A célhelyen már van ilyen fájl. Felülírjam?", MsgBoxStyle.YesNo) = vbYes Then
                                        If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                            My.Computer.FileSystem.DeleteFile(ujfile)
                                        End If
                                        archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                        Shell(archive, AppWinStyle.Hide, False)
                                    End If
                                Else
                                    If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                        My.Computer.FileSystem.DeleteFile(ujfile)
                                    End If
                                    archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                    Shell(archive, AppWinStyle.Hide, False)
                                End If
                            End If
                        End While
                    Next l1
                End If
                ' Program folders follow the same rules as data folders, taken from PathItems,
                ' pich and szinkprogram when HasAnyPathChecked() is True.
                Dim collprogis As New Collection
                ' Same pass as for data folders, now over program paths; keszek is not reset, so
                ' names stay unique across both lists.
                If HasAnyPathChecked() = True Then
                    l1 = 1
                    While PathItems(l1) <> ""
                        If pich(l1) = True Then
                            ' PathItems only bounds the loop; paths come from szinkprogram at the
                            ' same index, and only when pich is True there.
                            collprogis.Add(szinkprogram(l1))
                        End If
                        l1 += 1
                    End While
                    For l1 = 1 To collprogis.Count
                        Dim folderName As String
                        ' Program path strings use the same "¤" terminators as task paths and are
                        ' split the same way.
                        masol = collprogis(l1)
                        While Len(masol) <> 0
                            masol1 = ""
                            While masol.Substring(0, 1) <> "¤"
                                masol1 += masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            End While
                            masol = masol.Substring(1)

                            'lemezze kezeles'
                            'Ha nincs netkapcsolat, ezzel lehet megnezni, megy-e a halozati meghajto.'
                            masol2 = masol1
                            ' As with data folders, whole-path mode treats a missing and an
                            ' existing directory alike.
                            If My.Computer.FileSystem.DirectoryExists(masol2) = False Then
                                talalte = True
                            Else
                                talalte = False
                            End If
                            If talalte = True Then
                                folderName = masol1
                                While InStr(folderName, "\") <> 0
                                    folderName = folderName.Substring(InStr(folderName, "\"))
                                End While
                                ujfile = filename & "\" & folderName
                                If ZipMenuItem.Checked = True Then ArchiveFormat = "zip"
                                If HetzMenuItem.Checked = True Then ArchiveFormat = "7z"
                                If GzipMenuItem.Checked = True Then ArchiveFormat = "gzip"
                                If Bzip2MenuItem.Checked = True Then ArchiveFormat = "bzip2"
                                If TarMenuItem.Checked = True Then ArchiveFormat = "tar"
                                ujfile = ujfile & "." & ArchiveFormat
                                ujfile = egyedinev(ujfile, keszek)
                                If becskerdes = True And My.Computer.FileSystem.FileExists(ujfile) Then
                                    If MsgBox("A célhelyen már van ilyen fájl. Felülírjam?", MsgBoxStyle.YesNo) = vbYes Then
                                        If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                            My.Computer.FileSystem.DeleteFile(ujfile)
                                        End If
                                        archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                        Shell(archive, AppWinStyle.Hide, False)
                                    End If
                                Else
                                    If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                        My.Computer.FileSystem.DeleteFile(ujfile)
                                    End If
                                    archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                    Shell(archive, AppWinStyle.Hide, False)
                                End If
                            Else
                                'lemezze kezeles vege'
                                folderName = masol1
                                While InStr(folderName, "\") <> 0
                                    folderName = folderName.Substring(InStr(folderName, "\"))
                                End While
                                ujfile = filename & "\" & folderName
                                If ZipMenuItem.Checked = True Then ArchiveFormat = "zip"
                                If HetzMenuItem.Checked = True Then ArchiveFormat = "7z"
                                If GzipMenuItem.Checked = True Then ArchiveFormat = "gzip"
                                If Bzip2MenuItem.Checked = True Then ArchiveFormat = "bzip2"
                                If TarMenuItem.Checked = True Then ArchiveFormat = "tar"
                                ujfile = ujfile & "." & ArchiveFormat
                                ujfile = egyedinev(ujfile, keszek)
                                If becskerdes = True And My.Computer.FileSystem.FileExists(ujfile) Then
                                    If MsgBox("A célhelyen már van ilyen fájl. Felülírjam?", MsgBoxStyle.YesNo) = vbYes Then
                                        If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                            My.Computer.FileSystem.DeleteFile(ujfile)
                                        End If
                                        archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                        Shell(archive, AppWinStyle.Hide, False)
                                    End If
                                Else
                                    If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                        My.Computer.FileSystem.DeleteFile(ujfile)
                                    End If
                                    archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                    Shell(archive, AppWinStyle.Hide, False)
                                End If
                            End If
                        End While
                    Next l1
                End If
            Else
                ' Extension mode gathers data folders the same way, but an existing folder is
                ' packed with only the files whose extensions are in vege.
                If HasAnyFileChecked() = True Then
                    l1 = 1
                    While TaskNames(l1) <> ""
                        If fich(l1) = True Then
                            collszink.Add(szink(l1))
                            collszinkterm.Add(l1)
                        End If
                        l1 += 1
                    End While
                    For l1 = 1 To collszink.Count
                        Dim folderName As String
                        masol = collszink(l1)
                        While Len(masol) <> 0
                            masol1 = ""
                            While masol.Substring(0, 1) <> "¤"
                                masol1 += masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            End While
                            masol = masol.Substring(1)

                            'lemezze kezeles'
                            'Ha nincs netkapcsolat, ezzel lehet megnezni, megy-e a halozati meghajto.'
                            masol2 = masol1
                            ' Here the two outcomes differ: a masol1 that is not an existing
                            ' directory is archived whole, and only under the mostigennem check
                            ' below.
                            If My.Computer.FileSystem.DirectoryExists(masol2) = False Then
                                talalte = True
                            Else
                                talalte = False
                            End If
                            If talalte = True Then
                                folderName = masol1
                                While InStr(folderName, "\") <> 0
                                    folderName = folderName.Substring(InStr(folderName, "\"))
                                End While
                                ujfile = filename & "\" & folderName
                                If ZipMenuItem.Checked = True Then ArchiveFormat = "zip"
                                If HetzMenuItem.Checked = True Then ArchiveFormat = "7z"
                                If GzipMenuItem.Checked = True Then ArchiveFormat = "gzip"
                                If Bzip2MenuItem.Checked = True Then ArchiveFormat = "bzip2"
                                If TarMenuItem.Checked = True Then ArchiveFormat = "tar"
                                ujfile = ujfile & "." & ArchiveFormat
                                ' mostigennem is cleared first so a True left from an earlier path
                                ' cannot carry over; szabademasolni(masol1) is the call that can
                                ' set it here.
                                mostigennem = False
                                szabademasolni(masol1)
                                ' While mostigennem stays False nothing is archived and egyedinev
                                ' is not called, so no name is reserved in keszek for this path.
                                If mostigennem = True Then
                                    ujfile = egyedinev(ujfile, keszek)
                                    If becskerdes = True And My.Computer.FileSystem.FileExists(ujfile) Then
                                        If MsgBox("A célhelyen már van ilyen fájl. Felülírjam?", MsgBoxStyle.YesNo) = vbYes Then
                                            If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                                My.Computer.FileSystem.DeleteFile(ujfile)
                                            End If
                                            archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                            Shell(archive, AppWinStyle.Hide, False)
                                        End If
                                    Else
                                        If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                            My.Computer.FileSystem.DeleteFile(ujfile)
                                        End If
                                        archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                        Shell(archive, AppWinStyle.Hide, False)
                                    End If
                                End If
                            Else
                                'lemezze kezeles vege'
                                folderName = masol1
                                While InStr(folderName, "\") <> 0
                                    folderName = folderName.Substring(InStr(folderName, "\"))
                                End While
                                ' For an existing folder the name is reserved in keszek before any
                                ' prompt, so it stays taken even if the user answers No.
                                ujfile = filename & "\" & folderName
                                If ZipMenuItem.Checked = True Then ArchiveFormat = "zip"
                                If HetzMenuItem.Checked = True Then ArchiveFormat = "7z"
                                If GzipMenuItem.Checked = True Then ArchiveFormat = "gzip"
                                If Bzip2MenuItem.Checked = True Then ArchiveFormat = "bzip2"
                                If TarMenuItem.Checked = True Then ArchiveFormat = "tar"
                                ujfile = ujfile & "." & ArchiveFormat
                                ujfile = egyedinev(ujfile, keszek)
                                If becskerdes = True And My.Computer.FileSystem.FileExists(ujfile) Then
                                    If MsgBox("A célhelyen már van ilyen fájl. Felülírjam?", MsgBoxStyle.YesNo) = vbYes Then
                                        If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                            My.Computer.FileSystem.DeleteFile(ujfile)
                                        End If
                                        folderName = masol1
                                        While InStr(folderName, "\") <> 0
                                            folderName = folderName.Substring(InStr(folderName, "\"))
                                        End While
                                        Dim l3 As Integer = 0
                                        ' The working directory becomes masol1's parent with its
                                        ' trailing "\": "C:\Data\Docs" minus "Docs" leaves
                                        ' "C:\Data\". 7za starts in this directory, so the
                                        ' relative patterns resolve here and entries in the
                                        ' archive begin with the folder name. The change stays in
                                        ' effect after this method.
                                        My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(folderName))
                                        Dim patterns As String = ""
                                        ' Builds one quoted pattern per extension: with vege
                                        ' holding "txt" and "doc" and folderName "Docs", patterns
                                        ' gets "Docs\*.txt" and "Docs\*.doc", each quoted and
                                        ' followed by a space.
                                        While vege(l3) <> ""
                                            patterns = patterns & ControlChars.Quote & folderName & "\*." & vege(l3) & ControlChars.Quote & " "
                                            l3 += 1
                                        End While
                                        ' Drops the final space. vege needs at least one extension
                                        ' here, because an empty patterns would make Substring(0,
                                        ' -1) fail.
                                        patterns = patterns.Substring(0, Len(patterns) - 1)
                                        ' -r makes 7za apply the wildcards recursively, so
                                        ' matching files in subfolders of the folder are packed as
                                        ' well.
                                        archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " -r " & patterns
                                        Shell(archive, AppWinStyle.Hide, False)
                                    End If
                                Else
                                    ' Without becskerdes the old archive is removed without asking
                                    ' and the same filtered, recursive command is run.
                                    If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                        My.Computer.FileSystem.DeleteFile(ujfile)
                                    End If
                                    folderName = masol1
                                    While InStr(folderName, "\") <> 0
                                        folderName = folderName.Substring(InStr(folderName, "\"))
                                    End While
                                    Dim l3 As Integer = 0
                                    ' Same parent-directory step as in the prompted branch, needed
                                    ' for the relative patterns to resolve.
                                    My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(folderName))
                                    Dim patterns As String = ""
                                    While vege(l3) <> ""
                                        patterns = patterns & ControlChars.Quote & folderName & "\*." & vege(l3) & ControlChars.Quote & " "
                                        l3 += 1
                                    End While
                                    patterns = patterns.Substring(0, Len(patterns) - 1)
                                    archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " -r " & patterns
                                    Shell(archive, AppWinStyle.Hide, False)
                                End If
                            End If
                        End While
                    Next l1
                End If
                Dim collprogis As New Collection
                ' Program paths in extension mode follow the data-folder rules: non-folders are
                ' gated by szabademasolni, and existing folders are filtered by vege.
                If HasAnyPathChecked() = True Then
                    l1 = 1
                    While PathItems(l1) <> ""
                        If pich(l1) = True Then
                            collprogis.Add(szinkprogram(l1))
                        End If
                        l1 += 1
                    End While
                    For l1 = 1 To collprogis.Count
                        Dim folderName As String
                        masol = collprogis(l1)
                        While Len(masol) <> 0
                            masol1 = ""
                            While masol.Substring(0, 1) <> "¤"
                                masol1 += masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            End While
                            masol = masol.Substring(1)

                            'lemezze kezeles'
                            'Ha nincs netkapcsolat, ezzel lehet megnezni, megy-e a halozati meghajto.'
                            masol2 = masol1
                            If My.Computer.FileSystem.DirectoryExists(masol2) = False Then
                                talalte = True
                            Else
                                talalte = False
                            End If
                            If talalte = True Then
                                folderName = masol1
                                While InStr(folderName, "\") <> 0
                                    folderName = folderName.Substring(InStr(folderName, "\"))
                                End While
                                ujfile = filename & "\" & folderName
                                If ZipMenuItem.Checked = True Then ArchiveFormat = "zip"
                                If HetzMenuItem.Checked = True Then ArchiveFormat = "7z"
                                If GzipMenuItem.Checked = True Then ArchiveFormat = "gzip"
                                If Bzip2MenuItem.Checked = True Then ArchiveFormat = "bzip2"
                                If TarMenuItem.Checked = True Then ArchiveFormat = "tar"
                                ujfile = ujfile & "." & ArchiveFormat
                                mostigennem = False
                                ' mostigennem was cleared just before, so only this call for this
                                ' program path decides whether it is archived.
                                szabademasolni(masol1)
                                If mostigennem = True Then
                                    ujfile = egyedinev(ujfile, keszek)
                                    If becskerdes = True And My.Computer.FileSystem.FileExists(ujfile) Then
                                        If MsgBox("A célhelyen már van ilyen fájl. Felülírjam?", MsgBoxStyle.YesNo) = vbYes Then
                                            If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                                My.Computer.FileSystem.DeleteFile(ujfile)
                                            End If
                                            archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                            Shell(archive, AppWinStyle.Hide, False)
                                        End If
                                    Else
                                        If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                            My.Computer.FileSystem.DeleteFile(ujfile)
                                        End If
                                        archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote
                                        Shell(archive, AppWinStyle.Hide, False)
                                    End If
                                End If
                            Else
                                'lemezze kezeles vege'
                                folderName = masol1
                                While InStr(folderName, "\") <> 0
                                    folderName = folderName.Substring(InStr(folderName, "\"))
                                End While
                                ujfile = filename & "\" & folderName
                                If ZipMenuItem.Checked = True Then ArchiveFormat = "zip"
                                If HetzMenuItem.Checked = True Then ArchiveFormat = "7z"
                                If GzipMenuItem.Checked = True Then ArchiveFormat = "gzip"
                                If Bzip2MenuItem.Checked = True Then ArchiveFormat = "bzip2"
                                If TarMenuItem.Checked = True Then ArchiveFormat = "tar"
                                ujfile = ujfile & "." & ArchiveFormat
                                ujfile = egyedinev(ujfile, keszek)
                                If becskerdes = True And My.Computer.FileSystem.FileExists(ujfile) Then
                                    If MsgBox("A célhelyen már van ilyen fájl. Felülírjam?", MsgBoxStyle.YesNo) = vbYes Then
                                        If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                            My.Computer.FileSystem.DeleteFile(ujfile)
                                        End If
                                        folderName = masol1
                                        While InStr(folderName, "\") <> 0
                                            folderName = folderName.Substring(InStr(folderName, "\"))
                                        End While
                                        Dim l3 As Integer = 0
                                        ' Points the working directory at the parent of the
                                        ' program folder so the relative "folder\*.ext" patterns
                                        ' resolve there.
                                        My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(folderName))
                                        Dim patterns As String = ""
                                        While vege(l3) <> ""
                                            patterns = patterns & ControlChars.Quote & folderName & "\*." & vege(l3) & ControlChars.Quote & " "
                                            l3 += 1
                                        End While
                                        patterns = patterns.Substring(0, Len(patterns) - 1)
                                        archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " -r " & patterns
                                        Shell(archive, AppWinStyle.Hide, False)
                                    End If
                                Else
                                    If My.Computer.FileSystem.FileExists(ujfile) = True Then
                                        My.Computer.FileSystem.DeleteFile(ujfile)
                                    End If
                                    folderName = masol1
                                    While InStr(folderName, "\") <> 0
                                        folderName = folderName.Substring(InStr(folderName, "\"))
                                    End While
                                    Dim l3 As Integer = 0
                                    My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(folderName))
                                    Dim patterns As String = ""
                                    While vege(l3) <> ""
                                        patterns = patterns & ControlChars.Quote & folderName & "\*." & vege(l3) & ControlChars.Quote & " "
                                        l3 += 1
                                    End While
                                    ' Same trimming rule: at least one extension must be in vege.
                                    patterns = patterns.Substring(0, Len(patterns) - 1)
                                    archive = ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & ujfile & ControlChars.Quote & " -r " & patterns
                                    Shell(archive, AppWinStyle.Hide, False)
                                End If
                            End If
                        End While
                    Next l1
                End If
            End If
        End If
        ' Set on every call, also when filename is empty. It is set once the last 7za has been
        ' started, not when the archives are finished.
        mithajt(0) = "VEGE"
    End Sub

End Class
