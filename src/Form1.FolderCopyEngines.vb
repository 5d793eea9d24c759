' Copies single files and whole folder trees to a local target, an FTP server or an SFTP server,
' and writes progress text into slots of mithajt as it goes. The folder routines fill FileList2
' through CollectFiles, derive each file's target path from the folder's last name segment and its
' path below the source folder, then pass each pair to a per-file routine. Local single-file
' copying compares modification times, may ask through Form5, and appends each written path plus
' "|" to kiment. When mindene is False, only files whose extension szabademasolni finds in vege
' are copied or uploaded. The FTP and SFTP uploads share tavolimappa, which each folder routine
' clears before its loop, so that folders are created only when the subfolder changes.
Imports Jscape.Sftp
Imports Jscape.Ssh

Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Copies the file honnan into folder hova under its own name, or, if the user chooses, copies
    ''' the target back over the source. It writes the shared fields TargetFile, _sourceTime,
    ''' _targetTime, _sourcePart, _targetPart, _sourceSeconds and _targetSeconds, so after a call
    ''' they hold values from the last file.
    ''' </summary>
    Private Sub masolasq(ByVal honnan As String, ByVal hova As String)
        Dim bhonnan As String = honnan

        ' InStr is 1-based and Substring 0-based, so each pass drops everything through the first
        ' backslash: "C:\a\b.txt" becomes "a\b.txt" and then "b.txt".
        While InStr(bhonnan, "\") <> 0
            bhonnan = bhonnan.Substring(InStr(bhonnan, "\"))
        End While

        TargetFile = hova & "\" & bhonnan

        If My.Computer.FileSystem.FileExists(honnan) Then

            ' The status line shows the percent done and at most the last 90 characters of the
            ' path. With ProgressBar2 at 30 of 120 and a 120-character path, it reads "FO|25%
            ' Másolás folyamatban: " followed by the path from its 31st character.
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & honnan.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & honnan
            End If

            If My.Computer.FileSystem.FileExists(TargetFile) Then
                ' The date text is the part before the first space and the time is the part after
                ' it. The loops need a space in each string and two colons in each time, because
                ' Substring(0, 1) on an empty string throws.
                _sourceTime = FileDateTime(honnan).ToString
                _targetTime = FileDateTime(TargetFile).ToString
                _sourcePart = ""
                _targetPart = ""

                While _sourceTime.Substring(0, 1) <> " "
                    _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                    _sourceTime = _sourceTime.Substring(1)
                End While
                _sourceTime = _sourceTime.Substring(1)
                While _targetTime.Substring(0, 1) <> " "
                    _targetPart = _targetPart & _targetTime.Substring(0, 1)
                    _targetTime = _targetTime.Substring(1)
                End While
                _targetTime = _targetTime.Substring(1)

                ' Times are compared only when the dates are the same. Hours, minutes and seconds
                ' become one count, so 14:03:07 gives 50587 and 14:03:03 gives 50583. A gap under
                ' 5 seconds either way counts as the same file, and nothing is copied.
                If _sourcePart = _targetPart Then
                    _sourcePart = ""
                    _targetPart = ""
                    While _sourceTime.Substring(0, 1) <> ":"
                        _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                        _sourceTime = _sourceTime.Substring(1)
                    End While
                    _sourceTime = _sourceTime.Substring(1)
                    While _targetTime.Substring(0, 1) <> ":"
                        _targetPart = _targetPart & _targetTime.Substring(0, 1)
                        _targetTime = _targetTime.Substring(1)
                    End While
                    _targetTime = _targetTime.Substring(1)
                    _sourceSeconds = CDbl(_sourcePart) * 3600
                    _targetSeconds = CDbl(_targetPart) * 3600
                    _sourcePart = ""
                    _targetPart = ""
                    While _sourceTime.Substring(0, 1) <> ":"
                        _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                        _sourceTime = _sourceTime.Substring(1)
                    End While
                    _sourceTime = _sourceTime.Substring(1)
                    While _targetTime.Substring(0, 1) <> ":"
                        _targetPart = _targetPart & _targetTime.Substring(0, 1)
                        _targetTime = _targetTime.Substring(1)
                    End While
                    _targetTime = _targetTime.Substring(1)
                    _sourceSeconds = _sourceSeconds + (CDbl(_sourcePart) * 60) + CDbl(_sourceTime)
                    _targetSeconds = _targetSeconds + (CDbl(_targetPart) * 60) + CDbl(_targetTime)
                    ' The bounds are strict, so a gap of exactly 5 seconds still goes on to the
                    ' copy below.
                    If (_sourceSeconds - _targetSeconds) < 5 And (_sourceSeconds - _targetSeconds) > -5 Then
                        Exit Sub
                    End If
                End If

                ' With mindene set, every file is handled. When the source is newer, eredmeny1
                ' decides: 1 copies source to target, 2 copies target over source, and 3 or any
                ' other value copies nothing. When the source is not newer, it is copied over the
                ' target without asking.
                If mindene Then
                    If FileDateTime(honnan) > FileDateTime(TargetFile) Then
                        ' When mindig1 is True the dialog is skipped and the previous eredmeny1
                        ' answer is applied again.
                        If mindig1 = False Then
                            Form5.Label2.Text = "(" & honnan & ")"
                            form5m = False
                            Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                            Form5.ShowDialog()
                        End If
                        Select Case eredmeny1
                            Case 1
                                FileCopy(honnan, TargetFile)
                                ' kiment collects every written path, each ended by "|".
                                kiment = kiment & TargetFile & "|"

                            Case 2
                                FileCopy(TargetFile, honnan)
                                ' Here the source was overwritten, so its path is the one
                                ' recorded.
                                kiment = kiment & honnan & "|"

                            Case 3
                                Exit Sub
                        End Select
                        Exit Sub
                    Else
                        FileCopy(honnan, TargetFile)
                        kiment = kiment & TargetFile & "|"
                    End If
                End If
            Else
                ' A source with no file at the target is copied without any date check.
                If mindene Then
                    FileCopy(honnan, TargetFile)
                    kiment = kiment & TargetFile & "|"
                End If
            End If

            ' Without mindene, the extension filter gates every copy. mostigennem is reset before
            ' each szabademasolni call because that routine only ever sets it to True.
            If mindene = False Then
                If My.Computer.FileSystem.FileExists(TargetFile) Then
                    If FileDateTime(honnan) > FileDateTime(TargetFile) Then
                        ' A file of a listed extension brings up the dialog, and any other file
                        ' ends here. With mindig1 set, both the dialog and this check are skipped,
                        ' but each case below checks the extension again before copying.
                        If mindig1 = False Then
                            mostigennem = False
                            szabademasolni(TargetFile)
                            If mostigennem Then
                                Form5.Label2.Text = "(" & honnan & ")"
                                form5m = False
                                Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                                Form5.ShowDialog()
                            Else
                                Exit Sub
                            End If

                        End If
                        Select Case eredmeny1
                            Case 1
                                mostigennem = False
                                szabademasolni(TargetFile)
                                If mostigennem Then
                                    FileCopy(honnan, TargetFile)
                                    kiment = kiment & TargetFile & "|"
                                End If

                            Case 2
                                mostigennem = False
                                szabademasolni(TargetFile)
                                If mostigennem Then
                                    FileCopy(TargetFile, honnan)
                                    kiment = kiment & honnan & "|"
                                End If

                            Case 3
                                Exit Sub
                        End Select
                        ' Every case, including values other than 1 to 3, ends the call here, so
                        ' the copy branches below are not reached.
                        Exit Sub
                    Else
                        mostigennem = False
                        szabademasolni(TargetFile)
                        If mostigennem Then
                            FileCopy(honnan, TargetFile)
                            kiment = kiment & TargetFile & "|"
                        End If
                    End If
                Else
                    ' There is no target yet, so the file is copied only if its extension is
                    ' listed.
                    mostigennem = False
                    szabademasolni(TargetFile)
                    If mostigennem Then
                        FileCopy(honnan, TargetFile)
                        kiment = kiment & TargetFile & "|"
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uploads one local file over FTP into almappa under its own name, with the FTP user and
    ''' password placed in the URL given to feltolt. When mindene is False the extension must be
    ''' listed in vege, or nothing is sent; a missing source shows an error box.
    ''' </summary>
    Private Sub masolasf(ByVal honnan As String)
        Dim bhonnan As String = honnan

        While InStr(bhonnan, "\") <> 0
            bhonnan = bhonnan.Substring(InStr(bhonnan, "\"))
        End While

        ' The remote path is the bare file name under almappa, so "C:\x\a.txt" becomes almappa &
        ' "/a.txt".
        TargetFile = "/" & bhonnan

        If My.Computer.FileSystem.FileExists(honnan) Then
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & honnan.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & honnan
            End If

            If mindene Then
                feltolt(honnan, "ftp://" & BackupFtpUser & ":" & BackupFtpPassword & "@" & BackupFtpHost & almappa & TargetFile)
            Else
                mostigennem = False
                szabademasolni(honnan)
                If mostigennem Then
                    feltolt(honnan, "ftp://" & BackupFtpUser & ":" & BackupFtpPassword & "@" & BackupFtpHost & almappa & TargetFile)
                Else
                    Exit Sub
                End If
            End If
        Else
            MsgBox("Nem létezik ilyen nevű fájl", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Works like masolasf, but over an Sftp session opened by the caller, uploading to almappa
    ''' &amp; "/" &amp; the file name.
    ''' </summary>
    Private Sub smasolasf(ByVal honnan As String, ByRef sftp As Sftp)
        Dim bhonnan As String = honnan

        While InStr(bhonnan, "\") <> 0
            bhonnan = bhonnan.Substring(InStr(bhonnan, "\"))
        End While

        TargetFile = "/" & bhonnan

        If My.Computer.FileSystem.FileExists(honnan) Then
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & honnan.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & honnan
            End If

            If mindene Then
                sftp.Upload(honnan, almappa & TargetFile)
            Else
                mostigennem = False
                szabademasolni(honnan)
                If mostigennem Then
                    sftp.Upload(honnan, almappa & TargetFile)
                Else
                    Exit Sub
                End If
            End If
        Else
            MsgBox("Nem létezik ilyen nevű fájl", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Sets mostigennem to True when the extension of a is any of the first ExtensionCount entries
    ''' of vege. It never sets it back to False, so callers reset it first. With ExtensionCount at
    ''' zero no entry is tested.
    ''' </summary>
    Private Sub szabademasolni(ByVal a As String)
        ' BaseCount is a shared field, not a local, so after a normal finish it equals
        ' ExtensionCount. The test is ordinal and case-sensitive: with vege(0) = "txt", "a.txt"
        ' matches but "a.TXT" does not.
        BaseCount = 0
        While BaseCount <> ExtensionCount
            If a.EndsWith("." & vege(BaseCount), StringComparison.Ordinal) Then
                mostigennem = True
            End If
            BaseCount = BaseCount + 1
        End While
    End Sub

    ''' <summary>
    ''' Copies the folder tree mit into hova, keeping the folder's last name segment as a folder
    ''' there. Each file goes to SyncFileAskTargetNewer, with the target path first and the source
    ''' second.
    ''' </summary>
    Private Sub mappamasol(ByVal mit As String, ByVal hova As String)
        mithajt(4) = mithajt(4) & "PVA0"
        FileList2.Clear()

        CollectFiles(mit)

        ' mithajt(3) gets "PM|" and the file count, after "PVA0" has been appended to mithajt(4).
        mithajt(3) = "PM|" & FileList2.Count
        mithajt(6) = "UPD"
        Dim bmit As String = mit
        While InStr(bmit, "\") <> 0
            bmit = bmit.Substring(InStr(bmit, "\"))
        End While

        ' For a drive root such as "C:\", the name loop leaves bmit empty, so files land directly
        ' under hova: "C:\x.txt" maps to "E:\Backup\x.txt".
        If My.Computer.FileSystem.DirectoryExists(hova & "\" & bmit) = False Then
            MkDir(hova & "\" & bmit)
        End If

        Dim i As Integer
        ' FileList2 is read from index 1 to Count. The target is hova, then the folder's last
        ' name, then the part of the file path after mit. With mit "C:\Data\Docs" and hova
        ' "E:\Backup", "C:\Data\Docs\a\b.txt" maps to "E:\Backup\Docs\a\b.txt".
        For i = 1 To FileList2.Count
            _sourcePath = FileList2(i)
            _targetPath = hova & "\" & bmit & FileList2(i).ToString.Substring(Len(mit))
            mappa(_targetPath)
            SyncFileAskTargetNewer(_targetPath, _sourcePath)
        Next
    End Sub

    ''' <summary>
    ''' Walks the tree the same way as mappamasol, but passes each file to SyncFileWithoutPrompt.
    ''' </summary>
    Private Sub mappamasolkerdesnelkul(ByVal mit As String, ByVal hova As String)
        mithajt(4) = mithajt(4) & "PVA0"
        FileList2.Clear()

        CollectFiles(mit)

        mithajt(3) = "PM|" & FileList2.Count
        mithajt(6) = "UPD"
        Dim bmit As String = mit
        While InStr(bmit, "\") <> 0
            bmit = bmit.Substring(InStr(bmit, "\"))
        End While

        If My.Computer.FileSystem.DirectoryExists(hova & "\" & bmit) = False Then
            MkDir(hova & "\" & bmit)
        End If

        Dim i As Integer
        For i = 1 To FileList2.Count
            _sourcePath = FileList2(i)
            _targetPath = hova & "\" & bmit & FileList2(i).ToString.Substring(Len(mit))
            mappa(_targetPath)
            SyncFileWithoutPrompt(_targetPath, _sourcePath)
        Next
    End Sub

    ''' <summary>
    ''' Uses the same walk and per-file routine as mappamasolkerdesnelkul, except that FileList2 is
    ''' cleared before "PVA0" is appended and mithajt(6) is not set to "UPD".
    ''' </summary>
    Private Sub mappamasole(ByVal mit As String, ByVal hova As String)
        FileList2.Clear()
        mithajt(4) = mithajt(4) & "PVA0"

        CollectFiles(mit)

        mithajt(3) = "PM|" & FileList2.Count

        Dim bmit As String = mit
        While InStr(bmit, "\") <> 0
            bmit = bmit.Substring(InStr(bmit, "\"))
        End While

        If My.Computer.FileSystem.DirectoryExists(hova & "\" & bmit) = False Then
            MkDir(hova & "\" & bmit)
        End If
        Dim i As Integer
        For i = 1 To FileList2.Count
            _sourcePath = FileList2(i)
            _targetPath = hova & "\" & bmit & FileList2(i).ToString.Substring(Len(mit))
            mappa(_targetPath)
            SyncFileWithoutPrompt(_targetPath, _sourcePath)
        Next
    End Sub

    ''' <summary>
    ''' Walks the tree the same way as mappamasol, passing each pair to SyncFileBothWays.
    ''' </summary>
    Private Sub mappamasolw(ByVal mit As String, ByVal hova As String)
        mithajt(4) = mithajt(4) & "PVA0"
        FileList2.Clear()

        CollectFiles(mit)

        mithajt(3) = "PM|" & FileList2.Count
        mithajt(6) = "UPD"
        Dim bmit As String = mit
        While InStr(bmit, "\") <> 0
            bmit = bmit.Substring(InStr(bmit, "\"))
        End While

        If My.Computer.FileSystem.DirectoryExists(hova & "\" & bmit) = False Then
            MkDir(hova & "\" & bmit)
        End If

        Dim i As Integer
        For i = 1 To FileList2.Count
            _sourcePath = FileList2(i)
            _targetPath = hova & "\" & bmit & FileList2(i).ToString.Substring(Len(mit))
            mappa(_targetPath)
            SyncFileBothWays(_targetPath, _sourcePath)

        Next
    End Sub

    ''' <summary>
    ''' Walks the tree the same way as mappamasol, passing each pair to SyncFilePair.
    ''' </summary>
    Private Sub mappamasolq(ByVal mit As String, ByVal hova As String)
        mithajt(4) = mithajt(4) & "PVA0"
        FileList2.Clear()

        CollectFiles(mit)

        mithajt(3) = "PM|" & FileList2.Count
        mithajt(6) = "UPD"
        Dim bmit As String = mit
        While InStr(bmit, "\") <> 0
            bmit = bmit.Substring(InStr(bmit, "\"))
        End While

        If My.Computer.FileSystem.DirectoryExists(hova & "\" & bmit) = False Then
            MkDir(hova & "\" & bmit)
        End If

        Dim i As Integer
        For i = 1 To FileList2.Count
            _sourcePath = FileList2(i)
            _targetPath = hova & "\" & bmit & FileList2(i).ToString.Substring(Len(mit))
            mappa(_targetPath)
            SyncFilePair(_targetPath, _sourcePath)
        Next
    End Sub

    ''' <summary>
    ''' The subfolder (with its ending "/") of the file the FTP or SFTP backup uploaded last, whose
    ''' folders on the server are made already; each backed-up folder starts it afresh.
    ''' </summary>
    Dim tavolimappa As String

    ''' <summary>
    ''' Uploads the folder tree mit over FTP. Each file goes under almappa at its path relative to
    ''' mit, without the folder's own name; UploadItemToFtp turns the backslashes into slashes.
    ''' </summary>
    Private Sub mappamasolf(ByVal mit As String)
        mithajt(4) = mithajt(4) & "PVA0"
        FileList2.Clear()

        CollectFiles(mit)

        mithajt(3) = "PM|" & FileList2.Count
        mithajt(6) = "UPD"
        Dim bmit As String = mit
        While InStr(bmit, "\") <> 0
            bmit = bmit.Substring(InStr(bmit, "\"))
        End While

        Dim i As Integer
        ' tavolimappa is cleared so the first file in a subfolder always gets its folders made.
        tavolimappa = ""
        For i = 1 To FileList2.Count
            _sourcePath = FileList2(i)
            ' Len(mit) + 1 also drops the backslash after mit, so "C:\Data\Docs\a\b.txt" under
            ' "C:\Data\Docs" gives "a\b.txt". Once hiba is True after an item, the remaining files
            ' are skipped.
            _targetPath = FileList2(i).ToString.Substring(Len(mit) + 1)
            UploadItemToFtp(_targetPath, _sourcePath)
            If hiba = True Then
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uploads the folder tree mit over the given Sftp session into almappa/bmit, keeping each
    ''' file's path below mit.
    ''' </summary>
    Private Sub smappamasolf(ByVal mit As String, ByRef sftp As Sftp)
        mithajt(4) = mithajt(4) & "PVA0"
        FileList2.Clear()

        CollectFiles(mit)
        mithajt(3) = "PM|" & FileList2.Count
        mithajt(6) = "UPD"
        Dim bmit As String = mit
        While InStr(bmit, "\") <> 0
            bmit = bmit.Substring(InStr(bmit, "\"))
        End While

        ' The folder almappa/bmit is created before any upload into it; one left by an earlier
        ' backup is kept (MakeDir fails on it).
        Try
            sftp.MakeDir(almappa & "/" & bmit)
        Catch
        End Try
        Dim i As Integer
        tavolimappa = ""
        For i = 1 To FileList2.Count
            _sourcePath = FileList2(i)
            _targetPath = FileList2(i).ToString.Substring(Len(mit) + 1)
            ' bmit is passed so every folder path and upload path starts with almappa/bmit.
            UploadItemToSftp(_targetPath, _sourcePath, bmit, sftp)

            If hiba = True Then
                Exit Sub
            End If
        Next
    End Sub


    ''' <summary>
    ''' Uploads one file of a folder backup over FTP, where targetPath is relative to the backed-up
    ''' folder. A source that no longer exists is skipped without a message.
    ''' </summary>
    Private Sub UploadItemToFtp(ByVal targetPath, ByVal sourcePath)
        If My.Computer.FileSystem.FileExists(sourcePath) Then
            If Len(sourcePath) > 90 Then
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath.ToString.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath
            End If

            ' A file of a subfolder needs its folders on the server: unless the file before was in
            ' the same one, they are made one level at a time first, and one that is there already
            ' is kept.
            targetPath = Replace(targetPath, "\", "/")
            ' k walks the slashes: for "a/b/c.txt" it is 2 and then 4, making "a" and then "a/b",
            ' and tavolimappa keeps "a/b/". A file at the top has no slash, so k is 0 and
            ' tavolimappa becomes empty.
            Dim k As Integer = InStr(targetPath, "/")
            If targetPath.Substring(0, InStrRev(targetPath, "/")) = tavolimappa Then k = 0
            tavolimappa = targetPath.Substring(0, InStrRev(targetPath, "/"))
            Do While k > 0
                Try
                    Dim keres As Net.FtpWebRequest = CType(Net.WebRequest.Create("ftp://" & BackupFtpHost & almappa & "/" & targetPath.Substring(0, k - 1)), Net.FtpWebRequest)
                    keres.Method = Net.WebRequestMethods.Ftp.MakeDirectory
                    keres.Credentials = New Net.NetworkCredential(BackupFtpUser, BackupFtpPassword)
                    ' Any failure, such as the folder already existing, is swallowed and the next
                    ' level is tried.
                    keres.GetResponse().Close()
                Catch
                End Try
                k = InStr(k + 1, targetPath, "/")
            Loop
            ' The upload URL carries the user and password, while the folder requests pass them
            ' through NetworkCredential.
            feltolt(sourcePath, "ftp://" & BackupFtpUser & ":" & BackupFtpPassword & "@" & BackupFtpHost & almappa & "/" & targetPath)
            ' "PVAL" is appended while ProgressBar2 is below its maximum and "PVA0" once it has
            ' reached it; "UPD" is set in both cases.
            If ProgressBar2.Value < ProgressBar2.Maximum Then
                mithajt(4) = mithajt(4) & "PVAL"
                mithajt(6) = "UPD"
            Else
                mithajt(4) = mithajt(4) & "PVA0"
                mithajt(6) = "UPD"
            End If


        End If
    End Sub

    ''' <summary>
    ''' SFTP form of UploadItemToFtp: the file goes to almappa/folderName/targetPath on the open
    ''' session, with the same folder creation and progress markers.
    ''' </summary>
    Private Sub UploadItemToSftp(ByVal targetPath As String, ByVal sourcePath As String, ByVal folderName As String, ByRef sftp As Sftp)
        If My.Computer.FileSystem.FileExists(sourcePath) Then
            If Len(sourcePath) > 90 Then
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath
            End If

            ' As over FTP, the file's subfolders are made first, one level at a time, unless the file
            ' before was in the same one.
            targetPath = Replace(targetPath, "\", "/")
            Dim k As Integer = InStr(targetPath, "/")
            If targetPath.Substring(0, InStrRev(targetPath, "/")) = tavolimappa Then k = 0
            tavolimappa = targetPath.Substring(0, InStrRev(targetPath, "/"))
            Do While k > 0
                Try
                    ' Failures here, including folders that already exist, are ignored, so the
                    ' upload below is still attempted.
                    sftp.MakeDir(almappa & "/" & folderName & "/" & targetPath.Substring(0, k - 1))
                Catch
                End Try
                k = InStr(k + 1, targetPath, "/")
            Loop
            sftp.Upload(sourcePath, almappa & "/" & folderName & "/" & targetPath)

            If ProgressBar2.Value < ProgressBar2.Maximum Then
                mithajt(4) = mithajt(4) & "PVAL"
                mithajt(6) = "UPD"
            Else
                mithajt(4) = mithajt(4) & "PVA0"
                mithajt(6) = "UPD"
            End If


        End If
    End Sub
End Class
