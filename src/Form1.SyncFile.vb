' Copies single files from a source path to a target path, skipping pairs whose timestamps fall
' within a few seconds of each other and, in two of the three variants, asking through Form5 what
' to do when the timestamps conflict. Each method writes a status line into mithajt(7) and
' compares the string forms of both FileDateTime values. The fields _sourceTime, _targetTime,
' _sourcePart, _targetPart, _sourceSeconds and _targetSeconds serve as scratch space for that
' comparison. Each call does at most one FileCopy and appends the overwritten path plus "|" to
' kiment. The answers kept in mindig, eredmeny, mindig1 and eredmeny1 carry over between calls, so
' the file that first raises a dialog can decide later ones.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Syncs one file pair and prompts when the target has a later timestamp that the five-second
    ''' window does not absorb. A missing source makes the call do nothing at all, and a missing
    ''' target is created by copying. The parameters have no declared type, so they are late-bound
    ''' Objects.
    ''' </summary>
    Private Sub SyncFileAskTargetNewer(ByVal targetPath, ByVal sourcePath)
        If My.Computer.FileSystem.FileExists(sourcePath) Then
            ' Paths longer than 90 characters are shown by their last 90 only, so a 120-character
            ' path starts at index 30. The percentage is Value/Maximum passed to Math.Round, which
            ' rounds halves to even: 37 of 200 gives 18.5, shown as 18%.
            If Len(sourcePath) > 90 Then
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath.ToString.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath
            End If
            If My.Computer.FileSystem.FileExists(targetPath) Then
                ' The timestamps are split by their string form, so the result follows the current
                ' culture's format. The text before the first space is taken as the date. After
                ' it, the hours and the minutes each end at a colon, and whatever remains is read
                ' as seconds.
                _sourceTime = FileDateTime(sourcePath).ToString
                _targetTime = FileDateTime(targetPath).ToString
                _sourcePart = ""
                _targetPart = ""
                ' Moves characters into _sourcePart until the first space, then drops the space,
                ' leaving only the time text in _sourceTime.
                While Not _sourceTime.Substring(0, 1) = " "
                    _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                    _sourceTime = _sourceTime.Substring(1)
                End While
                _sourceTime = _sourceTime.Substring(1)
                While Not _targetTime.Substring(0, 1) = " "
                    _targetPart = _targetPart & _targetTime.Substring(0, 1)
                    _targetTime = _targetTime.Substring(1)
                End While
                _targetTime = _targetTime.Substring(1)
                ' Only when both date texts match are the times reduced to seconds. A pair on
                ' different days goes straight to the full DateTime comparison below with no
                ' tolerance.
                If _sourcePart = _targetPart Then
                    _sourcePart = ""
                    _targetPart = ""
                    While Not _sourceTime.Substring(0, 1) = ":"
                        _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                        _sourceTime = _sourceTime.Substring(1)
                    End While
                    _sourceTime = _sourceTime.Substring(1)
                    While Not _targetTime.Substring(0, 1) = ":"
                        _targetPart = _targetPart & _targetTime.Substring(0, 1)
                        _targetTime = _targetTime.Substring(1)
                    End While
                    _targetTime = _targetTime.Substring(1)
                    ' The hour text becomes a number through implicit conversion before being
                    ' multiplied by 3600.
                    _sourceSeconds = _sourcePart * 3600
                    _targetSeconds = _targetPart * 3600
                    _sourcePart = ""
                    _targetPart = ""
                    While Not _sourceTime.Substring(0, 1) = ":"
                        _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                        _sourceTime = _sourceTime.Substring(1)
                    End While
                    _sourceTime = _sourceTime.Substring(1)
                    While Not _targetTime.Substring(0, 1) = ":"
                        _targetPart = _targetPart & _targetTime.Substring(0, 1)
                        _targetTime = _targetTime.Substring(1)
                    End While
                    _targetTime = _targetTime.Substring(1)
                    ' Example: source 12:30:07 and target 12:30:10 give 43200+1800+7 = 45007 and
                    ' 45010 seconds.
                    _sourceSeconds = _sourceSeconds + (_sourcePart * 60) + _sourceTime
                    _targetSeconds = _targetSeconds + (_targetPart * 60) + _targetTime
                    ' A difference from -4 through 4 seconds counts as the same file, so the copy
                    ' is skipped and control jumps to the progress marker. 45010 - 45007 = 3 takes
                    ' this jump; a difference of exactly 5 does not.
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then GoTo Tovabb
                End If
                ' Reached when the dates differ or the seconds differ by 5 or more. The real
                ' DateTime values are compared here, so an older target falls through to the
                ' unconditional copy in the Else branch.
                If FileDateTime(sourcePath) < FileDateTime(targetPath) Then
                    ' The dialog appears only while mindig is False. form5m is True here and False
                    ' in the older-target prompt of SyncFileBothWays, marking which case the
                    ' dialog is shown for.
                    If mindig = False Then
                        Form5.Label2.Text = "(" & sourcePath & ")"
                        Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                        form5m = True
                        Form5.ShowDialog()
                    End If
                    ' When mindig is True, no dialog is shown and the eredmeny value left from
                    ' an earlier file decides this one.
                    Select Case eredmeny
                        Case 1
                            ' Case 1 overwrites the newer target with the source, and the target
                            ' path is recorded.
                            FileCopy(sourcePath, targetPath)
                            kiment = kiment & targetPath & "|"
                        Case 2
                            ' This copies the target back over the source, so the source is
                            ' what gets recorded.
                            FileCopy(targetPath, sourcePath)
                            kiment = kiment & sourcePath & "|"
                        Case 3
                            ' Exit Sub returns before the Tovabb block, so a file skipped this way
                            ' adds no marker to mithajt(4). Any other eredmeny value outside 1 to
                            ' 3 copies nothing but still adds the marker.
                            Exit Sub
                    End Select
                Else
                    ' The source is newer, so it is copied without asking.
                    FileCopy(sourcePath, targetPath)
                    kiment = kiment & targetPath & "|"
                End If
            Else
                ' No target exists yet, so the source is copied to create it.
                FileCopy(sourcePath, targetPath)
                kiment = kiment & targetPath & "|"

            End If
Tovabb:
            ' Both the normal end and the Tovabb jump arrive here, so copied and skipped files
            ' alike add one four-character marker to mithajt(4). The marker is PVAL while
            ' ProgressBar2 is below its maximum and PVA0 once it has reached it; mithajt(6)
            ' becomes UPD either way.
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
    ''' Uses the same status line and timestamp window as SyncFileAskTargetNewer. Any pair outside
    ''' the window is copied from source to target whichever file is newer, with no dialog and no
    ''' remembered answer.
    ''' </summary>
    Private Sub SyncFileWithoutPrompt(ByVal targetPath, ByVal sourcePath)
        If My.Computer.FileSystem.FileExists(sourcePath) Then
            If Len(sourcePath) > 90 Then
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath.ToString.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath
            End If
            If My.Computer.FileSystem.FileExists(targetPath) Then
                _sourceTime = FileDateTime(sourcePath).ToString
                _targetTime = FileDateTime(targetPath).ToString
                _sourcePart = ""
                _targetPart = ""
                While Not _sourceTime.Substring(0, 1) = " "
                    _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                    _sourceTime = _sourceTime.Substring(1)
                End While
                _sourceTime = _sourceTime.Substring(1)
                While Not _targetTime.Substring(0, 1) = " "
                    _targetPart = _targetPart & _targetTime.Substring(0, 1)
                    _targetTime = _targetTime.Substring(1)
                End While
                _targetTime = _targetTime.Substring(1)
                ' Here too the seconds window applies only when the date texts are equal.
                If _sourcePart = _targetPart Then
                    _sourcePart = ""
                    _targetPart = ""
                    While Not _sourceTime.Substring(0, 1) = ":"
                        _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                        _sourceTime = _sourceTime.Substring(1)
                    End While
                    _sourceTime = _sourceTime.Substring(1)
                    While Not _targetTime.Substring(0, 1) = ":"
                        _targetPart = _targetPart & _targetTime.Substring(0, 1)
                        _targetTime = _targetTime.Substring(1)
                    End While
                    _targetTime = _targetTime.Substring(1)
                    _sourceSeconds = _sourcePart * 3600
                    _targetSeconds = _targetPart * 3600
                    _sourcePart = ""
                    _targetPart = ""
                    While Not _sourceTime.Substring(0, 1) = ":"
                        _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                        _sourceTime = _sourceTime.Substring(1)
                    End While
                    _sourceTime = _sourceTime.Substring(1)
                    While Not _targetTime.Substring(0, 1) = ":"
                        _targetPart = _targetPart & _targetTime.Substring(0, 1)
                        _targetTime = _targetTime.Substring(1)
                    End While
                    _targetTime = _targetTime.Substring(1)
                    _sourceSeconds = _sourceSeconds + (_sourcePart * 60) + _sourceTime
                    _targetSeconds = _targetSeconds + (_targetPart * 60) + _targetTime
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then GoTo Tovabb
                End If

                ' Reached both when the dates differ and when the seconds differ by 5 or more, so
                ' a newer target is overwritten as well.
                FileCopy(sourcePath, targetPath)
                kiment = kiment & targetPath & "|"


            Else
                FileCopy(sourcePath, targetPath)
                kiment = kiment & targetPath & "|"

            End If
Tovabb:
            ' This method adds the marker to mithajt(4) but, unlike the other two, leaves
            ' mithajt(6) unchanged.
            If ProgressBar2.Value < ProgressBar2.Maximum Then
                mithajt(4) = mithajt(4) & "PVAL"
            Else
                mithajt(4) = mithajt(4) & "PVA0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Extends SyncFileAskTargetNewer with a second prompt for the opposite case. A timestamp
    ''' difference in either direction beyond the window can therefore lead to a dialog. A missing
    ''' target is copied without asking.
    ''' </summary>
    Private Sub SyncFileBothWays(ByVal targetPath, ByVal sourcePath)
        If My.Computer.FileSystem.FileExists(sourcePath) Then
            If Len(sourcePath) > 90 Then
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath.ToString.Substring(Len(sourcePath) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round((ProgressBar2.Value / ProgressBar2.Maximum) * 100) & "%   Másolás folyamatban: " & sourcePath
            End If
            If My.Computer.FileSystem.FileExists(targetPath) Then
                _sourceTime = FileDateTime(sourcePath).ToString
                _targetTime = FileDateTime(targetPath).ToString
                _sourcePart = ""
                _targetPart = ""
                While Not _sourceTime.Substring(0, 1) = " "
                    _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                    _sourceTime = _sourceTime.Substring(1)
                End While
                _sourceTime = _sourceTime.Substring(1)
                While Not _targetTime.Substring(0, 1) = " "
                    _targetPart = _targetPart & _targetTime.Substring(0, 1)
                    _targetTime = _targetTime.Substring(1)
                End While
                _targetTime = _targetTime.Substring(1)
                ' The same five-second window as in the other methods decides whether the pair is
                ' left alone.
                If _sourcePart = _targetPart Then
                    _sourcePart = ""
                    _targetPart = ""
                    While Not _sourceTime.Substring(0, 1) = ":"
                        _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                        _sourceTime = _sourceTime.Substring(1)
                    End While
                    _sourceTime = _sourceTime.Substring(1)
                    While Not _targetTime.Substring(0, 1) = ":"
                        _targetPart = _targetPart & _targetTime.Substring(0, 1)
                        _targetTime = _targetTime.Substring(1)
                    End While
                    _targetTime = _targetTime.Substring(1)
                    _sourceSeconds = _sourcePart * 3600
                    _targetSeconds = _targetPart * 3600
                    _sourcePart = ""
                    _targetPart = ""
                    While Not _sourceTime.Substring(0, 1) = ":"
                        _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                        _sourceTime = _sourceTime.Substring(1)
                    End While
                    _sourceTime = _sourceTime.Substring(1)
                    While Not _targetTime.Substring(0, 1) = ":"
                        _targetPart = _targetPart & _targetTime.Substring(0, 1)
                        _targetTime = _targetTime.Substring(1)
                    End While
                    _targetTime = _targetTime.Substring(1)
                    _sourceSeconds = _sourceSeconds + (_sourcePart * 60) + _sourceTime
                    _targetSeconds = _targetSeconds + (_targetPart * 60) + _targetTime
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then GoTo Tovabb
                End If
                ' A newer target is handled exactly as in SyncFileAskTargetNewer, using mindig and
                ' eredmeny.
                If FileDateTime(sourcePath) < FileDateTime(targetPath) Then
                    If mindig = False Then
                        Form5.Label2.Text = "(" & sourcePath & ")"
                        Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                        form5m = True
                        Form5.ShowDialog()
                    End If
                    Select Case eredmeny
                        Case 1
                            FileCopy(sourcePath, targetPath)
                            kiment = kiment & targetPath & "|"
                        Case 2
                            FileCopy(targetPath, sourcePath)
                            ' This records the source path, because that is the file that was
                            ' overwritten.
                            kiment = kiment & sourcePath & "|"
                        Case 3
                            Exit Sub
                    End Select
                Else
                    ' An older target gets its own dialog message, shown only while mindig1 is
                    ' False; form5m is set to False for this case.
                    If FileDateTime(sourcePath) > FileDateTime(targetPath) Then

                        If mindig1 = False Then
                            Form5.Label2.Text = "(" & sourcePath & ")"
                            Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                            form5m = False
                            Form5.ShowDialog()
                        End If
                        ' Older-target files use the separate pair mindig1 and eredmeny1, so
                        ' each direction keeps its own remembered answer.
                        Select Case eredmeny1
                            Case 1
                                ' Case 1 replaces the older target with the newer source, case 2
                                ' writes the older target back over the source, and case 3 leaves
                                ' the pair untouched.
                                FileCopy(sourcePath, targetPath)
                                kiment = kiment & targetPath & "|"
                            Case 2
                                FileCopy(targetPath, sourcePath)
                                kiment = kiment & sourcePath & "|"
                            Case 3
                                ' Leaving here skips the Tovabb block, so, as with eredmeny, no
                                ' marker is added to mithajt(4) for this file.
                                Exit Sub
                        End Select
                    Else
                        ' Reached only when the two DateTime values are equal, and then the source
                        ' is copied.
                        FileCopy(sourcePath, targetPath)
                        kiment = kiment & targetPath & "|"
                    End If
                End If
            Else
                ' No target exists, so it is created by copying the source without any prompt.
                FileCopy(sourcePath, targetPath)
                kiment = kiment & targetPath & "|"
            End If
Tovabb:
            ' Same marker logic as in SyncFileAskTargetNewer. PVAL marks that ProgressBar2 is
            ' still below its maximum, and PVA0 that it has reached it.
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
