' Deletes the files marked on either side, changes the direction codes (J, B or S) of marked or
' clicked rows, and starts the copy run. FileTable holds every row as left name, code and right
' name, and ends at an empty code. ListEntries and the _selectedLeft and _selectedRight flags are
' read by shown row. Each table edit first maps a shown row to its FileTable index by counting the
' rows whose code's filter box (PictureBox1 to 3) is pressed. After each edit the board is redrawn
' through RefreshBoard and both scroll bars get a new range from the row count.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes every marked file from disk first, then updates FileTable for each marked row, then
    ''' clears all marks and redraws. torolt counts rows already removed, or turned to a hidden
    ''' kind, in this pass. It keeps the shown indexes of later marks in step with the shrinking
    ''' board.
    ''' </summary>
    Private Sub torlikijelolt()
        ' If any deletion fails, control jumps to hiba. Files deleted before the failure stay
        ' deleted, and the table update below is skipped, so the handler starts a new comparison
        ' instead.
        On Error GoTo hiba
        Dim a As Integer
        Dim b, c, e, torolt As Double
        torolt = 0
        a = 1
        ' All deletions finish before any table edit, so ListEntries, which supplies the file
        ' names, still matches the marks when it is read.
        Do Until a > 100000
            If _selectedLeft(a) Then
                ' A left mark names a file in the folder chosen in ListBox1, taken from column 1
                ' of the shown row.
                My.Computer.FileSystem.DeleteFile(ListBox1.SelectedItem & "\" & ListEntries(1, a))
            End If
            If _selectedRight(a) Then
                ' A right mark uses the ListBox2 folder and column 3.
                My.Computer.FileSystem.DeleteFile(ListBox2.SelectedItem & "\" & ListEntries(3, a))
            End If
            a = a + 1
        Loop
        a = 1
        Do Until a > 100000
            If _selectedLeft(a) Then
                b = 1
                c = 1
                ' Rows already removed from FileTable, or turned to a kind whose filter box is not
                ' pressed (torolt, on either side), shift later shown rows up, so the target's
                ' visible position is a - torolt. This loop counts the rows whose kind's filter box
                ' is pressed (Fixed3D) and ends on the one at that place.
                Do
                    Select Case FileTable(2, c)
                        Case "J"
                            If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then
                                b = b + 1
                            End If
                        Case "B"
                            If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then
                                b = b + 1
                            End If
                        Case "S"
                            If PictureBox3.BorderStyle = BorderStyle.Fixed3D Then
                                b = b + 1
                            End If
                    End Select
                    c = c + 1
                Loop Until b > a - torolt
                ' The loop stops one past the target, so c steps back. Example: codes J, B, J, all
                ' shown, a = 2, torolt = 0. After the second row b = 3, c = 3, and c becomes 2.
                c = c - 1
                ' A row stays while either side still has a file. If the other side's name is
                ' empty or its file goes too, the row is removed by shifting every later row up by
                ' one until the empty end marker. Otherwise only the deleted side's name is cleared.
                If FileTable(3, c) = "" Or _selectedRight(a) Then
                    e = c
                    ' The shift also copies the empty end marker up one place, so the table stays
                    ' terminated.
                    Do Until FileTable(2, e) = ""
                        FileTable(1, e) = FileTable(1, e + 1)
                        FileTable(2, e) = FileTable(2, e + 1)
                        FileTable(3, e) = FileTable(3, e + 1)
                        e = e + 1
                    Loop
                    ' A removed row and a row turned to a hidden kind both take a place away from
                    ' later shown rows, so both add to torolt.
                    torolt = torolt + 1
                Else
                    ' The file of column 1 is gone, so the only direction that still has a source
                    ' is B, which uses column 3.
                    FileTable(1, c) = ""
                    FileTable(2, c) = "B"
                    If Not Latszik(FileTable(2, c)) Then torolt = torolt + 1
                End If
            End If
            '########################################################################fájlban törlés vége
            If _selectedRight(a) And Not _selectedLeft(a) Then
                b = 1
                c = 1
                Do
                    Select Case FileTable(2, c)
                        Case "J"
                            If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then
                                b = b + 1
                            End If
                        Case "B"
                            If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then
                                b = b + 1
                            End If
                        Case "S"
                            If PictureBox3.BorderStyle = BorderStyle.Fixed3D Then
                                b = b + 1
                            End If
                    End Select
                    c = c + 1
                Loop Until b > a - torolt
                c = c - 1
                ' With no left name, the row has no file left and is removed. After the shift, the
                ' rows from the new end up to index 99999 are blanked too.
                If FileTable(1, c) = "" Then
                    e = c
                    Do Until FileTable(2, e) = ""
                        FileTable(1, e) = FileTable(1, e + 1)
                        FileTable(2, e) = FileTable(2, e + 1)
                        FileTable(3, e) = FileTable(3, e + 1)
                        e = e + 1
                    Loop
                    ' e starts one past the last moved row, so this loop only touches rows at or
                    ' beyond the new end.
                    Do Until e = 100000
                        FileTable(1, e) = ""
                        FileTable(2, e) = ""
                        FileTable(3, e) = ""
                        e = e + 1
                    Loop
                    torolt = torolt + 1
                Else
                    ' The right file is gone, so the only direction that still has a source is J,
                    ' which uses column 1.
                    FileTable(3, c) = ""
                    FileTable(2, c) = "J"
                    If Not Latszik(FileTable(2, c)) Then torolt = torolt + 1
                End If
            End If
            a = a + 1
        Loop
        '------------törlés
        a = 1
        Do Until a > 100000
            _selectedRight(a) = False
            _selectedLeft(a) = False
            a = a + 1
        Loop
        hollenyom = 0
        ApplyPlaceholderImages()
        RefreshBoard()
        befekete()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        ' Counts the shown rows in ListEntries up to the first empty code and sets each scroll
        ' Maximum to that count minus 16. Example: 30 rows give 14. With 16 rows or fewer, the
        ' Maximum is 0 and both bars are disabled.
        a = 1
        Do Until ListEntries(2, a) = ""
            a = a + 1
        Loop
        a = a - 1
        If a + 9 - 25 > 0 Then
            VScrollBar1.Maximum = a + 9 - 25
            VScrollBar2.Maximum = a + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
        Exit Sub
hiba:
        ' The first message reports that the marked files could not be deleted. The second, given
        ' when either chosen folder no longer exists, ends the handler there.
        MsgBox("A program nem tudja törölni a kijelölt fájlt/fájlokat. Lehet, hogy azokat egy másik program használja.", MsgBoxStyle.Critical)
        If Not (My.Computer.FileSystem.DirectoryExists(ListBox1.SelectedItem)) Or Not (My.Computer.FileSystem.DirectoryExists(ListBox2.SelectedItem)) Then
            MsgBox("Az egyik kiválasztott mappa nem létezik!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Otherwise all three filter boxes are pressed, so every kind is shown, and
        ' StartComparison is called again.
        PictureBox2.BorderStyle = BorderStyle.Fixed3D
        PictureBox3.BorderStyle = BorderStyle.Fixed3D
        PictureBox1.BorderStyle = BorderStyle.Fixed3D
        StartComparison()
        ' Button4 is enabled only when BSlot1 or InfoLabel1 has text.
        If Not BSlot1.Text = "" Or Not InfoLabel1.Text = "" Then
            Button4.Enabled = True
        Else
            Button4.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' PictureBox4 takes the pressed border while the mouse is over it and the flat one after it
    ''' leaves.
    ''' </summary>
    Private Sub PictureBox4_MouseEnter() Handles PictureBox4.MouseEnter
        PictureBox4.BorderStyle = BorderStyle.Fixed3D
    End Sub
    Private Sub PictureBox4_MouseLeave() Handles PictureBox4.MouseLeave
        ' Mono makes the box anew for a new border, which reports a leave while the mouse stays on
        ' it; without this the two handlers would swap the border for ever.
        If PictureBox4.ClientRectangle.Contains(PictureBox4.PointToClient(Cursor.Position)) Then Exit Sub
        PictureBox4.BorderStyle = BorderStyle.FixedSingle
    End Sub
    ''' <summary>
    ''' Sets the code of every marked row to a, but only where that direction has a source. S is
    ''' always set; J only when the shown row has a left name, and B only when it has a right name.
    ''' a is untyped and compared as a string. A row whose shown code is not J, S or B keeps its
    ''' code.
    ''' </summary>
    Private Sub SetEntriesDirection(ByVal a)
        Dim i As Integer
        Dim bby As Boolean = False
        Dim c, d, rejtett As Double
        i = 1
        Do Until i > 100000
            ' A row marked on both sides is still changed once.
            If _selectedLeft(i) Or _selectedRight(i) Then
                bby = True
                c = 1
                d = 1

' Maps visible row i to its FileTable index. c counts only rows whose kind is shown, and d ends
' one past the row that made c exceed i. Example: codes J,S,B with S hidden and i = 2 stops at d =
' 4, so row 3 is used. Selected rows already turned to a hidden kind (rejtett) shift later shown
' rows up.
SK2:
                Select Case FileTable(2, d)
                    Case "J"
                        If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then
                            c = c + 1
                        End If
                    Case "B"
                        If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then
                            c = c + 1
                        End If
                    Case "S"
                        If PictureBox3.BorderStyle = BorderStyle.Fixed3D Then
                            c = c + 1
                        End If
                End Select
                d = d + 1
                ' c starts at 1 and grows per shown row, so the jump back repeats until the (i -
                ' rejtett)th shown row has been passed.
                If c <= i - rejtett Then GoTo SK2
                d = d - 1
                ' S needs no file check, because it is allowed for any row.
                If a = "S" Then
                    Select Case ListEntries(2, i)
                        Case "J"
                            FileTable(2, d) = a
                        Case "S"
                            FileTable(2, d) = a
                        Case "B"
                            FileTable(2, d) = a
                    End Select
                End If
                If a = "J" Then
                    If Not ListEntries(1, i) = "" Then
                        Select Case ListEntries(2, i)
                            Case "J"
                                FileTable(2, d) = a
                            Case "S"
                                FileTable(2, d) = a
                            Case "B"
                                FileTable(2, d) = a
                        End Select
                    End If
                End If
                If a = "B" Then
                    If Not ListEntries(3, i) = "" Then
                        Select Case ListEntries(2, i)
                            Case "J"
                                FileTable(2, d) = a
                            Case "S"
                                FileTable(2, d) = a
                            Case "B"
                                FileTable(2, d) = a
                        End Select
                    End If
                End If
                ' Example: with B hidden, setting row 2 to B makes rejtett 1, so marked shown row
                ' 5 is then looked up as the 4th shown row.
                If Not Latszik(FileTable(2, d)) Then rejtett = rejtett + 1
            End If
            i = i + 1
        Loop
        ' A selected row that left the board hands its place, and its mark, to a row not chosen:
        ' then nothing stays selected, as after a click beside the board.
        If rejtett > 0 Then Form9_Click(Me, EventArgs.Empty)
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        ' Here the range comes from FileTable, so every row counts, shown or hidden, with the same
        ' minus-16 rule.
        i = 1
        Do While Not FileTable(2, i) = ""
            i = i + 1
        Loop
        i = i - 1
        If i + 9 - 25 > 0 Then
            VScrollBar1.Maximum = i + 9 - 25
            VScrollBar2.Maximum = i + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
            VScrollBar2.Maximum = 0
        End If
    End Sub
    ''' <summary>Whether rows of direction code kod are shown: its filter box is pressed (Fixed3D).</summary>
    Private Function Latszik(ByVal kod) As Boolean
        Select Case kod
            Case "J"
                Return PictureBox1.BorderStyle = BorderStyle.Fixed3D
            Case "B"
                Return PictureBox2.BorderStyle = BorderStyle.Fixed3D
            ' Any code other than J or B, including the empty end marker, is judged by the S box.
            Case Else
                Return PictureBox3.BorderStyle = BorderStyle.Fixed3D
        End Select
    End Function
    ''' <summary>
    ''' Flips the code of each marked row. J becomes B when the shown row has a right name, and B
    ''' becomes J when the table row has a left name. Where the opposite name is empty, the row
    ''' turns to S. Rows coded S, or with another shown code, keep their code.
    ''' </summary>
    Private Sub ReverseEntries()
        Dim i As Integer
        Dim c, d, rejtett As Double
        Dim bby As Boolean = False
        i = 1
        Do Until i > 100000
            If _selectedLeft(i) Or _selectedRight(i) Then
                bby = True
                c = 1
                d = 1

SK2:
                Select Case FileTable(2, d)
                    Case "J"
                        If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then
                            c = c + 1
                        End If
                    Case "B"
                        If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then
                            c = c + 1
                        End If
                    Case "S"
                        If PictureBox3.BorderStyle = BorderStyle.Fixed3D Then
                            c = c + 1
                        End If
                End Select
                d = d + 1
                If c <= i - rejtett Then GoTo SK2
                d = d - 1
                Select Case ListEntries(2, i)
                    Case "J"
                        If Not (ListEntries(3, i) = "") Then FileTable(2, d) = "B" Else FileTable(2, d) = "S"
                    Case "B"
                        If Not (FileTable(1, d) = "") Then FileTable(2, d) = "J" Else FileTable(2, d) = "S"
                End Select
                ' A row flipped to a hidden kind leaves the board, so later marked rows are looked
                ' up one place higher.
                If Not Latszik(FileTable(2, d)) Then rejtett = rejtett + 1
            End If
            i = i + 1
        Loop
        ' As in SetEntriesDirection, the marks are dropped once any marked row has left the board.
        If rejtett > 0 Then Form9_Click(Me, EventArgs.Empty)
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        i = 1
        Do While Not FileTable(2, i) = ""
            i = i + 1
        Loop
        i = i - 1
        If i + 9 - 25 > 0 Then
            VScrollBar1.Maximum = i + 9 - 25
            VScrollBar2.Maximum = i + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Steps a row's code from J to S, from S to B, and from B back to J. From S it goes to J when
    ''' there is no right name, and it stays S when neither name exists. From B it goes to S when
    ''' there is no left name. a is the number of the clicked preview box, and val + a is its shown
    ''' row. If any row is marked, every marked row is stepped instead of the clicked one.
    ''' </summary>
    Private Sub CycleEntryDirection(ByVal a)
        Dim i As Integer
        Dim c, e, rejtett As Double
        Dim f As Boolean = False
        ' A click on a box past the end of the shown list does nothing.
        If ListEntries(2, val + a) = "" Then Exit Sub
        i = 1
        Do Until i > 100000
            If _selectedLeft(i) Or _selectedRight(i) Then
                f = True
                c = 1
                e = 1
SK5:
                Select Case FileTable(2, e)
                    Case "J"
                        If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then
                            c = c + 1
                        End If
                    Case "B"
                        If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then
                            c = c + 1
                        End If
                    Case "S"
                        If PictureBox3.BorderStyle = BorderStyle.Fixed3D Then
                            c = c + 1
                        End If
                End Select
                e = e + 1
                ' The same shown-row count as in the other methods, shifted by rows already
                ' stepped to a hidden kind.
                If c <= i - rejtett Then GoTo SK5
                e = e - 1
                Select Case ListEntries(2, i)
                    Case "J"
                        FileTable(2, e) = "S"
                    Case "S"
                        If Not (FileTable(3, e) = "") Then
                            FileTable(2, e) = "B"
                        ElseIf Not (FileTable(1, e) = "") Then
                            FileTable(2, e) = "J"
                        End If
                    Case "B"
                        If Not (FileTable(1, e) = "") Then
                            FileTable(2, e) = "J"
                        Else
                            FileTable(2, e) = "S"
                        End If
                End Select
                If Not Latszik(FileTable(2, e)) Then rejtett = rejtett + 1
            End If
            i = i + 1
        Loop
        If rejtett > 0 Then Form9_Click(Me, EventArgs.Empty)
        ' With no marks, only the clicked row is mapped, and no rejtett shift applies because only
        ' one row changes.
        If Not f Then
            c = 1
            e = 1
Luk:
            Select Case FileTable(2, e)
                Case "J"
                    If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then
                        c = c + 1
                    End If
                Case "B"
                    If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then
                        c = c + 1
                    End If
                Case "S"
                    If PictureBox3.BorderStyle = BorderStyle.Fixed3D Then
                        c = c + 1
                    End If
            End Select
            e = e + 1
            ' Example: val = 10, box 3 clicked, all kinds shown. e stops at 14 and steps back to
            ' 13, the 13th row.
            If c <= val + a Then GoTo Luk
            e = e - 1
            Select Case ListEntries(2, val + a)
                Case "J"
                    FileTable(2, e) = "S"
                Case "S"
                    If Not (FileTable(3, e) = "") Then
                        FileTable(2, e) = "B"
                    ElseIf Not (FileTable(1, e) = "") Then
                        FileTable(2, e) = "J"
                    End If
                Case "B"
                    If Not (FileTable(1, e) = "") Then
                        FileTable(2, e) = "J"
                    Else
                        FileTable(2, e) = "S"
                    End If
            End Select
        End If
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        i = 1
        Do While Not FileTable(2, i) = ""
            i = i + 1
        Loop
        i = i - 1
        If i + 9 - 25 > 0 Then
            VScrollBar1.Maximum = i + 9 - 25
            VScrollBar2.Maximum = i + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Each of the 25 preview boxes passes its own number, which CycleEntryDirection adds to val to
    ''' find the shown row.
    ''' </summary>
    Private Sub P1_Click() Handles FirstPreview.Click
        CycleEntryDirection(1)
    End Sub
    Private Sub P2_Click() Handles SecondPreview.Click
        CycleEntryDirection(2)
    End Sub
    Private Sub P3_Click() Handles PhotoBox3.Click
        CycleEntryDirection(3)
    End Sub
    Private Sub P4_Click() Handles PhotoBox4.Click
        CycleEntryDirection(4)
    End Sub
    Private Sub P5_Click() Handles PhotoBox5.Click
        CycleEntryDirection(5)
    End Sub
    Private Sub P6_Click() Handles PhotoBox6.Click
        CycleEntryDirection(6)
    End Sub
    Private Sub P7_Click() Handles PhotoBox7.Click
        CycleEntryDirection(7)
    End Sub
    Private Sub P8_Click() Handles PhotoBox8.Click
        CycleEntryDirection(8)
    End Sub
    Private Sub P9_Click() Handles PhotoBox9.Click
        CycleEntryDirection(9)
    End Sub
    Private Sub P10_Click() Handles PhotoBox10.Click
        CycleEntryDirection(10)
    End Sub
    Private Sub P11_Click() Handles PhotoBox11.Click
        CycleEntryDirection(11)
    End Sub
    Private Sub P12_Click() Handles PhotoBox12.Click
        CycleEntryDirection(12)
    End Sub
    Private Sub P13_Click() Handles PhotoBox13.Click
        CycleEntryDirection(13)
    End Sub
    Private Sub P14_Click() Handles PhotoBox14.Click
        CycleEntryDirection(14)
    End Sub
    Private Sub P15_Click() Handles PhotoBox15.Click
        CycleEntryDirection(15)
    End Sub
    Private Sub P16_Click() Handles PhotoBox16.Click
        CycleEntryDirection(16)
    End Sub
    Private Sub P17_Click() Handles PhotoBox17.Click
        CycleEntryDirection(17)
    End Sub
    Private Sub P18_Click() Handles PhotoBox18.Click
        CycleEntryDirection(18)
    End Sub
    Private Sub P19_Click() Handles PhotoBox19.Click
        CycleEntryDirection(19)
    End Sub
    Private Sub P20_Click() Handles PhotoBox20.Click
        CycleEntryDirection(20)
    End Sub
    Private Sub P21_Click() Handles PhotoBox21.Click
        CycleEntryDirection(21)
    End Sub
    Private Sub P22_Click() Handles PhotoBox22.Click
        CycleEntryDirection(22)
    End Sub
    Private Sub P23_Click() Handles PhotoBox23.Click
        CycleEntryDirection(23)
    End Sub
    Private Sub P24_Click() Handles PhotoBox24.Click
        CycleEntryDirection(24)
    End Sub
    Private Sub P25_Click() Handles PhotoBox25.Click
        CycleEntryDirection(25)
    End Sub
    ''' <summary>
    ''' Writes kiment as one line to files.txt in the folder Form1.honnanindul. Output mode replaces
    ''' earlier contents, and FreeFile supplies a file number not already in use.
    ''' </summary>
    Private Sub ExportOutputToFile()
        Dim a As String
        Dim szam As Double
        a = Form1.honnanindul & "\files.txt"
        szam = FreeFile()
        FileOpen(szam, a, OpenMode.Output)
        PrintLine(szam, kiment)
        FileClose(szam)
    End Sub
    ''' <summary>
    ''' Prepares the progress display, locks the form and starts CopyWorker; kiment is emptied
    ''' first.
    ''' </summary>
    Private Sub Button4_Click() Handles Button4.Click
        Dim a As Integer
        kiment = ""
        Label1.Visible = False
        ProgressBar1.Visible = True
        a = 1
        Do While Not ListEntries(2, a) = ""
            a = a + 1
        Loop
        ' Maximum becomes the number of shown rows, counted up to the first empty code in
        ' ListEntries, and 0 when the list is empty.
        ProgressBar1.Maximum = a - 1
        ProgressBar1.Value = 0
        Panel4.Visible = True
        ' Me.Update paints the progress panel at once, before the worker starts.
        Me.Update()

        ProgressTimer.Enabled = True

        ' Input is disabled so the tables and folder choices cannot change while CopyWorker runs.
        GroupBox1.Enabled = False
        GroupBox2.Enabled = False
        GroupBox3.Enabled = False
        Panel1.Enabled = False
        Panel2.Enabled = False
        Panel3.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        ' The chosen folders are copied to fields before the worker starts. A BackgroundWorker's
        ' DoWork runs on another thread, where WinForms controls must not be read.
        li2selit = ListBox2.SelectedItem
        li1selit = ListBox1.SelectedItem
        CopyWorker.RunWorkerAsync()
    End Sub
End Class
