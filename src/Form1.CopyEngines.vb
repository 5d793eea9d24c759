' Copies a single source file into a destination folder under its own file name, in three variants
' that share the same first half. Each builds TargetFile, posts a progress line into mithajt(7),
' and returns early when an existing target is on the same date and within five seconds of the
' source. After that, masolase overwrites without asking, masolas asks through Form5 when the
' target is newer, and masolasw also asks when the target is older. The mindene flag picks between
' writing directly and writing only after szabademasolni(TargetFile) has left mostigennem True, so
' mostigennem is cleared before each such call. Every file written is appended to the kiment
' string, followed by "|".
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on the form's shared fields rather than locals, so TargetFile and the _source/_target
    ''' parsing fields still hold this call's values afterwards. With mindene True, a newer target
    ''' triggers the Form5 prompt and any other target is overwritten or created directly. With
    ''' mindene False the same decisions are made, but every write first passes through
    ''' szabademasolni.
    ''' </summary>
    Private Sub masolas(ByVal honnan As String, ByVal hova As String)
        Dim ff As String = honnan
        ' Strips the directory. InStr is 1-based, so Substring at that position drops everything
        ' up to and including the backslash: "C:\a\b.txt" becomes "a\b.txt" and then "b.txt". A
        ' path with no backslash is used whole.
        While InStr(ff, "\") <> 0
            ff = ff.Substring(InStr(ff, "\"))
        End While
        ' This is set before the existence check, so TargetFile is updated even when the source
        ' turns out to be missing. A backslash is always inserted between hova and the name.
        TargetFile = hova & "\" & ff
        ' A missing source makes the call do nothing at all: no status text, no copy and no kiment
        ' entry.
        If My.Computer.FileSystem.FileExists(honnan) = True Then
            ' The status line is "FO|", then the percentage of ProgressBar2, then the path cut to
            ' its last 90 characters. For Value 30 of Maximum 120 it shows 25%, and a
            ' 120-character path is shown from its 31st character on.
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan
            End If
            ' The five-second skip below is only evaluated when a target already exists.
            If My.Computer.FileSystem.FileExists(TargetFile) = True Then
                ' The timestamps are turned into text in the current culture's default format. The
                ' loops below rely on that text being the date, one space, then
                ' hour:minute:second.
                _sourceTime = FileDateTime(honnan).ToString
                _targetTime = FileDateTime(TargetFile).ToString
                ' The part fields are cleared because the loops append to them one character at a
                ' time.
                _sourcePart = ""
                _targetPart = ""
                'eltároltam két különbéző stringben két különbéző dátumot
                While _sourceTime.Substring(0, 1) <> " "  'itt kezdem el vizsgálni a dátumokat
                    _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                    _sourceTime = _sourceTime.Substring(1)
                End While
                ' After the loop the part holds the date text before the first space; this
                ' Substring removes the space so only the time text remains.
                _sourceTime = _sourceTime.Substring(1)
                While _targetTime.Substring(0, 1) <> " "
                    _targetPart = _targetPart & _targetTime.Substring(0, 1)
                    _targetTime = _targetTime.Substring(1)
                End While
                _targetTime = _targetTime.Substring(1) 'évek voltak

                If _sourcePart = _targetPart Then 'amúgy csak a további pontokat kell vizsgálni
                    ' Only matching date texts get the tolerance check. If the dates differ, the
                    ' code goes straight to the full DateTime comparison below.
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
                    ' The hour text, read up to the first colon, is converted to seconds; for
                    ' example "10" gives 36000.
                    _sourceSeconds = CDbl(_sourcePart) * 3600
                    _targetSeconds = CDbl(_targetPart) * 3600
                    ' Cleared again before the minute text is collected, since the hour text is
                    ' still in them.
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
                    ' Minutes are read up to the second colon, and whatever text remains is parsed
                    ' as seconds. So 10:15:30 becomes 36000 + 900 + 30 = 36930.
                    _sourceSeconds = _sourceSeconds + (CDbl(_sourcePart) * 60) + CDbl(_sourceTime)
                    _targetSeconds = _targetSeconds + (CDbl(_targetPart) * 60) + CDbl(_targetTime)
                    ' Both bounds are strict. A target at 10:15:33 against a source at 10:15:30 is
                    ' 3 seconds apart and is skipped as already copied. Exactly 5 seconds apart is
                    ' not skipped and goes on to the comparison.
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then
                        Exit Sub
                    End If
                End If
                If mindene = True Then
                    ' Compares the full DateTime values again rather than the parsed text, so this
                    ' test also covers targets on a different date.
                    If FileDateTime(honnan) < FileDateTime(TargetFile) Then
                        ' When mindig is True the dialog is not shown and whatever eredmeny
                        ' already holds is applied, so one answer covers all later files.
                        If mindig = False Then
                            ' form5m is set True for the newer-target question; masolasw sets it
                            ' False when it asks about an older target.
                            Form5.Label2.Text = "(" & honnan & ")"
                            form5m = True
                            Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                            Form5.ShowDialog()
                        End If
                        ' eredmeny is read after the dialog closes. A value of 1 overwrites the
                        ' target, 2 copies the target back over the source, and 3 or any other
                        ' value writes nothing.
                        Select Case eredmeny
                            Case 1
                                FileCopy(honnan, TargetFile)
                                ' Each written file is logged with a trailing "|", so kiment
                                ' builds up a separator-terminated list of paths.
                                kiment = kiment & TargetFile & "|"
                            Case 2
                                FileCopy(TargetFile, honnan)
                                ' Case 2 writes the source, so the source path is the one logged.
                                kiment = kiment & honnan & "|"
                            Case 3
                                Exit Sub
                        End Select
                        Exit Sub
                    Else
                        ' The source is not older than the target, including equal timestamps, so
                        ' it is copied over without a question.
                        FileCopy(honnan, TargetFile)
                        kiment = kiment & TargetFile & "|"
                    End If
                End If
            Else
                ' A missing target is simply created in this mode. With mindene False nothing
                ' happens here, and the block below creates it instead.
                If mindene = True Then
                    FileCopy(honnan, TargetFile)
                    kiment = kiment & TargetFile & "|"
                End If
            End If
            ' With mindene False every copy first clears mostigennem and calls
            ' szabademasolni(TargetFile); the copy goes ahead only if mostigennem is True
            ' afterwards.
            If mindene = False Then
                ' Makes the same decisions as the mindene True branch, repeated with each write
                ' gated.
                If My.Computer.FileSystem.FileExists(TargetFile) = True Then
                    If FileDateTime(honnan) < FileDateTime(TargetFile) Then
                        If mindig = False Then
                            mostigennem = False
                            ' The check runs before the dialog. When szabademasolni leaves
                            ' mostigennem False, the user is never asked and nothing is copied.
                            szabademasolni(TargetFile)
                            If mostigennem = True Then
                                Form5.Label2.Text = "(" & honnan & ")"
                                form5m = True
                                Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                                Form5.ShowDialog()
                            Else : Exit Sub 'mert nem lehet másolni
                            End If
                        End If
                        ' Each chosen copy is gated by szabademasolni again, including when
                        ' mindig suppressed the dialog.
                        Select Case eredmeny
                            Case 1
                                mostigennem = False
                                szabademasolni(TargetFile)
                                If mostigennem = True Then
                                    FileCopy(honnan, TargetFile)
                                    kiment = kiment & TargetFile & "|"
                                End If
                            Case 2
                                mostigennem = False
                                szabademasolni(TargetFile)
                                If mostigennem = True Then
                                    FileCopy(TargetFile, honnan)
                                    kiment = kiment & honnan & "|"
                                End If
                            ' Only this branch leaves early. An eredmeny outside 1–3 falls through
                            ' the Select, and the call ends with nothing written.
                            Case 3
                                Exit Sub
                        End Select
                    Else
                        ' The target is not newer, so there is a single gated overwrite with no
                        ' question.
                        mostigennem = False
                        szabademasolni(TargetFile)
                        If mostigennem = True Then
                            FileCopy(honnan, TargetFile)
                            kiment = kiment & TargetFile & "|"
                        End If
                    End If
                Else
                    ' There is no target yet; the copy is still gated by szabademasolni.
                    mostigennem = False
                    szabademasolni(TargetFile)
                    If mostigennem = True Then
                        FileCopy(honnan, TargetFile)
                        kiment = kiment & TargetFile & "|"
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts the same way as masolas, including the five-second skip. After that, an existing
    ''' target is overwritten without comparing which file is newer and without any Form5 prompt.
    ''' Nothing is ever copied back onto the source, and eredmeny, mindig and mindig1 are not used.
    ''' </summary>
    Private Sub masolase(ByVal honnan As String, ByVal hova As String)
        Dim ff As String = honnan
        While InStr(ff, "\") <> 0
            ff = ff.Substring(InStr(ff, "\"))
        End While
        TargetFile = hova & "\" & ff
        If My.Computer.FileSystem.FileExists(honnan) = True Then
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan
            End If
            If My.Computer.FileSystem.FileExists(TargetFile) = True Then
                ' Uses the same text parse as masolas: date text before the space, then hour,
                ' minute and remaining seconds, with an early return when both stamps fall on the
                ' same date less than 5 seconds apart.
                _sourceTime = FileDateTime(honnan).ToString
                _targetTime = FileDateTime(TargetFile).ToString
                _sourcePart = ""
                _targetPart = ""
                'eltároltam két különbéző stringben két különbéző dátumot
                While _sourceTime.Substring(0, 1) <> " "  'itt kezdem el vizsgálni a dátumokat
                    _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                    _sourceTime = _sourceTime.Substring(1)
                End While
                _sourceTime = _sourceTime.Substring(1)
                While _targetTime.Substring(0, 1) <> " "
                    _targetPart = _targetPart & _targetTime.Substring(0, 1)
                    _targetTime = _targetTime.Substring(1)
                End While
                _targetTime = _targetTime.Substring(1) 'évek voltak

                If _sourcePart = _targetPart Then 'amúgy csak a további pontokat kell vizsgálni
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
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then
                        Exit Sub
                    End If
                End If

                ' Reached for any existing target outside the tolerance, whether it is older or
                ' newer than the source.
                If mindene = True Then
                    FileCopy(honnan, TargetFile)
                    kiment = kiment & TargetFile & "|"
                Else
                    ' mostigennem is cleared first, so a True value can only come from this
                    ' szabademasolni call.
                    mostigennem = False
                    szabademasolni(TargetFile)
                    If mostigennem = True Then
                        FileCopy(honnan, TargetFile)
                        kiment = kiment & TargetFile & "|"
                    End If
                End If
            Else
                ' The two If blocks are exclusive, so exactly one of them runs for a missing
                ' target.
                If mindene = True Then
                    FileCopy(honnan, TargetFile)
                    kiment = kiment & TargetFile & "|"
                End If
                If mindene = False Then
                    mostigennem = False
                    szabademasolni(TargetFile)
                    If mostigennem = True Then
                        FileCopy(honnan, TargetFile)
                        kiment = kiment & TargetFile & "|"
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like masolas, but an older target also triggers a prompt. Newer targets are answered through
    ''' eredmeny (mindig) and older ones through eredmeny1 (mindig1), so each case keeps its
    ''' own remembered answer.
    ''' </summary>
    Private Sub masolasw(ByVal honnan As String, ByVal hova As String)
        Dim ff As String = honnan
        While InStr(ff, "\") <> 0
            ff = ff.Substring(InStr(ff, "\"))
        End While
        TargetFile = hova & "\" & ff
        If My.Computer.FileSystem.FileExists(honnan) = True Then
            If Len(honnan) > 90 Then
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan.Substring(Len(honnan) - 90)
            Else
                mithajt(7) = "FO|" & Math.Round(ProgressBar2.Value / ProgressBar2.Maximum * 100) & "%   " & "Másolás folyamatban: " & honnan
            End If
            ' Only an existing target leads to the timestamp parse and the prompts; otherwise the
            ' mindene branches below simply create it.
            If My.Computer.FileSystem.FileExists(TargetFile) = True Then
                ' Uses the same skip test as masolas: equal date text and less than 5 seconds
                ' between the parsed times ends the call before either prompt.
                _sourceTime = FileDateTime(honnan).ToString
                _targetTime = FileDateTime(TargetFile).ToString
                _sourcePart = ""
                _targetPart = ""
                'eltároltam két különbéző stringben két különbéző dátumot
                While _sourceTime.Substring(0, 1) <> " "  'itt kezdem el vizsgálni a dátumokat
                    _sourcePart = _sourcePart & _sourceTime.Substring(0, 1)
                    _sourceTime = _sourceTime.Substring(1)
                End While
                _sourceTime = _sourceTime.Substring(1)
                While _targetTime.Substring(0, 1) <> " "
                    _targetPart = _targetPart & _targetTime.Substring(0, 1)
                    _targetTime = _targetTime.Substring(1)
                End While
                _targetTime = _targetTime.Substring(1) 'évek voltak

                If _sourcePart = _targetPart Then 'amúgy csak a további pontokat kell vizsgálni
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
                    If _targetSeconds - _sourceSeconds < 5 And _targetSeconds - _sourceSeconds > -5 Then
                        Exit Sub
                    End If
                End If


                If mindene = True Then
                    ' A newer target gets the same prompt and the same eredmeny answers as in
                    ' masolas.
                    If FileDateTime(honnan) < FileDateTime(TargetFile) Then
                        If mindig = False Then
                            Form5.Label2.Text = "(" & honnan & ")"
                            form5m = True
                            Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                            Form5.ShowDialog()
                        End If
                        Select Case eredmeny
                            Case 1
                                FileCopy(honnan, TargetFile)
                                kiment = kiment & TargetFile & "|"
                            Case 2
                                FileCopy(TargetFile, honnan)
                                kiment = kiment & honnan & "|"
                            Case 3
                                Exit Sub
                        End Select
                        Exit Sub
                    Else
                        ' An older target gets its own question. form5m False and the changed
                        ' Label1 text distinguish it from the newer-target one.
                        If FileDateTime(honnan) > FileDateTime(TargetFile) Then
                            If mindig1 = False Then
                                Form5.Label2.Text = "(" & honnan & ")"
                                form5m = False
                                Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                                Form5.ShowDialog()
                            End If
                            ' The values 1, 2 and 3 mean the same as for eredmeny: overwrite the
                            ' target, copy the target back over the source, or leave both.
                            Select Case eredmeny1
                                Case 1
                                    FileCopy(honnan, TargetFile)
                                    kiment = kiment & TargetFile & "|"
                                Case 2
                                    FileCopy(TargetFile, honnan)
                                    kiment = kiment & honnan & "|"
                                Case 3
                                    Exit Sub
                            End Select
                            Exit Sub
                        Else
                            ' Equal timestamps take neither prompt and overwrite the target
                            ' directly.
                            FileCopy(honnan, TargetFile)
                            kiment = kiment & TargetFile & "|"
                        End If
                    End If
                End If
            Else
                ' For a missing target this is the only write in mindene True mode.
                If mindene = True Then
                    FileCopy(honnan, TargetFile)
                    kiment = kiment & TargetFile & "|"
                End If
            End If
            ' This is the gated version of the same three cases. Each Select answer calls
            ' szabademasolni again before writing, including when mindig or mindig1 suppressed the
            ' dialog.
            If mindene = False Then
                If My.Computer.FileSystem.FileExists(TargetFile) = True Then
                    If FileDateTime(honnan) < FileDateTime(TargetFile) Then
                        If mindig = False Then
                            mostigennem = False
                            szabademasolni(TargetFile)
                            If mostigennem = True Then
                                form5m = True
                                Form5.Label2.Text = "(" & honnan & ")"
                                Form5.Label1.Text = "A célhelyen újabb fájlt találtam, mint a forráshelyen. Mit tegyek?"
                                Form5.ShowDialog()
                            Else : Exit Sub 'mert nem lehet másolni
                            End If
                        End If
                        Select Case eredmeny
                            Case 1
                                mostigennem = False
                                szabademasolni(TargetFile)
                                If mostigennem = True Then
                                    FileCopy(honnan, TargetFile)
                                    kiment = kiment & TargetFile & "|"
                                End If
                            Case 2
                                mostigennem = False
                                szabademasolni(TargetFile)
                                If mostigennem = True Then
                                    FileCopy(TargetFile, honnan)
                                    kiment = kiment & honnan & "|"
                                End If
                            Case 3
                                Exit Sub
                        End Select
                    Else
                        If FileDateTime(honnan) > FileDateTime(TargetFile) Then
                            If mindig1 = False Then
                                mostigennem = False
                                ' For an older target the gate is checked before asking, just as
                                ' for a newer one; a refusal ends the call without a dialog.
                                szabademasolni(TargetFile)
                                If mostigennem = True Then
                                    Form5.Label2.Text = "(" & honnan & ")"
                                    form5m = False
                                    Form5.Label1.Text = "A célhelyen régebbi fájlt találtam, mint a forráshelyen. Mit tegyek?"
                                    Form5.ShowDialog()
                                Else : Exit Sub 'mert nem lehet másolni
                                End If
                            End If
                            ' eredmeny1 values mean the same as above, and an answer outside 1–3
                            ' writes nothing.
                            Select Case eredmeny1
                                Case 1
                                    mostigennem = False
                                    szabademasolni(TargetFile)
                                    If mostigennem = True Then
                                        FileCopy(honnan, TargetFile)
                                        kiment = kiment & TargetFile & "|"
                                    End If
                                Case 2
                                    mostigennem = False
                                    szabademasolni(TargetFile)
                                    If mostigennem = True Then
                                        FileCopy(TargetFile, honnan)
                                        kiment = kiment & honnan & "|"
                                    End If
                                Case 3
                                    Exit Sub
                            End Select
                        Else
                            ' Equal timestamps lead to a gated overwrite with no question.
                            mostigennem = False
                            szabademasolni(TargetFile)
                            If mostigennem = True Then
                                FileCopy(honnan, TargetFile)
                                kiment = kiment & TargetFile & "|"
                            End If
                        End If
                    End If
                Else
                    ' There is no target yet; it is created only if szabademasolni allows it.
                    mostigennem = False
                    szabademasolni(TargetFile)
                    If mostigennem = True Then
                        FileCopy(honnan, TargetFile)
                        kiment = kiment & TargetFile & "|"
                    End If
                End If
            End If

        End If
    End Sub

End Class
