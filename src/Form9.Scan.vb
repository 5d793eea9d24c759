' Builds a side-by-side listing of files from two folder scans and writes it into the form's
' FileTable. mappa and mappa1 enumerate a directory, either through Form1.olvashato or through Dir
' with one "*.ext" pattern per entry of vege. They add each relative path to listbox3 when it has
' no folder part, or to listbox5 when it has one, tagged "@J" by mappa and "@B" by mappa1.
' BuildResultTable then walks both list boxes and pairs adjacent entries whose names match without
' regard to case, letting datum compare the two files' modification times through the shared
' _dateVerdict field. Both scans must fill the list boxes before BuildResultTable runs, and
' ListBox1 and ListBox2 must still have the folders selected that datum resolves names against.
' ReadUntilSemicolon consumes _extensionList one pattern at a time, and ApplyPlaceholderImages
' puts one resource image into every preview box.
Partial Public Class Form9
    Inherits Form

    ''' <summary>
    ''' Gives both preview boxes and PhotoBox3 through PhotoBox25 the same My.Resources.semmi image,
    ''' so a picture box added to the form needs its own line here.
    ''' </summary>
    Private Sub ApplyPlaceholderImages()
        FirstPreview.Image = My.Resources.semmi
        SecondPreview.Image = My.Resources.semmi
        PhotoBox3.Image = My.Resources.semmi
        PhotoBox4.Image = My.Resources.semmi
        PhotoBox5.Image = My.Resources.semmi
        PhotoBox6.Image = My.Resources.semmi
        PhotoBox7.Image = My.Resources.semmi
        PhotoBox8.Image = My.Resources.semmi
        PhotoBox9.Image = My.Resources.semmi
        PhotoBox10.Image = My.Resources.semmi
        PhotoBox11.Image = My.Resources.semmi
        PhotoBox12.Image = My.Resources.semmi
        PhotoBox13.Image = My.Resources.semmi
        PhotoBox14.Image = My.Resources.semmi
        PhotoBox15.Image = My.Resources.semmi
        PhotoBox16.Image = My.Resources.semmi
        PhotoBox17.Image = My.Resources.semmi
        PhotoBox18.Image = My.Resources.semmi
        PhotoBox19.Image = My.Resources.semmi
        PhotoBox20.Image = My.Resources.semmi
        PhotoBox21.Image = My.Resources.semmi
        PhotoBox22.Image = My.Resources.semmi
        PhotoBox23.Image = My.Resources.semmi
        PhotoBox24.Image = My.Resources.semmi
        PhotoBox25.Image = My.Resources.semmi
    End Sub
    ''' <summary>
    ''' Rebuilds FileTable from row 1. Column 1 holds a name from the "J" side, column 3 a name from
    ''' the "B" side and column 2 a tag letter. A used row is one whose column 2 is not empty, and
    ''' the first empty column 2 marks the end of the table.
    ''' </summary>
    Private Sub BuildResultTable()
        Dim szar, szov As String
        Dim ure As Boolean
        Dim sz As Integer
        ' Clearing walks from row 1 and stops at the first row whose column 2 is already empty,
        ' relying on the end-of-table rule the writes below keep.
        sz = 1
        Do While FileTable(2, sz) <> ""
            FileTable(1, sz) = ""
            FileTable(2, sz) = ""
            FileTable(3, sz) = ""
            sz = sz + 1
        Loop
        ' szamol is the next FileTable row to write. It is shared by both loops, so rows from
        ' listbox5 continue after those from listbox3 and pairs never form across the two boxes.
        Dim szamol As Double = 1
        szov = ""
        sz = 0
        Do While sz < listbox3.Items.Count
            ure = False
            ' Every entry ends in a two-character tag ("@J" or "@B"), so dropping the last two
            ' characters leaves the path, and the lowered copy makes the match ignore case. Only
            ' the entry directly after is compared, so matching names pair only when they sit next
            ' to each other.
            szar = listbox3.Items(sz).ToString.ToLower.Substring(0, Len(listbox3.Items(sz)) - 2)
            If sz < listbox3.Items.Count - 1 Then szov = listbox3.Items(sz + 1).ToString.ToLower.Substring(0, Len(listbox3.Items(sz + 1)) - 2)
            ' At the last entry, szov would still hold this same entry's lowered name from the
            ' previous iteration, so the entry would match itself and index past the end. Clearing
            ' szov prevents that.
            If sz = listbox3.Items.Count - 1 Then szov = ""
            ' Example: "a.txt@J", "A.TXT@B", "b.txt@B" gives one pair for the first two entries,
            ' then "b.txt" alone yields the row "", "B", "b.txt".
            If szar = szov Then
                ure = True
                ' datum leaves its verdict in _dateVerdict, which the Else branch below reads.
                datum(listbox3.Items(sz).ToString.Substring(0, Len(listbox3.Items(sz)) - 2), listbox3.Items(sz + 1).ToString.Substring(0, Len(listbox3.Items(sz + 1)) - 2))
            End If
            If ure = False Then
                ' Substring(Len - 1) is the final character, the tag letter. An entry tagged
                ' neither J nor B adds no row.
                If listbox3.Items(sz).ToString.Substring(Len(listbox3.Items(sz)) - 1) = "J" Then
                    FileTable(1, szamol) = listbox3.Items(sz).ToString.Substring(0, Len(listbox3.Items(sz)) - 2)
                    FileTable(2, szamol) = "J"
                    FileTable(3, szamol) = ""
                    szamol = szamol + 1
                End If
                If listbox3.Items(sz).ToString.Substring(Len(listbox3.Items(sz)) - 1) = "B" Then
                    FileTable(1, szamol) = ""
                    FileTable(2, szamol) = "B"
                    FileTable(3, szamol) = listbox3.Items(sz).ToString.Substring(0, Len(listbox3.Items(sz)) - 2)
                    szamol = szamol + 1
                End If
            Else
                ' A verdict of "E" (times within 20 seconds) matches no Case, so no row is written
                ' and szamol stays unchanged. Both entries are still skipped.
                Select Case (_dateVerdict)
                    ' Verdict "B" (the first file is later) puts the next entry's name in column 1
                    ' and the current one in column 3, with tag "J". Verdict "J" below keeps the
                    ' current entry in column 1, with tag "B".
                    Case "B"
                        FileTable(1, szamol) = listbox3.Items(sz + 1).ToString.Substring(0, Len(listbox3.Items(sz + 1)) - 2)
                        FileTable(2, szamol) = "J"
                        FileTable(3, szamol) = listbox3.Items(sz).ToString.Substring(0, Len(listbox3.Items(sz)) - 2)
                        szamol = szamol + 1
                    Case "J"
                        FileTable(1, szamol) = listbox3.Items(sz).ToString.Substring(0, Len(listbox3.Items(sz)) - 2)
                        FileTable(2, szamol) = "B"
                        FileTable(3, szamol) = listbox3.Items(sz + 1).ToString.Substring(0, Len(listbox3.Items(sz + 1)) - 2)
                        szamol = szamol + 1
                End Select
                ' This extra step, together with the one below, moves sz past the partner so the
                ' paired entry is never read again on its own. This happens for "E" too.
                sz = sz + 1
            End If
            sz = sz + 1
        Loop
        sz = 0
        ' Applies the same pairing and row rules to the entries that have a folder part, with szov
        ' recomputed on every pass.
        Do While sz < listbox5.Items.Count
            ure = False
            szar = listbox5.Items(sz).ToString.ToLower.Substring(0, Len(listbox5.Items(sz)) - 2)
            If sz < listbox5.Items.Count - 1 Then szov = listbox5.Items(sz + 1).ToString.ToLower.Substring(0, Len(listbox5.Items(sz + 1)) - 2)
            If sz = listbox5.Items.Count - 1 Then szov = ""
            If szar = szov Then
                ure = True
                ' datum again resolves the current name under ListBox1's selected folder and the
                ' next under ListBox2's, so the names carry their subfolder part into the path.
                datum(listbox5.Items(sz).ToString.Substring(0, Len(listbox5.Items(sz)) - 2), listbox5.Items(sz + 1).ToString.Substring(0, Len(listbox5.Items(sz + 1)) - 2))
            End If
            If ure = False Then
                If listbox5.Items(sz).ToString.Substring(Len(listbox5.Items(sz)) - 1) = "J" Then
                    FileTable(1, szamol) = listbox5.Items(sz).ToString.Substring(0, Len(listbox5.Items(sz)) - 2)
                    FileTable(2, szamol) = "J"
                    FileTable(3, szamol) = ""
                    szamol = szamol + 1
                End If
                If listbox5.Items(sz).ToString.Substring(Len(listbox5.Items(sz)) - 1) = "B" Then
                    FileTable(1, szamol) = ""
                    FileTable(2, szamol) = "B"
                    FileTable(3, szamol) = listbox5.Items(sz).ToString.Substring(0, Len(listbox5.Items(sz)) - 2)
                    szamol = szamol + 1
                End If
            Else
                Select Case (_dateVerdict)
                    Case "B"
                        FileTable(1, szamol) = listbox5.Items(sz + 1).ToString.Substring(0, Len(listbox5.Items(sz + 1)) - 2)
                        FileTable(2, szamol) = "J"
                        FileTable(3, szamol) = listbox5.Items(sz).ToString.Substring(0, Len(listbox5.Items(sz)) - 2)
                        szamol = szamol + 1
                    Case "J"
                        FileTable(1, szamol) = listbox5.Items(sz).ToString.Substring(0, Len(listbox5.Items(sz)) - 2)
                        FileTable(2, szamol) = "B"
                        FileTable(3, szamol) = listbox5.Items(sz + 1).ToString.Substring(0, Len(listbox5.Items(sz + 1)) - 2)
                        szamol = szamol + 1
                End Select
                sz = sz + 1
            End If
            sz = sz + 1
        Loop
    End Sub
    ''' <summary>
    ''' Sets _dateVerdict from the modification times of aaa and bbb: "B" if the first is later, "J"
    ''' if the second is later, "E" if they are nearly equal.
    ''' </summary>
    Private Sub datum(aaa, bbb)
        ' FileDateTime raises an error if the combined path does not exist. ToString uses the
        ' current culture's format, and all parsing below expects the date text, one space, then a
        ' time with ':' separators.
        _fileTimeText1 = FileDateTime(ListBox1.SelectedItem & "\" & aaa).ToString
        _fileTimeText2 = FileDateTime(ListBox2.SelectedItem & "\" & bbb).ToString
        _timePart1 = ""
        _timePart2 = ""
        ' Splits off the date text up to the first space. _fileTimeText1 keeps the time part.
        Do While _fileTimeText1.Substring(0, 1) <> " "
            _timePart1 = _timePart1 & _fileTimeText1.Substring(0, 1)
            _fileTimeText1 = _fileTimeText1.Substring(1)
        Loop
        _fileTimeText1 = _fileTimeText1.Substring(1)
        Do While _fileTimeText2.Substring(0, 1) <> " "
            _timePart2 = _timePart2 & _fileTimeText2.Substring(0, 1)
            _fileTimeText2 = _fileTimeText2.Substring(1)
        Loop
        _fileTimeText2 = _fileTimeText2.Substring(1)
        If _timePart1 <> _timePart2 Then
            ' _timePart1 and _timePart2 are not cleared here, so each grows into its whole date
            ' text followed by the date's first dot-separated part. The comparison below is
            ' therefore a text comparison, not a numeric one.
            _fileTimeText1 = _timePart1 : _fileTimeText2 = _timePart2
            ' The date text must contain a '.'. Without one, the scan reaches the end of the
            ' string and Substring throws.
            Do While _fileTimeText1.Substring(0, 1) <> "."
                _timePart1 = _timePart1 & _fileTimeText1.Substring(0, 1)
                _fileTimeText1 = _fileTimeText1.Substring(1)
            Loop
            _fileTimeText1 = _fileTimeText1.Substring(1)
            Do While _fileTimeText2.Substring(0, 1) <> "."
                _timePart2 = _timePart2 & _fileTimeText2.Substring(0, 1)
                _fileTimeText2 = _fileTimeText2.Substring(1)
            Loop
            _fileTimeText2 = _fileTimeText2.Substring(1)
            ' "B" when the first text sorts after the second, "J" when before. If they compare
            ' equal, neither branch exits, and _dateVerdict keeps the value it had before this
            ' call.
            If _timePart1 > _timePart2 Then
                _dateVerdict = "B" : Exit Sub
            ElseIf _timePart1 < _timePart2 Then
                _dateVerdict = "J" : Exit Sub
            End If
            If _timePart1 > _timePart2 Then
                Do While _fileTimeText1.Substring(0, 1) <> "."
                    _timePart1 = _timePart1 & _fileTimeText1.Substring(0, 1)
                    _fileTimeText1 = _fileTimeText1.Substring(1)
                Loop
                _fileTimeText1 = _fileTimeText1.Substring(1)
                Do While _fileTimeText2.Substring(0, 1) <> "."
                    _timePart2 = _timePart2 & _fileTimeText2.Substring(0, 1)
                    _fileTimeText2 = _fileTimeText2.Substring(1)
                Loop
                _fileTimeText2 = _fileTimeText2.Substring(1)
                If _timePart1 > _timePart2 Then
                    _dateVerdict = "B" : Exit Sub
                ElseIf _timePart1 < _timePart2 Then
                    _dateVerdict = "J" : Exit Sub
                End If
                If _timePart1 > _timePart2 Then
                    Do While _fileTimeText1.Substring(0, 1) <> "."
                        _timePart1 = _timePart1 & _fileTimeText1.Substring(0, 1)
                        _fileTimeText1 = _fileTimeText1.Substring(1)
                    Loop
                    _fileTimeText1 = _fileTimeText1.Substring(1)
                    Do While _fileTimeText2.Substring(0, 1) <> "."
                        _timePart2 = _timePart2 & _fileTimeText2.Substring(0, 1)
                        _fileTimeText2 = _fileTimeText2.Substring(1)
                    Loop
                    _fileTimeText2 = _fileTimeText2.Substring(1)
                    If _timePart1 > _timePart2 Then
                        _dateVerdict = "B" : Exit Sub
                    ElseIf _timePart1 < _timePart2 Then
                        _dateVerdict = "J"
                    Else
                    End If
                Else
                End If
            Else
            End If
        Else
            ' The dates match, so the time text is turned into seconds since midnight. Example:
            ' "14:03:25" gives 14*3600 + 3*60 + 25 = 50605.
            _timePart1 = ""
            Do While _fileTimeText1.Substring(0, 1) <> ":"
                _timePart1 = _timePart1 & _fileTimeText1.Substring(0, 1)
                _fileTimeText1 = _fileTimeText1.Substring(1)
            Loop
            _fileTimeText1 = _fileTimeText1.Substring(1)
            _timePart2 = ""
            Do While _fileTimeText2.Substring(0, 1) <> ":"
                _timePart2 = _timePart2 & _fileTimeText2.Substring(0, 1)
                _fileTimeText2 = _fileTimeText2.Substring(1)
            Loop
            _fileTimeText2 = _fileTimeText2.Substring(1)
            ' The hour text is converted to a number implicitly, so text that is not numeric
            ' raises an error.
            _secondsOfDay1 = _timePart1 * 3600
            _secondsOfDay2 = _timePart2 * 3600
            _timePart1 = ""
            Do While _fileTimeText1.Substring(0, 1) <> ":"
                _timePart1 = _timePart1 & _fileTimeText1.Substring(0, 1)
                _fileTimeText1 = _fileTimeText1.Substring(1)
            Loop
            _fileTimeText1 = _fileTimeText1.Substring(1)
            _timePart2 = ""
            Do While _fileTimeText2.Substring(0, 1) <> ":"
                _timePart2 = _timePart2 & _fileTimeText2.Substring(0, 1)
                _fileTimeText2 = _fileTimeText2.Substring(1)
            Loop
            _fileTimeText2 = _fileTimeText2.Substring(1)
            ' Everything left after the second ':' is taken as the seconds and converted as it
            ' stands, so any suffix after the seconds in the culture's time format makes the
            ' conversion fail.
            _secondsOfDay1 = _secondsOfDay1 + _timePart1 * 60 + _fileTimeText1
            _secondsOfDay2 = _secondsOfDay2 + _timePart2 * 60 + _fileTimeText2
            ' Only differences strictly between -20 and 20 seconds count as equal. 50605 against
            ' 50620 differs by 15 and gives "E", while 50605 against 50625 differs by 20 and gives
            ' "J". Every difference lands in one branch, so this path always sets _dateVerdict.
            If _secondsOfDay2 - _secondsOfDay1 < 20 And _secondsOfDay2 - _secondsOfDay1 > -20 Then
                _dateVerdict = "E" : Exit Sub
            ElseIf _secondsOfDay1 > _secondsOfDay2 Then
                _dateVerdict = "B" : Exit Sub
            ElseIf _secondsOfDay2 > _secondsOfDay1 Then
                _dateVerdict = "J" : Exit Sub
            End If
        End If
    End Sub
    Private Sub mappa(ByVal directory As String)
        Dim almap As String
        Dim teljes As String
        Dim szamol1 As Double
        Dim szamol2 As Double
        Dim osszes As String = False
        Dim dd As String
        ' mindene chooses between the full listing from Form1.olvashato(directory, True) and the
        ' extension-filtered Dir scan below.
        If mindene = True Then
            osszes = True
            ReadOnlyEntries = Nothing
            ReadOnlyEntries = Form1.olvashato(directory, True)
            Dim szöamol As Double
            For szöamol = 0 To ReadOnlyEntries.Count - 1
                ' Cutting Len(directory)+1 characters requires every returned entry to start with
                ' directory plus one separator. Replacing '/' with '\' makes the folder test see
                ' both styles. Example: with directory "C:\a", the entry "C:\a/sub/x.txt" becomes
                ' "sub\x.txt" and goes to listbox5.
                If InStr(Replace(ReadOnlyEntries(szöamol), "/", "\").Substring(Len(directory) + 1), "\") > 0 Then
                    listbox5.Items.Add(Replace(ReadOnlyEntries(szöamol), "/", "\").Substring(Len(directory) + 1) & "@J")
                Else
                    listbox3.Items.Add(Replace(ReadOnlyEntries(szöamol), "/", "\").Substring(Len(directory) + 1) & "@J")
                End If
            Next
        Else
            osszes = False
            If osszes = False Then
                szamol2 = 0
                ' Makes one Dir pass per pattern index from 0 to _extensionCount-1, so a file
                ' matched by two patterns is added once for each. Dir keeps one global
                ' enumeration, so each pass is read to its end with Dir() before the next pattern
                ' starts.
                Do While szamol2 <= _extensionCount - 1
                    ' Dir given a pattern returns bare file names, so these top-level files land
                    ' in listbox3.
                    dd = Dir(directory & "\*." & vege(szamol2), vbNormal)
                    Do While dd <> ""
                        If InStr(dd, "\") > 0 Then
                            listbox5.Items.Add(dd & "@J")
                        Else
                            listbox3.Items.Add(dd & "@J")
                        End If
                        dd = Dir()
                    Loop
                    szamol2 = szamol2 + 1
                Loop
            Else
                dd = Dir(directory & "\", vbNormal)
                Do While dd <> ""
                    If InStr(dd, "\") > 0 Then
                        listbox5.Items.Add(dd & "@J")
                    Else
                        listbox3.Items.Add(dd & "@J")
                    End If
                    dd = Dir()
                Loop
            End If
            ' From here, any error jumps to jajj and silently ends the scan of folders. This is
            ' also how the loop below ends, when almappak(szamol1) is read past its last entry.
            On Error GoTo jajj
            Dim almappak As System.Collections.ObjectModel.ReadOnlyCollection(Of String)

            ' Each entry of almappak is used as a folder for Dir, and it must begin with directory
            ' plus one separator, because the relative path is cut at that length.
            almappak = Form1.olvashato(directory, False)

            szamol1 = 0
            ' Ends through the error from indexing past almappak's end, or otherwise after
            ' 1,000,001 passes. With _extensionCount at 0, the inner loop never reads almappak, so
            ' no error occurs and all those passes run doing nothing.
            Do
                If osszes = False Then
                    szamol2 = 0
                    Do While szamol2 <= _extensionCount - 1
                        almap = Replace(almappak(szamol1), "/", "\")
                        dd = Dir(almap & "\*." & vege(szamol2), vbNormal)
                        Do While dd <> ""
                            ' Example: with directory "C:\a", folder "C:\a/sub" and file "x.txt",
                            ' the full path is "C:\a\sub\x.txt", and "sub\x.txt@J" goes to
                            ' listbox5.
                            teljes = almap & "\" & dd
                            If InStr(teljes.Substring(Len(directory) + 1), "\") > 0 Then
                                listbox5.Items.Add(teljes.Substring(Len(directory) + 1) & "@J")
                            Else
                                listbox3.Items.Add(teljes.Substring(Len(directory) + 1) & "@J")
                            End If
                            dd = Dir()
                        Loop
                        szamol2 = szamol2 + 1
                    Loop
                Else
                    almap = Replace(almappak(szamol1), "/", "\") & "\"
                    dd = Dir(almap, vbNormal)
                    Do While dd <> ""
                        teljes = almap & dd
                        If InStr(teljes.Substring(Len(directory) + 1), "\") > 0 Then
                            listbox5.Items.Add(teljes.Substring(Len(directory) + 1) & "@J")
                        Else
                            listbox3.Items.Add(teljes.Substring(Len(directory) + 1) & "@J")
                        End If
                        dd = Dir()
                    Loop
                End If
                szamol1 = szamol1 + 1
            Loop Until szamol1 > 1000000

jajj:
        End If

    End Sub
    Private Sub mappa1(ByVal directory As String)
        Dim almap As String
        Dim teljes As String
        Dim szamol1 As Double
        Dim szamol2 As Double
        Dim osszes As String = False
        Dim dd As String
        If mindene = True Then
            osszes = True
            ReadOnlyEntries = Nothing
            ReadOnlyEntries = Form1.olvashato(directory, True)
            Dim szöamol As Double
            For szöamol = 0 To ReadOnlyEntries.Count - 1
                If InStr(Replace(ReadOnlyEntries(szöamol), "/", "\").Substring(Len(directory) + 1), "\") > 0 Then
                    listbox5.Items.Add(Replace(ReadOnlyEntries(szöamol), "/", "\").Substring(Len(directory) + 1) & "@B")
                Else
                    listbox3.Items.Add(Replace(ReadOnlyEntries(szöamol), "/", "\").Substring(Len(directory) + 1) & "@B")
                End If
            Next
        Else
            osszes = False
            If osszes = False Then
                szamol2 = 0
                Do While szamol2 <= _extensionCount - 1
                    dd = Dir(directory & "\*." & vege(szamol2), vbNormal)
                    Do While dd <> ""
                        If InStr(dd, "\") > 0 Then
                            listbox5.Items.Add(dd & "@B")
                        Else
                            listbox3.Items.Add(dd & "@B")
                        End If
                        dd = Dir()
                    Loop
                    szamol2 = szamol2 + 1
                Loop
            Else
                dd = Dir(directory & "\", vbNormal)
                Do While dd <> ""
                    If InStr(dd, "\") > 0 Then
                        listbox5.Items.Add(dd & "@B")
                    Else
                        listbox3.Items.Add(dd & "@B")
                    End If
                    dd = Dir()
                Loop
            End If
            ' Ends the folder loop the same way as in mappa, by the error from reading past
            ' almappak's end.
            On Error GoTo jajj
            Dim almappak As System.Collections.ObjectModel.ReadOnlyCollection(Of String)

            almappak = Form1.olvashato(directory, False)

            szamol1 = 0
            Do
                If osszes = False Then
                    szamol2 = 0
                    Do While szamol2 <= _extensionCount - 1
                        almap = Replace(almappak(szamol1), "/", "\")
                        dd = Dir(almap & "\*." & vege(szamol2), vbNormal)
                        Do While dd <> ""
                            teljes = almap & "\" & dd
                            If InStr(teljes.Substring(Len(directory) + 1), "\") > 0 Then
                                listbox5.Items.Add(teljes.Substring(Len(directory) + 1) & "@B")
                            Else
                                listbox3.Items.Add(teljes.Substring(Len(directory) + 1) & "@B")
                            End If
                            dd = Dir()
                        Loop
                        szamol2 = szamol2 + 1
                    Loop
                Else
                    almap = Replace(almappak(szamol1), "/", "\") & "\"
                    dd = Dir(almap, vbNormal)
                    Do While dd <> ""
                        teljes = almap & dd
                        If InStr(teljes.Substring(Len(directory) + 1), "\") > 0 Then
                            listbox5.Items.Add(teljes.Substring(Len(directory) + 1) & "@B")
                        Else
                            listbox3.Items.Add(teljes.Substring(Len(directory) + 1) & "@B")
                        End If
                        dd = Dir()
                    Loop
                End If
                szamol1 = szamol1 + 1
            Loop Until szamol1 > 1000000

jajj:
        End If

    End Sub
    ''' <summary>
    ''' Takes the text before the first ';' in _extensionList, drops its first two characters and
    ''' returns the rest. _extensionList keeps what follows the ';'. Example: "abcde;fg" returns
    ''' "cde" and leaves "fg". A last part without its ';' ("*.doc;*.xls") is read as if it had one.
    ''' </summary>
    Private Function ReadUntilSemicolon()
        ' Appending ';' only when none is left means the final piece is still returned and
        ' _extensionList ends up empty. Example: "*.doc;*.xls" returns "doc" and leaves "*.xls",
        ' then the next call returns "xls" and leaves "".
        If InStr(_extensionList, ";") = 0 Then _extensionList = _extensionList & ";"
        _nextExtension = ""
        Do While _extensionList.Substring(0, 1) <> ";"
            _nextExtension = _nextExtension & _extensionList.Substring(0, 1)
            _extensionList = _extensionList.Substring(1)
        Loop
        _extensionList = _extensionList.Substring(1)
        ' The piece needs at least two characters. On an empty _extensionList the piece is "" and
        ' Substring(2) throws, so callers must stop calling once the list is empty.
        _nextExtension = _nextExtension.Substring(2)
        Return (_nextExtension)
    End Function
End Class
