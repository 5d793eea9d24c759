' Loads saved settings from a text file of "<>"-separated tokens into form controls and shared
' arrays, and handles opening and deleting the task, program and archive entries those arrays
' hold. betolt pulls every value through NextToken in one fixed order, so the file must list the
' values in exactly that order; a missing "<>" makes Substring throw. The three Form2 openers pass
' the chosen index through mire and a tag through melyik, and split a "¤"-terminated path list
' into Form2's list box. The delete routines shift parallel arrays down by one slot and then
' redraw and recheck the button states.
Imports Jscape.Ssh.Sftp
Imports Jscape.Ssh.Util
Imports Jscape
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' sourcePath is untyped, so it is an Object. Inserting or removing any read below shifts every
    ''' later value onto the wrong field.
    ''' </summary>
    Sub betolt(ByVal sourcePath)
        ' Sets the box false and then true, so it ends checked whatever its prior state; the saved
        ' value replaces this later in the method.
        CheckBox1.Checked = False
        CheckBox1.Checked = True
        filename = sourcePath
        ' FreeFile returns a file number that is not in use, so this handle cannot collide with
        ' another open file.
        filenum = FreeFile()

        FileOpen(filenum, filename, OpenMode.Input)

        ' When the loop ends, buffer1 holds the last line read, and NextToken consumes that line.
        ' Every line is also appended to buffer2, which is not reset here.
        Do While Not EOF((filenum))
            buffer1 = LineInput((filenum))
            buffer2 = buffer2 + buffer1 + vbNewLine
        Loop
        FileClose(filenum)
        Dim listIndex As Double, count As Double
        ' The token is converted to Double. A count of 0 makes the For run no times, so no items
        ' are added.
        count = NextToken()
        For listIndex = 0 To count - 1
            fajlkuld.ListBox1.Items.Add(NextToken())
        Next
        fajlkuldmentesit()
        jelez = NextToken()
        OverwriteMode = NextToken()
        Dim slot As Double
        ' Each slot takes five consecutive tokens and is indexed from 1, so a count of 2 consumes
        ' ten tokens into slots 1 and 2.
        count = NextToken()
        For slot = 1 To count
            autle(slot) = NextToken()
            autlehely(slot) = NextToken()
            autlech(slot) = NextToken()
            autlefelh(slot) = NextToken()
            AutoSenderFilterOn(slot) = NextToken()
        Next
        count = NextToken()
        For slot = 1 To count
            minden(slot) = NextToken()
            mindenfel(slot) = NextToken()
            mindenfelc(slot) = NextToken()
            mindenhely(slot) = NextToken()
            mindenforras(slot) = NextToken()
        Next
        CheckFrequency = NextToken()
        ZipMenuItem.Checked = NextToken()
        HetzMenuItem.Checked = NextToken()
        GzipMenuItem.Checked = NextToken()
        Bzip2MenuItem.Checked = NextToken()
        TarMenuItem.Checked = NextToken()
        megjelen = NextToken()
        TextBox1.Text = NextToken()
        ' These two arrays have no count token. Each always reads exactly seven values.
        For slot = 1 To 7
            balot(slot) = NextToken()
        Next
        For slot = 1 To 7
            jobbot(slot) = NextToken()
        Next
        HaACélhelyenÚjabbFájlVanToolStripMenuItem.Checked = NextToken()
        HaACélhelyenRégebbiFájlVanToolStripMenuItem.Checked = NextToken()
        ElrejtToolStripMenuItem.Checked = NextToken()
        BackupFtpHost = NextToken()
        BackupFtpUser = NextToken()
        BackupFtpPassword = NextToken()
        SubtotalOne = 1
        slot = 1
        ' Clears slots from 1 up to the first empty one. Anything after a gap keeps its old value,
        ' and the new entries are then written from slot 1.
        Do Until elemek(slot) = ""
            elemek(slot) = ""
            slot = slot + 1
        Loop
        EntryCount = NextToken()
        ' Runs EntryCount times, and not at all for a count of 0. A negative count never meets
        ' the exit test and indexes upward until the array bound throws.
        Do Until SubtotalOne = EntryCount + 1
            elemek(SubtotalOne) = NextToken()
            elemekch(SubtotalOne) = NextToken()
            SubtotalOne = SubtotalOne + 1
        Loop
        CheckBox2.Checked = NextToken()
        SubtotalOne = 0
        slot = 1
        Do Until TaskNames(slot) = ""
            TaskNames(slot) = ""
            slot = slot + 1
        Loop
        SubtotalOne = 1

        EntryCount = NextToken()
        Do Until SubtotalOne = EntryCount + 1
            TaskNames(SubtotalOne) = NextToken()
            fich(SubtotalOne) = NextToken()
            SubtotalOne = SubtotalOne + 1
        Loop
        slot = 1
        Do Until PathItems(slot) = ""
            PathItems(slot) = ""
            slot = slot + 1
        Loop
        SubtotalOne = 1

        EntryCount = NextToken()
        Do Until SubtotalOne = EntryCount + 1
            PathItems(SubtotalOne) = NextToken()
            pich(SubtotalOne) = NextToken()
            SubtotalOne = SubtotalOne + 1
        Loop
        slot = 1
        Do Until ScheduleNames(slot) = ""
            ScheduleNames(slot) = ""
            slot = slot + 1
        Loop
        SubtotalOne = 1

        EntryCount = NextToken()
        Do Until SubtotalOne = EntryCount + 1
            ScheduleNames(SubtotalOne) = NextToken()
            utora(SubtotalOne) = NextToken()
            idozit(SubtotalOne) = NextToken()
            utana(SubtotalOne) = NextToken()
            Hours(SubtotalOne) = NextToken()
            perc(SubtotalOne) = NextToken()
            lastment(SubtotalOne) = NextToken()
            hovamentritka(SubtotalOne) = NextToken()
            Filters(SubtotalOne) = NextToken()
            lastmentdate(SubtotalOne) = NextToken()
            feladat(SubtotalOne) = NextToken()
            hovamentgyakori(SubtotalOne) = NextToken()
            FrequentIntervals(SubtotalOne) = NextToken()
            FrequentUnits(SubtotalOne) = NextToken()
            RareEnabled(SubtotalOne) = NextToken()
            FrequentEnabled(SubtotalOne) = NextToken()
            SubtotalOne = SubtotalOne + 1
        Loop
        slot = 1
        Do Until becslist(slot) = ""
            becslist(slot) = ""
            slot = slot + 1
        Loop
        SubtotalOne = 1

        EntryCount = NextToken()
        Do Until SubtotalOne = EntryCount + 1
            becslist(SubtotalOne) = NextToken()
            becslistch(SubtotalOne) = NextToken()
            SubtotalOne = SubtotalOne + 1
        Loop
        SubtotalOne = 1

        ' These four sections have no count and end at a token starting with "_"; at most 999
        ' entries (1 to 999) are read. Example: "a¤<>b¤<>_x<>" gives szink(1)="a¤" and
        ' szink(2)="b¤", and the next step strips the "_" so "x<>" begins the next section.
        Do Until SubtotalOne = 1000
            If buffer1.Substring(0, 1) = "_" Then
                Exit Do
            End If
            szink(SubtotalOne) = NextToken()

            SubtotalOne = SubtotalOne + 1
        Loop
        buffer1 = buffer1.Substring(1)
        SubtotalOne = 1
        Do Until SubtotalOne = 1000

            If buffer1.Substring(0, 1) = "_" Then
                Exit Do
            End If

            szinkprogram(SubtotalOne) = NextToken()
            SubtotalOne = SubtotalOne + 1
        Loop
        buffer1 = buffer1.Substring(1)
        SubtotalOne = 1
        Do Until SubtotalOne = 1000

            If buffer1.Substring(0, 1) = "_" Then
                Exit Do
            End If

            becsmi(SubtotalOne) = NextToken()
            SubtotalOne = SubtotalOne + 1
        Loop
        buffer1 = buffer1.Substring(1)
        SubtotalOne = 1
        Do Until SubtotalOne = 1000

            If buffer1.Substring(0, 1) = "_" Then
                Exit Do
            End If

            idtart(SubtotalOne) = NextToken()
            SubtotalOne = SubtotalOne + 1
        Loop
        buffer1 = buffer1.Substring(1)

        CheckBox1.Checked = NextToken()
        BackupFtpFolder = NextToken()
        BackupSftpHost = NextToken()
        BackupSftpUser = NextToken()
        BackupSftpPassword = NextToken()
        BackupSftpFolder = NextToken()
        ' Only sets the flag when hiding is ticked. It is never cleared here.
        If ElrejtToolStripMenuItem.Checked = True Then
            HideOnNextTick = True

        End If
        ' Runs only after every array is filled, because the redraw routines read those arrays.
        RefreshElementOptions()
        irog1()
        irog2()
        irog3()


        ' Button13 follows the item state alone. Buttons 4, 3 and 12 also need a ticked file or
        ' path.
        If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
            Button13.Enabled = True
        Else
            Button13.Enabled = False
        End If
        ' Example: a file is ticked and CheckBox2 is checked, but no item is ticked. Then Buttons
        ' 4, 3 and 12 are disabled. Unticking CheckBox2 enables them.
        If HasAnyFileChecked() = True Or HasAnyPathChecked() = True Then
            If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                Button4.Enabled = True
                Button3.Enabled = True
                Button12.Enabled = True
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
            End If
        Else
            Button4.Enabled = False
            Button3.Enabled = False
            Button12.Enabled = False
        End If
        UpdateUnpackAndBackupButtons()


    End Sub


    ''' <summary>
    ''' InStr is 1-based. For buffer1="ab&lt;&gt;cd&lt;&gt;", InStr gives 3, so Substring(0,2)
    ''' returns "ab" and Substring(4) leaves "cd&lt;&gt;". An empty field returns "". With no
    ''' "&lt;&gt;" left, InStr is 0 and Substring(0,-1) throws.
    ''' </summary>
    Private Function NextToken()

        TokenText = ""
        TokenText = buffer1.Substring(0, InStr((buffer1), "<>") - 1)
        buffer1 = buffer1.Substring(InStr((buffer1), "<>") + 1)
        Return TokenText
    End Function
    ''' <summary>
    ''' Copies one character at a time until the text starts with "&lt;&gt;", then drops those two
    ''' characters. It gives the same split as NextToken, but on LoginLine. If no "&lt;&gt;"
    ''' remains, Substring throws once fewer than two characters are left.
    ''' </summary>
    Private Function ReadFieldToken()
        TokenText = ""
        Do Until LoginLine.Substring(0, 2) = "<>"
            TokenText = TokenText + LoginLine.Substring(0, 1)
            LoginLine = LoginLine.Substring(1)
        Loop
        LoginLine = LoginLine.Substring(2)
        Return TokenText
    End Function
    ''' <summary>
    ''' Same split as ReadFieldToken, applied to RecipientListText.
    ''' </summary>
    Private Function ReadPlkToken()
        TokenText = ""
        Do Until RecipientListText.Substring(0, 2) = "<>"
            TokenText = TokenText + RecipientListText.Substring(0, 1)
            RecipientListText = RecipientListText.Substring(1)
        Loop
        RecipientListText = RecipientListText.Substring(2)
        Return TokenText
    End Function
    ''' <summary>
    ''' Same character-by-character split, but the separator is a single "|" in BufferOne. A leading
    ''' "|" returns "".
    ''' </summary>
    Private Function ReadPipeToken()
        TokenText = ""
        Do Until BufferOne.Substring(0, 1) = "|"
            TokenText = TokenText + BufferOne.Substring(0, 1)
            BufferOne = BufferOne.Substring(1)
        Loop
        BufferOne = BufferOne.Substring(1)
        Return TokenText
    End Function
    ''' <summary>
    ''' Same "&lt;&gt;" split as ReadFieldToken, applied to buf.
    ''' </summary>
    Private Function ReadBufToken()
        TokenText = ""
        Do Until buf.Substring(0, 2) = "<>"
            TokenText = TokenText + buf.Substring(0, 1)
            buf = buf.Substring(1)
        Loop
        buf = buf.Substring(2)
        Return TokenText
    End Function
    ''' <summary>
    ''' The "FELADAT" tag matches the melyik value ShowTaskSync gives Form2. The panel is made
    ''' visible before Focus, because WinForms cannot focus a hidden control.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        AddTarget = "FELADAT"

        TextBox5.Text = ""
        Panel6.Visible = True
        TextBox5.Focus()

    End Sub
    ''' <summary>
    ''' Stores index in mire and the tag in melyik on shared state, so Form2 can tell which task
    ''' entry it is editing. Button2 is shown for tasks.
    ''' </summary>
    Private Sub ShowTaskSync(ByVal index)
        Form2.Button2.Visible = True
        mire = index
        Form2.melyik = "FELADAT"

        Form2.ListBox1.Items.Clear()
        RemainingPaths = szink(index)
        ' Splits szink(index) into paths that each end with "¤". For example, "C:\a¤D:\b¤" adds
        ' two items. An empty string adds none.
        Do Until Len(RemainingPaths) = 0

            NextPath = ""
            ' Every path must be followed by "¤", including the last. Otherwise Substring(0,1)
            ' runs on an empty string and throws.
            Do Until RemainingPaths.Substring(0, 1) = "¤"
                NextPath = NextPath + RemainingPaths.Substring(0, 1)
                RemainingPaths = RemainingPaths.Substring(1)
            Loop
            RemainingPaths = RemainingPaths.Substring(1)
            Form2.ListBox1.Items.Add(NextPath)
        Loop
        Form2.Text = "Szinkronizálás - " + TaskNames(index)
        Form2.TextBox1.Text = TaskNames(index)
        Form2.nev = TaskNames(index)
        Form2.Show()
        ' The first path is selected only when at least one was added, because SelectedIndex 0 on
        ' an empty list throws.
        If Form2.ListBox1.Items.Count > 0 Then
            Form2.ListBox1.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Works like ShowTaskSync, but for the archive lists becsmi and becslist with the tag "BECS",
    ''' and it hides Button2.
    ''' </summary>
    Private Sub szer3(ByVal index)
        Form2.Button2.Visible = False
        mire = index
        Form2.melyik = "BECS"

        Form2.ListBox1.Items.Clear()
        RemainingPaths = becsmi(index)
        Do Until Len(RemainingPaths) = 0

            NextPath = ""
            Do Until RemainingPaths.Substring(0, 1) = "¤"
                NextPath = NextPath + RemainingPaths.Substring(0, 1)
                RemainingPaths = RemainingPaths.Substring(1)
            Loop
            RemainingPaths = RemainingPaths.Substring(1)
            Form2.ListBox1.Items.Add(NextPath)
        Loop
        Form2.Text = "Szinkronizálás - " + becslist(index)
        Form2.TextBox1.Text = becslist(index)
        Form2.nev = becslist(index)
        Form2.Show()
        If Form2.ListBox1.Items.Count > 0 Then
            Form2.ListBox1.SelectedIndex = 0
        End If

    End Sub
    ''' <summary>
    ''' Works like ShowTaskSync, for szinkprogram and PathItems with the tag "PROGRAM". It does not
    ''' preselect a path.
    ''' </summary>
    Private Sub szer1(ByVal index)
        Form2.Button2.Visible = True
        mire = index
        Form2.melyik = "PROGRAM"

        Form2.ListBox1.Items.Clear()
        RemainingPaths = szinkprogram(index)
        Do Until Len(RemainingPaths) = 0

            NextPath = ""
            Do Until RemainingPaths.Substring(0, 1) = "¤"
                NextPath = NextPath + RemainingPaths.Substring(0, 1)
                RemainingPaths = RemainingPaths.Substring(1)
            Loop
            RemainingPaths = RemainingPaths.Substring(1)
            Form2.ListBox1.Items.Add(NextPath)
        Loop
        Form2.Text = "Szinkronizálás - " + PathItems(index)
        Form2.TextBox1.Text = PathItems(index)
        Form2.nev = PathItems(index)
        Form2.Show()
    End Sub

    ''' <summary>
    ''' Only acts after a Yes answer. It removes one task by shifting the three parallel arrays.
    ''' </summary>
    Private Sub DeleteTaskEntry(ByVal index)


        If MsgBox("Biztos benne, törli ezt az elemet?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ShiftIndex = index
            ' Each slot from index to 499 takes the value of the next slot. Deleting index 3 moves
            ' 4 into 3, 5 into 4, and so on. Slot 500 is read but keeps its value, so the arrays
            ' need at least 501 slots.
            Do Until ShiftIndex = 500

                szink(ShiftIndex) = szink(ShiftIndex + 1)
                TaskNames(ShiftIndex) = TaskNames(ShiftIndex + 1)
                fich(ShiftIndex) = fich(ShiftIndex + 1)
                ShiftIndex = ShiftIndex + 1
            Loop
            ' Moves the view back one row, but not below 0, after the list shrinks by one.
            If VerticalScrollBar2.Value > 0 Then
                VerticalScrollBar2.Value = VerticalScrollBar2.Value - 1

            End If
            irog1()
            ' Applies the same enable rule as betolt, because the arrays behind the checks have
            ' just changed.
            If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                Button13.Enabled = True
            Else
                Button13.Enabled = False
            End If
            If HasAnyFileChecked() = True Or HasAnyPathChecked() = True Then
                If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                    Button4.Enabled = True
                    Button3.Enabled = True
                    Button12.Enabled = True
                Else
                    Button4.Enabled = False
                    Button3.Enabled = False
                    Button12.Enabled = False
                End If
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
            End If
            UpdateUnpackAndBackupButtons()

        End If

    End Sub
    ''' <summary>
    ''' Shifts the archive arrays the same way. Afterwards it redraws only the archive list and
    ''' updates only the unpack and backup buttons.
    ''' </summary>
    Private Sub DeleteArchiveEntry(ByVal index)


        If MsgBox("Biztos benne, törli ezt az elemet?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ShiftIndex = index
            Do Until ShiftIndex = 500
                becsmi(ShiftIndex) = becsmi(ShiftIndex + 1)
                becslist(ShiftIndex) = becslist(ShiftIndex + 1)
                becslistch(ShiftIndex) = becslistch(ShiftIndex + 1)
                ShiftIndex = ShiftIndex + 1
            Loop
            If PanelVerticalScrollBar.Value > 0 Then
                PanelVerticalScrollBar.Value = PanelVerticalScrollBar.Value - 1

            End If
            irog3()
            UpdateUnpackAndBackupButtons()

        End If

    End Sub
    ''' <summary>
    ''' Shifts the program arrays the same way, then reapplies the full button rule after redrawing.
    ''' </summary>
    Private Sub DeleteProgramEntry(ByVal index)


        If MsgBox("Biztos benne, törli ezt az elemet?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ShiftIndex = index
            Do Until ShiftIndex = 500
                szinkprogram(ShiftIndex) = szinkprogram(ShiftIndex + 1)
                PathItems(ShiftIndex) = PathItems(ShiftIndex + 1)
                pich(ShiftIndex) = pich(ShiftIndex + 1)
                ShiftIndex = ShiftIndex + 1
            Loop
            If ItemScrollBar.Value > 0 Then
                ItemScrollBar.Value = ItemScrollBar.Value - 1

            End If
            irog2()
            If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                Button13.Enabled = True
            Else
                Button13.Enabled = False
            End If
            If HasAnyFileChecked() = True Or HasAnyPathChecked() = True Then
                If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                    Button4.Enabled = True
                    Button3.Enabled = True
                    Button12.Enabled = True
                Else
                    Button4.Enabled = False
                    Button3.Enabled = False
                    Button12.Enabled = False
                End If
            Else
                Button4.Enabled = False
                Button3.Enabled = False
                Button12.Enabled = False
            End If
            UpdateUnpackAndBackupButtons()

        End If

    End Sub

End Class
