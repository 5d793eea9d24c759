' Compares the two folders chosen in ListBox1 and ListBox2 on a background worker, then narrows
' and shows the result on the UI thread. Button3 checks both folders and calls StartComparison.
' StartComparison locks the window, copies the paths and Form1's extension entries into fields,
' and starts CompareWorker, whose osszhas builds the extension list vege, scans the folders and
' posts "VEG". ProgressTimer polls ProgressLines for that signal and for CopyWorker's signal. On
' either one it finishes the listboxes and unlocks the window.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    Private Sub VScrollBar2_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VScrollBar2.MouseWheel

    End Sub

    Private Sub VScrollBar2_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar2.Scroll
        ' The shared val and VScrollBar1 both take this bar's value, so the two bars stay in step
        ' before the board is redrawn.
        val = VScrollBar2.Value
        VScrollBar1.Value = val
        RefreshBoard()
    End Sub


    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' The view goes back to the top, so val and both bars are set to 0 before the board is
        ' rebuilt.
        val = 0
        VScrollBar1.Value = val
        VScrollBar2.Value = val
        ApplyPlaceholderImages()
        ' Each click flips the border between Fixed3D and FixedSingle.
        If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then
            PictureBox2.BorderStyle = BorderStyle.FixedSingle
        Else
            PictureBox2.BorderStyle = BorderStyle.Fixed3D
        End If
        ' Clears both selection flag arrays for indexes 1 to 100000. Index 0 is not touched.
        For i = 1 To 100000
            _selectedRight(i) = False
            _selectedLeft(i) = False
        Next
        hollenyom = 0
        befekete()

        RefreshBoard()

        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True

        ' Counts filled rows: iii stops at the first empty ListEntries(2, iii), and one less is
        ' the number of rows from 1. With rows 1 to 30 filled, the loop stops at 31 and iii
        ' becomes 30.
        Dim iii As Integer = 1
        Do Until ListEntries(2, iii) = ""
            iii = iii + 1
        Loop
        iii = iii - 1
        ' The scroll range is the row count minus 16. With 30 rows both maximums become 14. With
        ' 16 rows or fewer the bars are set to 0 and disabled.
        If iii + 9 - 25 > 0 Then
            VScrollBar1.Maximum = iii + 9 - 25
            VScrollBar2.Maximum = iii + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If

    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Or does not short-circuit, so both folders are checked. If either is missing, an error
        ' box is shown and nothing starts.
        If Not My.Computer.FileSystem.DirectoryExists(ListBox1.SelectedItem) Or Not My.Computer.FileSystem.DirectoryExists(ListBox2.SelectedItem) Then
            MsgBox("Az egyik kiválasztott mappa nem létezik!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        PictureBox2.BorderStyle = BorderStyle.Fixed3D
        PictureBox3.BorderStyle = BorderStyle.Fixed3D
        PictureBox1.BorderStyle = BorderStyle.Fixed3D
        StartComparison()
    End Sub

    Private Sub StartComparison()
        For i = 1 To 100000
            _selectedLeft(i) = False
            _selectedRight(i) = False
        Next
        hollenyom = 0
        befekete()

        Label1.Visible = True
        ProgressBar1.Visible = False
        folyamat.Text = ""
        Panel4.Visible = True
        Me.Icon = My.Resources.PD50
        Form1.NotifyIcon1.Icon = My.Resources.PD50
        ' Forces the window to repaint with the busy panel and icon before the long work begins.
        Me.Update()
        Me.Update()
        ApplyPlaceholderImages()
        listbox5.Items.Clear()
        listbox3.Items.Clear()
        ' Sorting keeps repeated names next to each other, which kitorol and kitorol1 need.
        listbox5.Sorted = True
        listbox3.Sorted = True
        ' Each folder path is stored twice. osszhas tests masol2 and masol3 for existence and
        ' passes masol22 and masol33 to the scans.
        masol2 = CStr(ListBox1.Items(ListBox1.SelectedIndex))
        masol22 = CStr(ListBox1.Items(ListBox1.SelectedIndex))

        masol3 = CStr(ListBox2.Items(ListBox2.SelectedIndex))
        masol33 = CStr(ListBox2.Items(ListBox2.SelectedIndex))
        ' The timer is running before the worker starts, so the worker's "VEG" signal is always
        ' picked up.
        ProgressTimer.Enabled = True
        ' These controls stay locked until ProgressTimer_Tick sees an end signal. That handler
        ' re-enables all of them except Button4.
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False

        GroupBox3.Enabled = False
        Panel1.Enabled = False
        Panel2.Enabled = False
        Panel3.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        Dim hhh As Integer = 1
        ' Clears the old entries up to the first empty one, so a shorter new list leaves no
        ' leftovers behind.
        Do Until _extensionEntries(hhh) = ""
            _extensionEntries(hhh) = ""
            _extensionEntriesChecked(hhh) = ""
            hhh += 1
        Loop
        hhh = 1
        ' Copies Form1's entries and their checked flags up to the first empty entry. The worker
        ' then reads these fields instead of Form1's controls.
        Do Until Form1.elemek(hhh) = ""
            _extensionEntries(hhh) = Form1.elemek(hhh)
            _extensionEntriesChecked(hhh) = Form1.elemekch(hhh)
            hhh += 1
        Loop
        ' osszhas reads entries from 1 up to this value minus one.
        _extensionEntryEnd = Form1.sza

        _extensionFilterOn = Form1.CheckBox2.Checked
        CompareWorker.RunWorkerAsync()
    End Sub


    Private Sub CompareWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles CompareWorker.DoWork
        osszhas()
    End Sub

    Private Sub CopyWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles CopyWorker.DoWork
        masolas()
    End Sub

    ''' <summary>
    ''' Follows the workers through ProgressLines: 2 = "FO|" status text, 3 = one "PP" per copied
    ''' row, 0 = "VEG" when the comparison's scan is done, 1 = "VEG" when the copying is done. The
    ''' end of either shows the result and unlocks the window.
    ''' </summary>
    Private Sub ProgressTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProgressTimer.Tick
        ' A text longer than the three-character "FO|" prefix is shown without the prefix. It is
        ' then cleared, so each status is shown once.
        If Len(ProgressLines(2)) > 3 Then
            folyamat.Text = ProgressLines(2).Substring(3)
            ProgressLines(2) = ""
        End If
        ' Each copied row adds two characters, so half the length is the row count. For example,
        ' five rows give "PPPPPPPPPP", which is 10 characters, so the bar shows 5. The value is
        ' capped at Maximum.
        ProgressBar1.Value = Math.Min(Len(ProgressLines(3)) \ 2, ProgressBar1.Maximum)
        If ProgressLines(0) = "VEG" Then
            ProgressLines(0) = ""
            ' Without the extension filter vege is empty and would remove every name.
            If mindene = False Then
                ellenkellorizni()
                ellenkellorizni1()
            End If
            ' Repeats are removed only after the extension filter, on the lists it left.
            kitorol()
            kitorol1()
            BuildResultTable()
        ElseIf ProgressLines(1) = "VEG" Then
            ProgressLines(1) = ""
            ' Clearing the "PP" trail starts the next copy's count from zero.
            ProgressLines(3) = ""
            ExportOutputToFile()
        Else
            ' With no end signal the window stays locked and the timer keeps polling.
            Exit Sub
        End If
        ' These finishing steps are shared by the end of the comparison and the end of the copy.
        ProgressTimer.Enabled = False
        Panel4.Visible = False
        folyamat.Text = ""
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        GroupBox3.Enabled = True
        Panel1.Enabled = True
        Panel2.Enabled = True
        Panel3.Enabled = True
        Button3.Enabled = True
        ShowResult()
    End Sub

    Private Sub osszhas()
        Dim i As Integer = 0
        ' Empties vege from slot 0 up to its first empty slot.
        Do Until vege(i) = ""
            vege(i) = ""
            i = i + 1
        Loop

        If _extensionFilterOn = False Then
            ' With no filter, vege stays empty and mindene tells ProgressTimer_Tick to skip the
            ' filtering.
            mindene = True
        Else
            mindene = False
            _extensionEntryIndex = 1
            _additionalExtensions = 0
            Dim f As Double = 0
            ' Entries from 1 up to _extensionEntryEnd - 1 are read. The entry at _extensionEntryEnd
            ' itself is never read.
            Do Until _extensionEntryIndex = _extensionEntryEnd
                If _extensionEntriesChecked(_extensionEntryIndex) = True Then
                    If InStr(_extensionEntries(_extensionEntryIndex), ";") <> 0 Then
                        _extensionList = _extensionEntries(_extensionEntryIndex)
                        Do Until _extensionList = ""
                            ' Each part of a ";"-separated entry takes the next slot at f +
                            ' _additionalExtensions. For example, "a;b;c" read with f = 0 and
                            ' _additionalExtensions = 0 fills slots 0, 1 and 2.
                            vege(f + _additionalExtensions) = ReadUntilSemicolon()
                            _additionalExtensions = _additionalExtensions + 1
                        Loop
                        ' f also grows by one below, so this step back keeps the next free slot at
                        ' f + _additionalExtensions. In the "a;b;c" example that is 1 + 2 = 3.
                        _additionalExtensions = _additionalExtensions - 1
                        f = f + 1
                    Else
                        ' A single entry without ";" fills one slot, with its first two characters
                        ' dropped.
                        vege(f + _additionalExtensions) = _extensionEntries(_extensionEntryIndex).Substring(2)
                        f = f + 1
                    End If
                End If
                _extensionEntryIndex = _extensionEntryIndex + 1
            Loop
            ' _extensionCount holds the number of slots filled, as a string.
            _extensionCount = CStr(f + _additionalExtensions)
        End If

        'összes elem 1 tömbben vege().

        Dim j As Double
        Dim v As Double
        i = 0
        ' Removes repeated extensions. Each slot is compared with all earlier slots. On a match,
        ' the later slots move left one place and i steps back, so the slot that moved in is
        ' checked too. For example, a,b,a,c becomes a,b,c, and the count drops by one.
        Do Until vege(i) = ""
            Dim m As Boolean = False
            j = 0
            For v = j To i - 1
                If vege(i) = vege(v) Then
                    m = True
                    Exit For
                End If
            Next
            If m = True Then
                _extensionCount = CStr(CDbl(_extensionCount) - 1)
                v = i
                Do Until vege(v) = ""
                    vege(v) = vege(v + 1)
                    v = v + 1
                Loop
                vege(v) = ""
                i = i - 1
            End If
            i = i + 1
        Loop

        ' A folder is scanned only if it exists: talalte is False exactly when the directory is
        ' found.
        If My.Computer.FileSystem.DirectoryExists(masol2) Then
            talalte = False
        Else
            talalte = True
        End If
        If talalte = False Then
            Call mappa(masol22)
        End If


        If My.Computer.FileSystem.DirectoryExists(masol3) Then
            talalte = False
        Else
            talalte = True
        End If
        If talalte = False Then
            Call mappa1(masol33)
        End If

        ' This signal is the only thing that tells the timer the comparison is done.
        ProgressLines(0) = "VEG"

    End Sub

    Private Sub ellenkellorizni()
        Dim i As Integer
        Dim j As Double
        Dim b, c, e As String

        For i = 0 To listbox5.Items.Count - 1
            ' Each item is lowercased and loses its last two characters before matching. A
            ' 10-character item keeps its first 8.
            b = listbox5.Items(i).ToString.ToLower.Substring(0, Len(listbox5.Items(i)) - 2)
            e = b
            c = ""
            Do Until b = "" OrElse b.Substring(Len(b) - 1) = "."
                c = b.Substring(Len(b) - 1) + c
                b = b.Substring(0, Len(b) - 1)
            Loop

            j = 0
            Dim sta As Boolean = False
            Do Until vege(j) = ""
                ' Both sides are lowercased and compared ordinally, so an item is kept if it ends
                ' with any vege entry, regardless of case.
                If e.EndsWith(vege(j).ToLower, StringComparison.Ordinal) Then
                    sta = True
                    Exit Do
                End If
                j = j + 1
            Loop
            ' Removing an item shifts the indexes, so the method restarts from the top by calling
            ' itself, and this loop stops. Each call removes at most one item.
            If sta = False Then
                listbox5.Items.RemoveAt(i)
                ellenkellorizni()
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' The same extension filter as ellenkellorizni, applied to listbox3.
    ''' </summary>
    Private Sub ellenkellorizni1()
        Dim i As Integer
        Dim j As Double
        Dim b, c, e As String

        For i = 0 To listbox3.Items.Count - 1
            b = listbox3.Items(i).ToString.ToLower.Substring(0, Len(listbox3.Items(i)) - 2)
            e = b
            c = ""
            Do Until b = "" OrElse b.Substring(Len(b) - 1) = "."
                c = b.Substring(Len(b) - 1) + c
                b = b.Substring(0, Len(b) - 1)
            Loop

            j = 0
            Dim sta As Boolean = False
            Do Until vege(j) = ""
                If e.EndsWith(vege(j).ToLower, StringComparison.Ordinal) Then
                    sta = True
                    Exit Do
                End If
                j = j + 1
            Loop
            If sta = False Then
                listbox3.Items.RemoveAt(i)
                ellenkellorizni1()
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The same adjacent-repeat removal as kitorol, applied to the sorted listbox3.
    ''' </summary>
    Private Sub kitorol1()
        Dim i As Integer
        For i = 1 To listbox3.Items.Count - 1
            If listbox3.Items(i).ToString.ToLower = listbox3.Items(i - 1).ToString.ToLower Then
                listbox3.Items.RemoveAt(i)
                kitorol1()
                Exit For
            End If
        Next
    End Sub

    Private Sub kitorol()
        Dim i As Integer
        ' This only finds repeats that sit next to each other. It depends on listbox5 being
        ' sorted, which StartComparison turns on. The comparison ignores case.
        For i = 1 To listbox5.Items.Count - 1
            If listbox5.Items(i).ToString.ToLower = listbox5.Items(i - 1).ToString.ToLower Then
                ' After each removal the scan restarts from index 1 by recursion. For example,
                ' "a","A","a" needs two calls that each remove one item, plus a final call that
                ' finds none.
                listbox5.Items.RemoveAt(i)
                kitorol()
                Exit For
            End If
        Next
    End Sub


End Class
