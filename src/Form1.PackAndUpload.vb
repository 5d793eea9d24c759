Imports System.Security.Cryptography
Imports Jscape.Sftp
Imports System.Math
Imports Jscape.Ssh

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a zip archive of each selected source with the bundled 7za and uploads each archive
    ''' right after it is built. feladatok enables the pass over the ticked file and path lists, and
    ''' fajlok enables the pass over SendPaths. szures turns on the extension filter for the SendPaths
    ''' pass only; the first pass takes its filter from CheckBox2. The parameters are untyped, so
    ''' the If tests on them convert the passed value to Boolean at run time.
    ''' </summary>
    Sub becsomagol1(ByVal feladatok, ByVal fajlok, ByVal szures)
        ' Any run-time error from here on jumps to VEGE, which reports it and stops the run.
        ' Entries after the failing one are not archived.
        On Error GoTo VEGE
        ' Only the exact text "SFTP" selects the session-based path. Any other Protocol value
        ' takes the branch that hands each archive to feltoltfile.
        If Protocol = "SFTP" Then
            ' The session is opened before any archive is built, so a connection or login failure
            ' ends the run before 7za is ever started.
            Dim sshp As SshParameters = New SshParameters(FtpHost, FtpUser, FtpPassword)
            Dim sftp1 As Sftp = New Sftp(sshp)
            sftp1.LicenseKey = jscape
            ' One session carries every upload in this call. It is closed either after both passes
            ' or in the error handler.
            sftp1.Connect()
            Dim ff1
            Dim ff2 As New Collection
            Dim dircoll As New Collection
            Dim lista22 As String = ""
            ' These counters and indexes only ever hold whole numbers, so using a Double as an
            ' array index converts exactly.
            Dim aa, bb, cc As Double
            Dim zzz, szinkstring As String
            If feladatok Then
                ' With CheckBox2 unchecked, whole files and folders are archived. With it checked,
                ' folders are archived only for the extensions collected into vege below.
                If CheckBox2.Checked = False Then
                    mindene = True
                Else
                    mindene = False
                    ' vege is a list ended by its first empty string, so it is blanked up to that
                    ' slot before refilling. Otherwise a shorter new list would be followed by
                    ' stale extensions from an earlier run, and those would still be read.
                    zzz = 0
                    Do While vege(zzz) <> ""
                        vege(zzz) = ""
                        zzz = zzz + 1
                    Loop

                    ' Fills vege from the entries flagged in elemekch, for indices 1 up to sza() -
                    ' 1. cc counts flagged entries, and NewValue counts the extra slots used by
                    ' entries that expand into more than one extension. So cc + NewValue is always
                    ' the next free slot.
                    BaseCount = 1
                    NewValue = 0
                    cc = 0
                    Do While BaseCount <> sza()
                        If elemekch(BaseCount) = True Then
                            ' An entry containing ";" yields several extensions through bt1. The
                            ' loop ends only when RemainingExtensions becomes empty, and nothing else inside
                            ' it changes RemainingExtensions.
                            If InStr(elemek(BaseCount), ";") <> 0 Then
                                RemainingExtensions = elemek(BaseCount)
                                Do While RemainingExtensions <> ""
                                    vege(cc + NewValue) = bt1()
                                    NewValue = NewValue + 1
                                Loop
                                ' Steps back one slot because cc is also incremented for this
                                ' entry. Example: a single entry goes to vege(0), and a following
                                ' three-part entry fills vege(1) to vege(3). That leaves cc = 2
                                ' and NewValue = 2, so the next entry lands in vege(4).
                                NewValue = NewValue - 1
                                cc = cc + 1
                            Else
                                ' A plain entry contributes one extension: its text from character
                                ' index 2 on, so its first two characters are dropped.
                                vege(cc + NewValue) = elemek(BaseCount).Substring(2)
                                cc = cc + 1
                            End If
                        End If
                        BaseCount = BaseCount + 1
                    Loop
                    ' ExtensionCount ends up as the number of extensions written. In the example
                    ' above, one more single entry after the three-part one gives cc = 3 and
                    ' NewValue = 2, so the count is 5.
                    ExtensionCount = cc + NewValue

                End If

                ' Removes repeated extensions. Each entry is compared with every earlier one, and
                ' a repeat is removed by shifting the rest of the list one slot left. Example:
                ' doc, xls, doc, pdf becomes doc, xls, pdf. The shift relies on an empty slot
                ' after the last entry.
                aa = 0
                Do While vege(aa) <> ""
                    Dim is1 As Boolean = False
                    ' Only entries before aa are compared, so the first occurrence of an extension
                    ' is the one kept.
                    For bb = 0 To aa - 1
                        If vege(aa) = vege(bb) Then
                            is1 = True
                            Exit For
                        End If
                    Next
                    If is1 Then
                        ' Keeps ExtensionCount equal to the number of distinct extensions.
                        ExtensionCount = ExtensionCount - 1
                        bb = aa
                        Do While vege(bb) <> ""
                            vege(bb) = vege(bb + 1)
                            bb = bb + 1
                        Loop
                        ' Clears the slot that held the old last entry so the list stays
                        ' terminated.
                        vege(bb) = ""
                        aa = aa - 1
                    End If
                    aa = aa + 1
                Loop
                'elso
                If mindene Then
                    ' Only entries flagged in fich are collected. TaskNames is read from index 1
                    ' and ends at its first empty name.
                    If HasAnyFileChecked() = True Then
                        aa = 1
                        Do While TaskNames(aa) <> ""
                            If fich(aa) = True Then
                                ff1 = szink(aa)
                                ff2.Add(ff1)
                                dircoll.Add(aa)
                            End If
                            aa = aa + 1
                        Loop

                        For aa = 1 To ff2.Count
                            ' Each collected value is a run of paths, and every path is followed
                            ' by "¤", including the last. The inner loop copies characters up to
                            ' the next "¤", and the line after it drops the separator. Example:
                            ' "C:\a¤D:\b\x.txt¤" gives "C:\a" and then "D:\b\x.txt". If the last
                            ' path has no trailing "¤", Substring fails on the empty remainder and
                            ' the run ends in the error handler.
                            masol = ff2(aa)
                            Do While Len(masol) <> 0
                                masol1 = ""
                                Do While masol.Substring(0, 1) <> "¤"
                                    masol1 = masol1 + masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1
                                ' talalte is True for anything that is not an existing directory,
                                ' meaning a file or a path that no longer exists. Directories take
                                ' the Else branch.
                                If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                    talalte = False
                                Else
                                    talalte = True
                                End If
                                If talalte = True Then
                                    zzz = masol1
                                    ' InStr is 1-based, so using its result as a 0-based Substring
                                    ' start also drops the backslash. Repeating until no backslash
                                    ' is left keeps only the last path segment. Example:
                                    ' "C:\Docs\Report.xlsx" gives "Report.xlsx" and the archive
                                    ' honnanindul + "\Report.xlsx.zip".
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    szinkstring = honnanindul + "\" + zzz
                                    ArchiveFormat = "zip"
                                    szinkstring = szinkstring + "." + ArchiveFormat
                                    ' 7za's "a" command adds to an existing archive rather than
                                    ' replacing it. Without this delete, content from an earlier
                                    ' run, or from another source with the same last path segment,
                                    ' would be packed and uploaded again.
                                    If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                        My.Computer.FileSystem.DeleteFile(szinkstring)
                                    End If
                                    ' mithajt(21) is set to "FP" before every archive step, in
                                    ' both branches and both passes.
                                    mithajt(21) = "FP"
                                    ' With Wait set to True, Shell blocks until 7za exits, so the
                                    ' archive is complete before the upload two lines down reads
                                    ' it. -ssw lets 7za read files that another program still has
                                    ' open for writing. The quotes built from character 34 keep
                                    ' paths with spaces as single arguments.
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)

                                    ' Each archived source path is appended with a "|" separator,
                                    ' and this happens before the upload call.
                                    mittoltfel = mittoltfel + masol1 + "|"
                                    ' The archive goes over the session opened at the start of the
                                    ' method.
                                    feltoltfiles(szinkstring, sftp1)
                                Else
                                    zzz = masol1
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    szinkstring = honnanindul + "\" + zzz
                                    ArchiveFormat = "zip"
                                    szinkstring = szinkstring + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                        My.Computer.FileSystem.DeleteFile(szinkstring)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)

                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfiles(szinkstring, sftp1)
                                End If
                            Loop
                        Next

                    End If
                    'masodik
                    Dim ff5 As New Collection
                    ' Second pass, over PathItems flagged in pich. The values come from
                    ' szinkprogram in the same "¤"-terminated format as the first pass.
                    If HasAnyPathChecked() = True Then
                        aa = 1
                        Do While PathItems(aa) <> ""
                            If pich(aa) = True Then
                                ff5.Add(szinkprogram(aa))
                            End If
                            aa = aa + 1
                        Loop
                        For aa = 1 To ff5.Count
                            masol = ff5(aa)
                            Do While Len(masol) <> 0
                                masol1 = ""
                                Do While masol.Substring(0, 1) <> "¤"
                                    masol1 = masol1 + masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1
                                If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                    talalte = False
                                Else
                                    talalte = True
                                End If
                                If talalte = True Then

                                    zzz = masol1
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    szinkstring = honnanindul + "\" + zzz
                                    ArchiveFormat = "zip"
                                    szinkstring = szinkstring + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                        My.Computer.FileSystem.DeleteFile(szinkstring)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                    mittoltfel = mittoltfel + masol1 + "|"

                                    feltoltfiles(szinkstring, sftp1)
                                Else
                                    zzz = masol1
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    szinkstring = honnanindul + "\" + zzz
                                    ArchiveFormat = "zip"
                                    szinkstring = szinkstring + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                        My.Computer.FileSystem.DeleteFile(szinkstring)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)

                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfiles(szinkstring, sftp1)
                                End If
                            Loop
                        Next
                    End If

                Else

                    ' Filtered mode. A file entry is archived only if szabademasolni sets
                    ' mostigennem, and a folder is archived with only the extensions in vege.
                    If HasAnyFileChecked() = True Then
                        aa = 1
                        Do While TaskNames(aa) <> ""
                            If fich(aa) = True Then
                                ff1 = szink(aa)
                                ff2.Add(ff1)
                                dircoll.Add(aa)
                            End If
                            aa = aa + 1
                        Loop

                        For aa = 1 To ff2.Count
                            masol = ff2(aa)
                            Do While Len(masol) <> 0
                                masol1 = ""
                                Do While masol.Substring(0, 1) <> "¤"
                                    masol1 = masol1 + masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1
                                If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                    talalte = False
                                Else
                                    talalte = True
                                End If
                                If talalte = True Then
                                    zzz = masol1
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    szinkstring = honnanindul + "\" + zzz
                                    ArchiveFormat = "zip"
                                    szinkstring = szinkstring + "." + ArchiveFormat

                                    ' Reset before every check, so a True left by the previous
                                    ' entry cannot let this one through.
                                    mostigennem = False
                                    szabademasolni(masol1)
                                    If mostigennem Then
                                        ' The old archive is deleted only for files that pass the
                                        ' check, so an earlier archive of a skipped file stays in
                                        ' honnanindul.
                                        If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                            My.Computer.FileSystem.DeleteFile(szinkstring)
                                        End If
                                        mithajt(21) = "FP"
                                        Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                        mittoltfel = mittoltfel + masol1 + "|"
                                        feltoltfiles(szinkstring, sftp1)
                                    End If
                                Else
                                    zzz = masol1
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    szinkstring = honnanindul + "\" + zzz
                                    ArchiveFormat = "zip"
                                    szinkstring = szinkstring + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                        My.Computer.FileSystem.DeleteFile(szinkstring)
                                    End If
                                    mithajt(21) = "FP"

                                    ' The folder's own name is taken again so the wildcard
                                    ' patterns can be written relative to its parent.
                                    zzz = masol1
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    Dim dd As Integer = 0
                                    ' Makes the folder's parent the process's current directory,
                                    ' so 7za resolves the relative patterns there and stores
                                    ' entries under the folder name. The setting is process-wide
                                    ' and is not restored afterwards.
                                    My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(zzz))
                                    lista22 = ""
                                    ' Builds one quoted pattern per extension. Example: masol1
                                    ' "C:\Data\Projects" with vege holding docx and xlsx sets the
                                    ' current directory to "C:\Data\" and gives the patterns
                                    ' "Projects\*.docx" and "Projects\*.xlsx", each in quotes.
                                    Do While vege(dd) <> ""
                                        lista22 = lista22 & ControlChars.Quote & zzz & "\*." & vege(dd) & ControlChars.Quote & " "
                                        dd = dd + 1
                                    Loop
                                    ' Drops the trailing space. If vege is empty, the list is
                                    ' empty, this Substring gets length -1 and fails, and the run
                                    ' ends in the error handler.
                                    lista22 = lista22.Substring(0, Len(lista22) - 1)
                                    ' -r makes 7za match the patterns in subfolders too, so files
                                    ' of these types at any depth under the folder are packed.
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " -r " & lista22, AppWinStyle.Hide, True)

                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfiles(szinkstring, sftp1)
                                End If
                            Loop
                        Next

                    End If
                    'masodik
                    Dim ff5 As New Collection
                    If HasAnyPathChecked() = True Then
                        aa = 1
                        Do While PathItems(aa) <> ""
                            If pich(aa) = True Then
                                ff5.Add(szinkprogram(aa))
                            End If
                            aa = aa + 1
                        Loop
                        For aa = 1 To ff5.Count
                            masol = ff5(aa)
                            Do While Len(masol) <> 0
                                masol1 = ""
                                Do While masol.Substring(0, 1) <> "¤"
                                    masol1 = masol1 + masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1
                                If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                    talalte = False
                                Else
                                    talalte = True
                                End If
                                If talalte = True Then
                                    zzz = masol1
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    szinkstring = honnanindul + "\" + zzz
                                    ArchiveFormat = "zip"
                                    szinkstring = szinkstring + "." + ArchiveFormat

                                    ' Same per-entry reset as in the file pass.
                                    mostigennem = False
                                    szabademasolni(masol1)
                                    If mostigennem Then
                                        mithajt(21) = "FP"
                                        If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                            My.Computer.FileSystem.DeleteFile(szinkstring)
                                        End If
                                        Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                        mittoltfel = mittoltfel + masol1 + "|"
                                        feltoltfiles(szinkstring, sftp1)
                                    End If
                                Else
                                    zzz = masol1
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    szinkstring = honnanindul + "\" + zzz
                                    ArchiveFormat = "zip"
                                    szinkstring = szinkstring + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                        My.Computer.FileSystem.DeleteFile(szinkstring)
                                    End If
                                    mithajt(21) = "FP"

                                    zzz = masol1
                                    Do While InStr(zzz, "\") <> 0
                                        zzz = zzz.Substring(InStr(zzz, "\"))
                                    Loop
                                    Dim dd As Integer = 0
                                    My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(zzz))
                                    lista22 = ""
                                    Do While vege(dd) <> ""
                                        lista22 = lista22 & ControlChars.Quote & zzz & "\*." & vege(dd) & ControlChars.Quote & " "
                                        dd = dd + 1
                                    Loop
                                    lista22 = lista22.Substring(0, Len(lista22) - 1)
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " -r " & lista22, AppWinStyle.Hide, True)


                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfiles(szinkstring, sftp1)
                                End If
                            Loop
                        Next

                    End If

                End If
            End If
            ' SendPaths pass. Its filter depends only on szures, not on CheckBox2.
            If fajlok = True Then
                Dim dd As New Collection
                Dim ee As Double
                lista22 = ""
                zzz = ""
                szinkstring = ""

                If szures = False Then
                    mindene = True
                Else
                    mindene = False
                    ee = 0
                    ' Same blanking of vege as in the first pass, needed for the same reason.
                    Do While vege(ee) <> ""
                        vege(ee) = ""
                        ee = ee + 1
                    Loop

                    BaseCount = 1
                    NewValue = 0
                    cc = 0
                    ' Same extension collection as in the first pass. ExtensionCount is recomputed
                    ' for this pass.
                    Do While BaseCount <> sza()
                        If elemekch(BaseCount) = True Then
                            If InStr(elemek(BaseCount), ";") <> 0 Then
                                RemainingExtensions = elemek(BaseCount)
                                Do While RemainingExtensions <> ""
                                    vege(cc + NewValue) = bt1()
                                    NewValue = NewValue + 1
                                Loop
                                NewValue = NewValue - 1
                                cc = cc + 1
                            Else
                                vege(cc + NewValue) = elemek(BaseCount).Substring(2)
                                cc = cc + 1
                            End If
                        End If
                        BaseCount = BaseCount + 1
                    Loop
                    ExtensionCount = cc + NewValue

                End If

                ' Same removal of repeated extensions as in the first pass.
                ee = 0
                Dim is1d As Boolean = False
                aa = 0
                Do While vege(aa) <> ""
                    is1d = False
                    For ee = 0 To aa - 1
                        If vege(aa) = vege(ee) Then
                            is1d = True
                            Exit For
                        End If
                    Next
                    If is1d Then
                        ExtensionCount = ExtensionCount - 1
                        bb = aa
                        Do While vege(bb) <> ""
                            vege(bb) = vege(bb + 1)
                            bb = bb + 1
                        Loop
                        vege(bb) = ""
                        aa = aa - 1
                    End If
                    aa = aa + 1
                Loop

                If mindene Then
                    ' SendPaths is read from index 0, while the Collection that receives the lines
                    ' is 1-based. Each line gets a trailing "¤" so the same splitter can be used.
                    ' A line that already contains "¤" is therefore split into several paths.
                    For aa = 0 To SendPaths.Count - 1
                        dd.Add(SendPaths(aa) + "¤")
                    Next
                    For aa = 1 To dd.Count
                        masol = dd(aa)
                        Do While Len(masol) <> 0
                            masol1 = ""
                            Do While masol.Substring(0, 1) <> "¤"
                                masol1 = masol1 + masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)
                            masol2 = masol1
                            If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                talalte = False
                            Else
                                talalte = True
                            End If
                            If talalte = True Then
                                lista22 = masol1
                                Do While InStr(lista22, "\") <> 0
                                    lista22 = lista22.Substring(InStr(lista22, "\"))
                                Loop
                                szinkstring = honnanindul + "\" + lista22
                                ArchiveFormat = "zip"
                                szinkstring = szinkstring + "." + ArchiveFormat
                                If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                    My.Computer.FileSystem.DeleteFile(szinkstring)
                                End If
                                mithajt(21) = "FP"
                                Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                mittoltfel = mittoltfel + masol1 + "|"
                                feltoltfiles(szinkstring, sftp1)
                            Else
                                lista22 = masol1
                                Do While InStr(lista22, "\") <> 0
                                    lista22 = lista22.Substring(InStr(lista22, "\"))
                                Loop
                                szinkstring = honnanindul + "\" + lista22
                                ArchiveFormat = "zip"
                                szinkstring = szinkstring + "." + ArchiveFormat
                                If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                    My.Computer.FileSystem.DeleteFile(szinkstring)
                                End If
                                mithajt(21) = "FP"
                                Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                mittoltfel = mittoltfel + masol1 + "|"
                                feltoltfiles(szinkstring, sftp1)
                            End If
                        Loop
                    Next

                Else

                    For aa = 0 To SendPaths.Count - 1
                        dd.Add(SendPaths(aa) + "¤")
                    Next
                    For aa = 1 To dd.Count
                        masol = dd(aa)
                        Do While Len(masol) <> 0
                            masol1 = ""
                            Do While masol.Substring(0, 1) <> "¤"
                                masol1 = masol1 + masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)

                            masol2 = masol1
                            If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                talalte = False
                            Else
                                talalte = True
                            End If
                            If talalte = True Then

                                lista22 = masol1
                                Do While InStr(lista22, "\") <> 0
                                    lista22 = lista22.Substring(InStr(lista22, "\"))
                                Loop
                                szinkstring = honnanindul + "\" + lista22
                                ArchiveFormat = "zip"
                                szinkstring = szinkstring + "." + ArchiveFormat

                                ' Same per-entry reset as in the first pass.
                                mostigennem = False
                                szabademasolni(masol1)
                                If mostigennem Then
                                    mithajt(21) = "FP"
                                    If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                        My.Computer.FileSystem.DeleteFile(szinkstring)
                                    End If
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfiles(szinkstring, sftp1)
                                End If
                            Else
                                lista22 = masol1
                                Do While InStr(lista22, "\") <> 0
                                    lista22 = lista22.Substring(InStr(lista22, "\"))
                                Loop
                                szinkstring = honnanindul + "\" + lista22
                                ArchiveFormat = "zip"
                                szinkstring = szinkstring + "." + ArchiveFormat
                                If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                    My.Computer.FileSystem.DeleteFile(szinkstring)
                                End If
                                mithajt(21) = "FP"

                                zzz = masol1
                                Do While InStr(zzz, "\") <> 0
                                    zzz = zzz.Substring(InStr(zzz, "\"))
                                Loop
                                Dim ff As Integer = 0
                                ' Same relative-pattern setup as in the first pass. The current
                                ' directory stays changed after this.
                                My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(zzz))
                                lista22 = ""
                                Do While vege(ff) <> ""
                                    lista22 = lista22 & ControlChars.Quote & zzz & "\*." & vege(ff) & ControlChars.Quote & " "
                                    ff = ff + 1
                                Loop
                                lista22 = lista22.Substring(0, Len(lista22) - 1)
                                Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " -r " & lista22, AppWinStyle.Hide, True)

                                mittoltfel = mittoltfel + masol1 + "|"
                                feltoltfiles(szinkstring, sftp1)
                            End If
                        Loop
                    Next
                End If
            End If
            ' Normal end. mithajt(20) gets "VEG" and the session is closed, and Exit Sub keeps
            ' execution out of the handler below.
            mithajt(20) = "VEG"
            sftp1.Disconnect()
            Exit Sub
' Error handler. It shows the error text, closes the session and still sets mithajt(20) to "VEG",
' so that marker is reached whether the run finishes or fails.
VEGE:
            MsgBox(Err.Description, MsgBoxStyle.DefaultButton1 + MsgBoxStyle.Critical)
            If Protocol = "SFTP" Then
                sftp1.Disconnect()
            End If
            mithajt(20) = "VEG"
        Else
            ' No session is opened here; each archive is handed to feltoltfile by its local path.
            ' Both names on this Dim get their own new Collection: ff1 collects the "¤"-joined
            ' path strings and ff2 the matching indexes.
            Dim ff1, ff2 As New Collection
            Dim lista22 As String = ""
            Dim aa, bb, cc As Double
            If feladatok Then
                If CheckBox2.Checked = False Then
                    mindene = True
                Else
                    mindene = False
                    Dim zzz As Double
                    zzz = 0
                    Do While vege(zzz) <> ""
                        vege(zzz) = ""
                        zzz = zzz + 1
                    Loop

                    BaseCount = 1
                    NewValue = 0
                    cc = 0
                    ' Same extension collection as in the SFTP branch.
                    Do While BaseCount <> sza()
                        If elemekch(BaseCount) = True Then
                            If InStr(elemek(BaseCount), ";") <> 0 Then
                                RemainingExtensions = elemek(BaseCount)
                                Do While RemainingExtensions <> ""
                                    vege(cc + NewValue) = bt1()
                                    NewValue = NewValue + 1
                                Loop
                                NewValue = NewValue - 1
                                cc = cc + 1
                            Else
                                vege(cc + NewValue) = elemek(BaseCount).Substring(2)
                                cc = cc + 1
                            End If
                        End If
                        BaseCount = BaseCount + 1
                    Loop
                    ExtensionCount = cc + NewValue

                End If
                ' Same removal of repeated extensions as in the SFTP branch.
                aa = 0
                Do While vege(aa) <> ""
                    Dim is1 As Boolean = False
                    For bb = 0 To aa - 1
                        If vege(aa) = vege(bb) Then
                            is1 = True
                            Exit For
                        End If
                    Next
                    If is1 Then
                        ExtensionCount = ExtensionCount - 1
                        bb = aa
                        Do While vege(bb) <> ""
                            vege(bb) = vege(bb + 1)
                            bb = bb + 1
                        Loop
                        vege(bb) = ""
                        aa = aa - 1
                    End If
                    aa = aa + 1
                Loop

                If mindene Then
                    If HasAnyFileChecked() = True Then
                        aa = 1
                        Do While TaskNames(aa) <> ""
                            If fich(aa) = True Then
                                ff1.Add(szink(aa))
                                ff2.Add(aa)
                            End If
                            aa = aa + 1
                        Loop
                        For aa = 1 To ff1.Count
                            masol = ff1(aa)
                            Do While Len(masol) <> 0
                                masol1 = ""
                                Do While masol.Substring(0, 1) <> "¤"
                                    masol1 = masol1 + masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1
                                If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                    talalte = False
                                Else
                                    talalte = True
                                End If
                                If talalte = True Then
                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    ' In this branch the archive path is kept in zzz rather than
                                    ' in szinkstring.
                                    Dim zzz As String = honnanindul + "\" + lista22
                                    ArchiveFormat = "zip"
                                    zzz = zzz + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(zzz) = True Then
                                        My.Computer.FileSystem.DeleteFile(zzz)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & zzz & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                    mittoltfel = mittoltfel + masol1 + "|"
                                    ' Uploaded right after 7za returns and before the next path is
                                    ' archived.
                                    feltoltfile(zzz)
                                Else
                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    Dim zzz As String = honnanindul + "\" + lista22
                                    ArchiveFormat = "zip"
                                    zzz = zzz + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(zzz) = True Then
                                        My.Computer.FileSystem.DeleteFile(zzz)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & zzz & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfile(zzz)
                                End If
                            Loop
                        Next
                    End If
                    'masodik
                    Dim ff5 As New Collection
                    If HasAnyPathChecked() = True Then
                        aa = 1
                        Do While PathItems(aa) <> ""
                            If pich(aa) = True Then
                                ff5.Add(szinkprogram(aa))
                            End If
                            aa = aa + 1
                        Loop
                        For aa = 1 To ff5.Count
                            masol = ff5(aa)
                            Do While Len(masol) <> 0
                                masol1 = ""
                                Do While masol.Substring(0, 1) <> "¤"
                                    masol1 = masol1 + masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1
                                If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                    talalte = False
                                Else
                                    talalte = True
                                End If
                                If talalte = True Then
                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    Dim zzz As String = honnanindul + "\" + lista22
                                    ArchiveFormat = "zip"
                                    zzz = zzz + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(zzz) = True Then
                                        My.Computer.FileSystem.DeleteFile(zzz)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & zzz & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfile(zzz)
                                Else
                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    Dim zzz As String = honnanindul + "\" + lista22
                                    ArchiveFormat = "zip"
                                    zzz = zzz + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(zzz) = True Then
                                        My.Computer.FileSystem.DeleteFile(zzz)
                                    End If
                                    mithajt(21) = "FP"
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & zzz & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfile(zzz)
                                End If
                            Loop
                        Next
                    End If
                Else
                    If HasAnyFileChecked() = True Then
                        aa = 1
                        Do While TaskNames(aa) <> ""
                            If fich(aa) = True Then
                                ff1.Add(szink(aa))
                                ff2.Add(aa)
                            End If
                            aa = aa + 1
                        Loop
                        For aa = 1 To ff1.Count
                            masol = ff1(aa)
                            Do While Len(masol) <> 0
                                masol1 = ""
                                Do While masol.Substring(0, 1) <> "¤"
                                    masol1 = masol1 + masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1
                                If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                    talalte = False
                                Else
                                    talalte = True
                                End If
                                If talalte = True Then
                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    ArchiveFormat = "zip"
                                    Dim zzz As String = honnanindul + "\" + lista22
                                    zzz = zzz + "." + ArchiveFormat
                                    ' Reset for each entry so an earlier result cannot carry over.
                                    mostigennem = False
                                    szabademasolni(masol1)
                                    If mostigennem Then
                                        If My.Computer.FileSystem.FileExists(zzz) = True Then
                                            My.Computer.FileSystem.DeleteFile(zzz)
                                        End If
                                        mithajt(21) = "FP"
                                        Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & zzz & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                        mittoltfel = mittoltfel + masol1 + "|"
                                        feltoltfile(zzz)
                                    End If

                                Else
                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    Dim zzz As String = honnanindul + "\" + lista22
                                    ArchiveFormat = "zip"
                                    zzz = zzz + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(zzz) = True Then
                                        My.Computer.FileSystem.DeleteFile(zzz)
                                    End If

                                    mithajt(21) = "FP"

                                    ' lista22 is reused here for the folder's last segment, and
                                    ' lista223 holds the patterns.
                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    Dim ff As Integer = 0
                                    ' The current directory is set to the parent folder so the
                                    ' relative patterns resolve. It stays changed after the method
                                    ' returns.
                                    My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(lista22))
                                    Dim lista223 As String = ""
                                    Do While vege(ff) <> ""
                                        lista223 = lista223 & ControlChars.Quote & lista22 & "\*." & vege(ff) & ControlChars.Quote & " "
                                        ff = ff + 1
                                    Loop
                                    ' Trims the trailing space. An empty vege makes this fail and
                                    ' ends the run in the error handler.
                                    lista223 = lista223.Substring(0, Len(lista223) - 1)
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & zzz & ControlChars.Quote & " -r " & lista223, AppWinStyle.Hide, True)
                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfile(zzz)
                                End If
                            Loop

                        Next
                    End If
                    'masodik
                    Dim ff5 As New Collection
                    If HasAnyPathChecked() = True Then
                        aa = 1
                        Do While PathItems(aa) <> ""
                            If pich(aa) = True Then
                                ff5.Add(szinkprogram(aa))
                            End If
                            aa = aa + 1
                        Loop
                        For aa = 1 To ff5.Count
                            masol = ff5(aa)
                            Do While Len(masol) <> 0
                                masol1 = ""
                                Do While masol.Substring(0, 1) <> "¤"
                                    masol1 = masol1 + masol.Substring(0, 1)
                                    masol = masol.Substring(1)
                                Loop
                                masol = masol.Substring(1)
                                masol2 = masol1
                                If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                    talalte = False
                                Else
                                    talalte = True
                                End If
                                If talalte = True Then
                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    ArchiveFormat = "zip"
                                    Dim zzz As String = honnanindul + "\" + lista22
                                    zzz = zzz + "." + ArchiveFormat
                                    mostigennem = False
                                    szabademasolni(masol1)
                                    If mostigennem Then
                                        mithajt(21) = "FP"
                                        If My.Computer.FileSystem.FileExists(zzz) = True Then
                                            My.Computer.FileSystem.DeleteFile(zzz)
                                        End If
                                        Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & zzz & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                        mittoltfel = mittoltfel + masol1 + "|"
                                        feltoltfile(zzz)
                                    End If
                                Else
                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    Dim zzz As String = honnanindul + "\" + lista22
                                    ArchiveFormat = "zip"
                                    zzz = zzz + "." + ArchiveFormat
                                    If My.Computer.FileSystem.FileExists(zzz) = True Then
                                        My.Computer.FileSystem.DeleteFile(zzz)
                                    End If

                                    mithajt(21) = "FP"

                                    lista22 = masol1
                                    Do While InStr(lista22, "\") <> 0
                                        lista22 = lista22.Substring(InStr(lista22, "\"))
                                    Loop
                                    Dim ff As Integer = 0
                                    My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(lista22))
                                    Dim lista223 As String = ""
                                    Do While vege(ff) <> ""
                                        lista223 = lista223 & ControlChars.Quote & lista22 & "\*." & vege(ff) & ControlChars.Quote & " "
                                        ff = ff + 1
                                    Loop
                                    lista223 = lista223.Substring(0, Len(lista223) - 1)
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & zzz & ControlChars.Quote & " -r " & lista223, AppWinStyle.Hide, True)

                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfile(zzz)
                                End If
                            Loop
                        Next
                    End If

                End If
            End If
            ' SendPaths pass for this branch. szures decides whether the extension filter applies.
            If fajlok = True Then
                Dim dd As New Collection
                lista22 = ""
                Dim zzz, szinkstring As String
                zzz = ""
                szinkstring = ""
                If szures = False Then
                    mindene = True
                Else
                    mindene = False
                    Dim zzzzz As Double
                    zzzzz = 0
                    Do While vege(zzzzz) <> ""
                        vege(zzzzz) = ""
                        zzzzz = zzzzz + 1
                    Loop

                    BaseCount = 1
                    NewValue = 0
                    cc = 0
                    Do While BaseCount <> sza()
                        If elemekch(BaseCount) = True Then
                            If InStr(elemek(BaseCount), ";") <> 0 Then
                                RemainingExtensions = elemek(BaseCount)
                                Do While RemainingExtensions <> ""
                                    vege(cc + NewValue) = bt1()
                                    NewValue = NewValue + 1
                                Loop
                                NewValue = NewValue - 1
                                cc = cc + 1
                            Else
                                vege(cc + NewValue) = elemek(BaseCount).Substring(2)
                                cc = cc + 1
                            End If
                        End If
                        BaseCount = BaseCount + 1
                    Loop
                    ExtensionCount = cc + NewValue

                End If
                Dim is1d As Boolean = False
                aa = 0
                ' Same removal of repeated extensions; bb is the inner index here.
                Do While vege(aa) <> ""
                    is1d = False
                    For bb = 0 To aa - 1
                        If vege(aa) = vege(bb) Then
                            is1d = True
                            Exit For
                        End If
                    Next
                    If is1d Then
                        ExtensionCount = ExtensionCount - 1
                        bb = aa
                        Do While vege(bb) <> ""
                            vege(bb) = vege(bb + 1)
                            bb = bb + 1
                        Loop
                        vege(bb) = ""
                        aa = aa - 1
                    End If
                    aa = aa + 1
                Loop
                If mindene Then
                    ' Each line gets a trailing "¤" so the same splitter applies.
                    For aa = 0 To SendPaths.Count - 1
                        dd.Add(SendPaths(aa) + "¤")
                    Next
                    For aa = 1 To dd.Count
                        masol = dd(aa)
                        Do While Len(masol) <> 0
                            masol1 = ""
                            Do While masol.Substring(0, 1) <> "¤"
                                masol1 = masol1 + masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)
                            masol2 = masol1
                            If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                talalte = False
                            Else
                                talalte = True
                            End If
                            If talalte = True Then
                                lista22 = masol1
                                Do While InStr(lista22, "\") <> 0
                                    lista22 = lista22.Substring(InStr(lista22, "\"))
                                Loop
                                szinkstring = honnanindul + "\" + lista22
                                ArchiveFormat = "zip"
                                szinkstring = szinkstring + "." + ArchiveFormat
                                If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                    My.Computer.FileSystem.DeleteFile(szinkstring)
                                End If
                                mithajt(21) = "FP"
                                Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                mittoltfel = mittoltfel + masol1 + "|"
                                feltoltfile(szinkstring)
                            Else
                                lista22 = masol1
                                Do While InStr(lista22, "\") <> 0
                                    lista22 = lista22.Substring(InStr(lista22, "\"))
                                Loop
                                szinkstring = honnanindul + "\" + lista22
                                ArchiveFormat = "zip"
                                szinkstring = szinkstring + "." + ArchiveFormat
                                If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                    My.Computer.FileSystem.DeleteFile(szinkstring)
                                End If
                                mithajt(21) = "FP"
                                Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                mittoltfel = mittoltfel + masol1 + "|"
                                feltoltfile(szinkstring)
                            End If
                        Loop
                    Next
                Else
                    For aa = 0 To SendPaths.Count - 1
                        dd.Add(SendPaths(aa) + "¤")
                    Next
                    For aa = 1 To dd.Count
                        masol = dd(aa)
                        Do While Len(masol) <> 0
                            masol1 = ""
                            Do While masol.Substring(0, 1) <> "¤"
                                masol1 = masol1 + masol.Substring(0, 1)
                                masol = masol.Substring(1)
                            Loop
                            masol = masol.Substring(1)
                            masol2 = masol1
                            If My.Computer.FileSystem.DirectoryExists(masol2) = True Then
                                talalte = False
                            Else
                                talalte = True
                            End If
                            If talalte = True Then
                                lista22 = masol1
                                Do While InStr(lista22, "\") <> 0
                                    lista22 = lista22.Substring(InStr(lista22, "\"))
                                Loop
                                szinkstring = honnanindul + "\" + lista22
                                ArchiveFormat = "zip"
                                szinkstring = szinkstring + "." + ArchiveFormat

                                mostigennem = False
                                ' Only a file that szabademasolni accepts gets its old archive
                                ' deleted and a new one built.
                                szabademasolni(masol1)
                                If mostigennem Then
                                    mithajt(21) = "FP"
                                    If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                        My.Computer.FileSystem.DeleteFile(szinkstring)
                                    End If
                                    Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " " & ControlChars.Quote & masol1 & ControlChars.Quote, AppWinStyle.Hide, True)
                                    mittoltfel = mittoltfel + masol1 + "|"
                                    feltoltfile(szinkstring)
                                End If
                            Else
                                lista22 = masol1
                                Do While InStr(lista22, "\") <> 0
                                    lista22 = lista22.Substring(InStr(lista22, "\"))
                                Loop
                                szinkstring = honnanindul + "\" + lista22
                                ArchiveFormat = "zip"
                                szinkstring = szinkstring + "." + ArchiveFormat
                                If My.Computer.FileSystem.FileExists(szinkstring) = True Then
                                    My.Computer.FileSystem.DeleteFile(szinkstring)
                                End If

                                mithajt(21) = "FP"

                                lista22 = masol1
                                Do While InStr(lista22, "\") <> 0
                                    lista22 = lista22.Substring(InStr(lista22, "\"))
                                Loop
                                Dim ff As Integer = 0
                                ' Same relative-pattern setup; the current directory stays changed
                                ' afterwards.
                                My.Computer.FileSystem.CurrentDirectory = masol1.Substring(0, Len(masol1) - Len(lista22))
                                Dim lista223 As String = ""
                                Do While vege(ff) <> ""
                                    lista223 = lista223 & ControlChars.Quote & lista22 & "\*." & vege(ff) & ControlChars.Quote & " "
                                    ff = ff + 1
                                Loop
                                lista223 = lista223.Substring(0, Len(lista223) - 1)
                                Shell(ControlChars.Quote & honnanindul & "\7za" & ControlChars.Quote & " a -ssw -t" & ArchiveFormat & " " & ControlChars.Quote & szinkstring & ControlChars.Quote & " -r " & lista223, AppWinStyle.Hide, True)

                                mittoltfel = mittoltfel + masol1 + "|"
                                feltoltfile(szinkstring)
                            End If
                        Loop
                    Next
                End If
            End If
            ' End marker for this branch. Errors raised here also pass through VEGE, which sets
            ' the same marker.
            mithajt(20) = "VEG"
        End If
    End Sub

End Class
