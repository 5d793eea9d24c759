' Carries out the copy step and handles the menu commands of a window that compares two folders.
' Each row of the entry tables (ListEntries, FileTable) holds a relative path in column 1, a
' direction code in column 2 and a relative path in column 3. An empty column 2 marks the end of
' the table. Most menu handlers copy the enabled state or click logic of the form's buttons, set
' the direction codes, or reset the board and work out the scroll range from the row count.
' masolas walks the rows, copies each file the chosen way, writes its progress into ProgressLines
' and ends by putting "VEG" in slot 1.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies each row marked "J" from the left root (li1selit) to the right root (li2selit) under
    ''' its column-1 path, and each row marked "B" the other way under its column-3 path. Rows with
    ''' any other non-empty code, such as "S", are passed over. Each destination path is added to
    ''' kiment followed by "|", and the second loop then empties FileTable one row at a time.
    ''' </summary>
    Private Sub masolas()
        ' ide counts the rows already removed from FileTable in the second loop.
        Dim ide As Double = 0, r As String
        ' A file that can't be copied (one gone since the comparison) is told, and the run ends.
        On Error GoTo hiba

        ' The loop ends at the first row whose direction code is empty, so 100000 is only an upper
        ' bound.
        For az = 1 To 100000
            If ListEntries(2, az) = "J" Then
                r = li2selit & "\" & ListEntries(1, az)

                ' Cuts the destination path back to its last backslash: "C:\Out\sub\a.txt" becomes
                ' "C:\Out\sub\" here and "C:\Out\sub" after the next line, and that folder must
                ' exist before FileCopy runs.
                Do While r.Substring(Len(r) - 1) <> "\"
                    r = r.Substring(0, Len(r) - 1)
                Loop
                r = r.Substring(0, Len(r) - 1)
                If My.Computer.FileSystem.DirectoryExists(r) = False Then
                    MkDir(r)
                End If
                ' Source and destination use the same relative path, so the file lands at the
                ' matching place under the other root.
                FileCopy(li1selit & "\" & ListEntries(1, az), li2selit & "\" & ListEntries(1, az))
                kiment = kiment & li2selit & "\" & ListEntries(1, az) & "|"
                ' Slot 2 gets "FO|", the rounded progress-bar percentage and the path. With Value
                ' 30 and Maximum 120 it reads "FO|25%  Másolás: " followed by the path.
                ProgressLines(2) = "FO|" & Math.Round(ProgressBar1.Value / ProgressBar1.Maximum * 100) & "%  Másolás: " & li2selit & "\" & ListEntries(1, az)
            End If
            ' Mirror of the "J" branch, with the roots swapped and column 3 giving the relative
            ' path.
            If ListEntries(2, az) = "B" Then
                r = li1selit & "\" & ListEntries(3, az)
                Do While r.Substring(Len(r) - 1) <> "\"
                    r = r.Substring(0, Len(r) - 1)
                Loop
                r = r.Substring(0, Len(r) - 1)
                If My.Computer.FileSystem.DirectoryExists(r) = False Then
                    MkDir(r)
                End If
                FileCopy(li2selit & "\" & ListEntries(3, az), li1selit & "\" & ListEntries(3, az))
                kiment = kiment & li1selit & "\" & ListEntries(3, az) & "|"
                ProgressLines(2) = "FO|" & Math.Round(ProgressBar1.Value / ProgressBar1.Maximum * 100) & "%  Másolás: " & li1selit & "\" & ListEntries(3, az)
            End If

            ' The end check comes after both copy branches, so the end row copies nothing and adds
            ' no "PP".
            If ListEntries(2, az) = "" Then
                Exit For
            End If
            ' Slot 3 grows by "PP" for each row processed, whether copied or not, so its length is
            ' twice the number of rows.
            ProgressLines(3) = ProgressLines(3) & "PP"
        Next az

        ' ide rises by one on each pass, so [get] - 1 - ide is 0 at the top of every pass. The
        ' counting loop below therefore does not run and akt stays 1. Each pass removes row 1 by
        ' shifting, and the loop stops once row 1 has an empty code.
        For [get] = 1 To 100000
            Dim akt1 As Double = 1, akt As Double = 1, ss As String
            ' akt1 counts the "J" and "B" rows met while akt walks forward, and other codes move
            ' akt on without counting.
            Do While akt1 <= [get] - 1 - ide
                ss = FileTable(2, akt)
                If ss = "J" Then
                    akt1 = akt1 + 1
                ElseIf ss = "B" Then
                    akt1 = akt1 + 1
                End If
                akt = akt + 1
            Loop
            Dim akt2 As Double = akt
            If FileTable(2, akt2) = "" Then
                Exit For
            End If

            ' Shifts each later row up by one, overwriting row akt2. The first row with an empty
            ' code is copied up as well, so the end marker moves up and the table becomes one row
            ' shorter.
            Do While FileTable(2, akt2) <> ""
                FileTable(1, akt2) = FileTable(1, akt2 + 1)
                FileTable(2, akt2) = FileTable(2, akt2 + 1)
                FileTable(3, akt2) = FileTable(3, akt2 + 1)
                akt2 = akt2 + 1
            Loop
            ide = ide + 1
        Next [get]
        ' "VEG" in slot 1 is set after both loops finish, or after an error is told.
        ProgressLines(1) = "VEG"
        Exit Sub
hiba:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        ProgressLines(1) = "VEG"
    End Sub
    ''' <summary>
    ''' Resets the board: scrolls to the top, puts back the placeholder images and toggles
    ''' PictureBox3's border between Fixed3D and FixedSingle. It then clears every selection on both
    ''' sides, redraws, and works out the scroll range again from the number of ListEntries rows.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        val = 0
        VScrollBar1.Value = val
        VScrollBar2.Value = val
        ApplyPlaceholderImages()
        If PictureBox3.BorderStyle = Windows.Forms.BorderStyle.Fixed3D Then
            PictureBox3.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        Else
            PictureBox3.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        End If
        ' Clears the selection flags in all 100000 slots on both sides, not only the rows in use.
        For i = 1 To 100000
            _selectedRight(i) = False
            _selectedLeft(i) = False
        Next i
        hollenyom = 0
        befekete()
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        ' oo stops on the first row with an empty code, and stepping back one gives the row count,
        ' so 40 rows leave oo = 40.
        Dim oo As Integer = 1
        Do While ListEntries(2, oo) <> ""
            oo = oo + 1
        Loop
        oo = oo - 1


        ' The range is the row count minus 16. With 40 rows the Maximum is 24, while 16 rows or
        ' fewer give 0 and disable both bars.
        If oo + 9 - 25 > 0 Then
            VScrollBar1.Maximum = oo + 9 - 25
            VScrollBar2.Maximum = oo + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hide does not dispose this form, so its state stays, and the default Form1 instance is shown
    ''' again.
    ''' </summary>
    Private Sub BezárásToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BezárásToolStripMenuItem.Click
        Me.Hide()
        Form1.Show()
    End Sub

    ''' <summary>
    ''' Runs the same handler as Button3. The parent menu handlers below keep this item's enabled
    ''' state in step with that button.
    ''' </summary>
    Private Sub ÖsszehasonlításToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖsszehasonlításToolStripMenuItem.Click
        Button3_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs Button4's click logic directly, with no sender or event arguments.
    ''' </summary>
    Private Sub SzinkronizálásToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SzinkronizálásToolStripMenuItem1.Click
        Button4_Click()
    End Sub

    ''' <summary>
    ''' Copies the enabled state of Button3 and Button4 onto the two sub-items when the menu is
    ''' clicked. The MouseMove handler below does the same whenever the mouse moves over the menu.
    ''' </summary>
    Private Sub SzinkronizálásToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SzinkronizálásToolStripMenuItem.Click
        ÖsszehasonlításToolStripMenuItem.Enabled = Button3.Enabled
        SzinkronizálásToolStripMenuItem1.Enabled = Button4.Enabled
    End Sub

    Private Sub SzinkronizálásToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SzinkronizálásToolStripMenuItem.MouseMove
        ÖsszehasonlításToolStripMenuItem.Enabled = Button3.Enabled
        SzinkronizálásToolStripMenuItem1.Enabled = Button4.Enabled
    End Sub

    ''' <summary>
    ''' Picks the left folder with Form1's folder dialog. SelectedPath is cleared before the dialog
    ''' is shown, so a cancelled dialog reads back as "" and nothing changes.
    ''' </summary>
    Private Sub TallózásToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TallózásToolStripMenuItem.Click
        Dim a As String = ""
        On Error GoTo hiba
        Form1.FolderBrowserDialog1.SelectedPath = ""
        Form1.FolderBrowserDialog1.ShowDialog()
        a = Form1.FolderBrowserDialog1.SelectedPath
        If a <> "" Then
            ' A folder already in the list is only selected, not added a second time.
            If Not ListBox1.Items.Contains(a) Then ListBox1.Items.Add(a)
            ListBox1.SelectedItem = a
            ' Comparison is allowed only when both lists have the same number of entries and both
            ' have a selection. A missing selection compares equal to "" here, so it counts as
            ' none.
            If (ListBox1.Items.Count = ListBox2.Items.Count) And (ListBox1.SelectedItem <> "") And (ListBox2.SelectedItem <> "") Then
                Button3.Enabled = True
            Else
                Button3.Enabled = False
            End If
        End If
        Exit Sub
' Any failure while showing the dialog or updating the list ends in a critical message box.
hiba:   MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Removes the selected left folder. Under On Error Resume Next, having no selection (index -1)
    ''' makes RemoveAt fail silently, and the remaining lines still run.
    ''' </summary>
    Private Sub TörlésToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TörlésToolStripMenuItem.Click
        On Error Resume Next
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        ' Clears the Form1.balot slot just past the new count: removing one of 3 entries leaves 2,
        ' so balot(3) is emptied.
        Form1.balot(ListBox1.Items.Count + 1) = ""
        ' Unlike the browse handlers, this compares only the counts and not the selections.
        If ListBox1.Items.Count = ListBox2.Items.Count Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
        ' Selects the first entry again. On an empty list this raises an error, which Resume Next
        ' skips.
        ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Keeps the two left-side items' enabled state in step with Button1 and Button5, on click and
    ''' on mouse movement.
    ''' </summary>
    Private Sub BalOldalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalOldalToolStripMenuItem.Click
        TallózásToolStripMenuItem.Enabled = Button1.Enabled
        TörlésToolStripMenuItem.Enabled = Button5.Enabled
    End Sub

    Private Sub BalOldalToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BalOldalToolStripMenuItem.MouseMove
        TallózásToolStripMenuItem.Enabled = Button1.Enabled
        TörlésToolStripMenuItem.Enabled = Button5.Enabled
    End Sub

    ''' <summary>
    ''' Right-side counterpart of the left browse handler, working on ListBox2.
    ''' </summary>
    Private Sub TallózásToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TallózásToolStripMenuItem1.Click
        Dim a As String = ""
        On Error GoTo hiba
        Form1.FolderBrowserDialog1.SelectedPath = ""
        Form1.FolderBrowserDialog1.ShowDialog()
        a = Form1.FolderBrowserDialog1.SelectedPath
        If a <> "" Then
            If Not ListBox2.Items.Contains(a) Then ListBox2.Items.Add(a)
            ListBox2.SelectedItem = a
            If (ListBox1.Items.Count = ListBox2.Items.Count) And (ListBox1.SelectedItem <> "") And (ListBox2.SelectedItem <> "") Then
                Button3.Enabled = True
            Else
                Button3.Enabled = False
            End If
        End If
        Exit Sub
hiba:   MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Right-side counterpart of the left remove handler, with Form1.jobbot getting the same
    ''' one-past-the-end clearing.
    ''' </summary>
    Private Sub TörlésToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TörlésToolStripMenuItem1.Click
        On Error Resume Next
        ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
        Form1.jobbot(ListBox2.Items.Count + 1) = ""
        If ListBox1.Items.Count = ListBox2.Items.Count Then
            Button3.Enabled = True
        Else
            Button3.Enabled = False
        End If
        ListBox2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Keeps the right-side items' enabled state in step with Button2 and Button6.
    ''' </summary>
    Private Sub JobbOldalToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JobbOldalToolStripMenuItem.Click
        TallózásToolStripMenuItem1.Enabled = Button2.Enabled
        TörlésToolStripMenuItem1.Enabled = Button6.Enabled
    End Sub

    Private Sub JobbOldalToolStripMenuItem_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles JobbOldalToolStripMenuItem.MouseMove
        TallózásToolStripMenuItem1.Enabled = Button2.Enabled
        TörlésToolStripMenuItem1.Enabled = Button6.Enabled
    End Sub

    ''' <summary>
    ''' Same reset as the PictureBox3 click, except that PictureBox2's border is toggled.
    ''' </summary>
    Private Sub BalNyílToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalNyílToolStripMenuItem.Click
        val = 0
        VScrollBar1.Value = val
        VScrollBar2.Value = val
        ApplyPlaceholderImages()
        If PictureBox2.BorderStyle = Windows.Forms.BorderStyle.Fixed3D Then
            PictureBox2.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        Else
            PictureBox2.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        End If
        For i = 1 To 100000
            _selectedRight(i) = False
            _selectedLeft(i) = False
        Next i
        hollenyom = 0
        befekete()
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        Dim oo As Integer = 1
        Do While ListEntries(2, oo) <> ""
            oo = oo + 1
        Loop
        oo = oo - 1
        If oo + 9 - 25 > 0 Then
            VScrollBar1.Maximum = oo + 9 - 25
            VScrollBar2.Maximum = oo + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same steps as PictureBox3_Click, toggling the same picture box's border.
    ''' </summary>
    Private Sub EgyenlőToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EgyenlőToolStripMenuItem.Click
        val = 0
        VScrollBar1.Value = val
        VScrollBar2.Value = val
        ApplyPlaceholderImages()
        If PictureBox3.BorderStyle = Windows.Forms.BorderStyle.Fixed3D Then
            PictureBox3.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        Else
            PictureBox3.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        End If
        For i = 1 To 100000
            _selectedRight(i) = False
            _selectedLeft(i) = False
        Next i
        hollenyom = 0
        befekete()
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        Dim oo As Integer = 1
        Do While ListEntries(2, oo) <> ""
            oo = oo + 1
        Loop
        oo = oo - 1
        If oo + 9 - 25 > 0 Then
            VScrollBar1.Maximum = oo + 9 - 25
            VScrollBar2.Maximum = oo + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same reset again, this time toggling PictureBox1's border.
    ''' </summary>
    Private Sub JobbNyílToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JobbNyílToolStripMenuItem.Click
        val = 0
        VScrollBar1.Value = val
        VScrollBar2.Value = val
        ApplyPlaceholderImages()
        If PictureBox1.BorderStyle = Windows.Forms.BorderStyle.Fixed3D Then
            PictureBox1.BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        Else
            PictureBox1.BorderStyle = Windows.Forms.BorderStyle.Fixed3D
        End If
        For i = 1 To 100000
            _selectedRight(i) = False
            _selectedLeft(i) = False
        Next i
        hollenyom = 0
        befekete()
        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        Dim oo As Integer = 1
        Do While ListEntries(2, oo) <> ""
            oo = oo + 1
        Loop
        oo = oo - 1
        If oo + 9 - 25 > 0 Then
            VScrollBar1.Maximum = oo + 9 - 25
            VScrollBar2.Maximum = oo + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The selected files are deleted only after a Yes in the confirmation box, and No leaves
    ''' everything as it is.
    ''' </summary>
    Private Sub KijelöltFájlokTörléseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KijelöltFájlokTörléseToolStripMenuItem.Click
        If MsgBox("Biztosan törölni kívánja a kijelölt fájlokat?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then torlikijelolt()
    End Sub

    ''' <summary>
    ''' These codes match the ones masolas acts on: "J" copies to the right, "B" copies to the left,
    ''' and "S" is passed over.
    ''' </summary>
    Private Sub JobbraToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles JobbraToolStripMenuItem.Click
        SetEntriesDirection("J")
    End Sub

    Private Sub ÜresToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÜresToolStripMenuItem.Click
        SetEntriesDirection("S")
    End Sub

    Private Sub BalraToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BalraToolStripMenuItem.Click
        SetEntriesDirection("B")
    End Sub

    Private Sub MegfordítToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MegfordítToolStripMenuItem.Click
        ReverseEntries()
    End Sub

    Private Sub mj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModeJMenuItem.Click
        minjob()
    End Sub
    ''' <summary>
    ''' Marks each row that has a column-1 path as "J" and every other row as "S", so a copy run
    ''' that follows sends only those rows to the right. Rows are walked up to the first empty code,
    ''' and the scroll range is counted the same way.
    ''' </summary>
    Private Sub minjob()
        Dim gg As Integer = 1
        Do While (FileTable(2, gg) <> "")
            If FileTable(1, gg) <> "" Then
                FileTable(2, gg) = "J"
            Else
                FileTable(2, gg) = "S"
            End If
            gg = gg + 1
        Loop

        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        Dim oo As Integer = 1
        Do While FileTable(2, oo) <> ""
            oo = oo + 1
        Loop
        oo = oo - 1

        ' Same range rule as the reset handlers, counted on FileTable: 20 rows give a Maximum of
        ' 4.
        If oo + 9 - 25 > 0 Then
            VScrollBar1.Maximum = oo + 9 - 25
            VScrollBar2.Maximum = oo + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Counterpart of minjob: rows with a column-3 path become "B" and the rest become "S", then
    ''' the board and scroll range are refreshed in the same way.
    ''' </summary>
    Private Sub minbal()
        Dim gg As Integer = 1
        Do While (FileTable(2, gg) <> "")
            If FileTable(3, gg) <> "" Then
                FileTable(2, gg) = "B"
            Else
                FileTable(2, gg) = "S"
            End If
            gg = gg + 1
        Loop

        RefreshBoard()
        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True
        Dim oo As Integer = 1
        Do While FileTable(2, oo) <> ""
            oo = oo + 1
        Loop
        oo = oo - 1

        If oo + 9 - 25 > 0 Then
            VScrollBar1.Maximum = oo + 9 - 25
            VScrollBar2.Maximum = oo + 9 - 25
        Else
            VScrollBar1.Maximum = 0
            VScrollBar2.Maximum = 0
            VScrollBar1.Enabled = False
            VScrollBar2.Enabled = False
        End If
    End Sub

    Private Sub mb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModeBMenuItem.Click
        minbal()
    End Sub
End Class
