Partial Public Class Form9
    Inherits Form

    ''' <summary>
    ''' Rebuilds the filtered list from FileTable according to the enabled direction kinds. It then
    ''' fills the 25 visible slots starting after offset val: names, direction icons, dates when
    ''' megjelen is 2, and tooltips with date and size.
    ''' </summary>
    Private Sub RefreshBoard()
        ' y is used three times in turn: as the clearing index, as the FileTable read cursor, and
        ' finally as the count of filtered rows. Each phase sets it again before use, so no value
        ' carries from one phase to the next.
        Dim y As Integer

        ' Blanks every row before refilling, so entries from an earlier, longer filter result
        ' cannot show through. The page reads below depend on every row after the last kept entry
        ' being an empty string. This clears rows 1 to 100000 of all three columns on every
        ' refresh, whatever the number of files.
        For y = 1 To 100000
            ' Column 1 holds a name for the first folder, column 2 the direction code, and column
            ' 3 a name for the second folder.
            ListEntries(1, y) = ""
            ' Columns 2 and 3 must be cleared as well, because the icon selection reads column 2
            ' and the second label set reads column 3, each on its own. A stale code in column 2
            ' would show an arrow on a slot with no name.
            ListEntries(2, y) = ""
            ListEntries(3, y) = ""
        Next

        ' Next free row in ListEntries, starting at 1 so the filtered list is 1-based like
        ' FileTable. It is a Double used as an array index. Since it only ever holds whole
        ' numbers, the conversion to an Integer index is exact. After the loop it is one past the
        ' last kept entry.
        Dim mentesszavazo As Double
        ' Starting at 1 matches the page reads, which begin at val + 1. With val = 0 the first
        ' slot shows filtered row 1, and row 0 of ListEntries is never written or read.
        mentesszavazo = 1

        ' The read cursor restarts at FileTable row 1, so row 0 of FileTable is never looked at by
        ' this scan.
        y = 1

        ' The scan stops at the first FileTable row whose direction is empty. Rows after such a
        ' gap are never read, so FileTable must have an empty direction after its last entry.
        ' Codes other than "J", "B" and "S" are skipped without being copied.
        Do While FileTable(2, y) <> ""
            ' The code is tested twice, once by the loop condition and once here. A row whose code
            ' matches none of the cases falls out of the Select untouched, but y still advances
            ' below, so the scan never stalls on it.
            Select Case FileTable(2, y)
                ' "J" rows are governed by PictureBox1. The border is read at refresh time, so a
                ' change to it appears only after the next RefreshBoard call.
                Case "J"
                    ' A direction kind is copied only while its PictureBox has the Fixed3D border;
                    ' the border style is the on/off state of that filter. For example, if only
                    ' PictureBox2 is Fixed3D, only "B" rows are kept. They stay in FileTable order
                    ' and are packed into rows 1, 2, 3 with no gaps.
                    If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then
                        ' All three columns are copied together so a row's left name, direction
                        ' code and right name stay aligned at the same index.
                        ListEntries(1, mentesszavazo) = FileTable(1, y)
                        ' The direction code travels with the names, so the icon selection later
                        ' takes the arrow from the filtered row itself, not from FileTable.
                        ListEntries(2, mentesszavazo) = FileTable(2, y)
                        ListEntries(3, mentesszavazo) = FileTable(3, y)
                        ' The index moves on only when a row is kept. For example, FileTable codes
                        ' J, B, J with only PictureBox1 on put the two "J" rows at ListEntries
                        ' rows 1 and 2, and mentesszavazo ends at 3.
                        mentesszavazo = mentesszavazo + 1
                    End If
                ' "B" rows follow PictureBox2 independently of the other two boxes, so any
                ' combination of the three filters can be on at once.
                Case "B"
                    If PictureBox2.BorderStyle = BorderStyle.Fixed3D Then
                        ListEntries(1, mentesszavazo) = FileTable(1, y)
                        ListEntries(2, mentesszavazo) = FileTable(2, y)
                        ListEntries(3, mentesszavazo) = FileTable(3, y)
                        mentesszavazo = mentesszavazo + 1
                    End If
                ' "S" rows follow PictureBox3. With all three boxes off, no row is copied,
                ' mentesszavazo stays 1, and every slot on the page ends up blank.
                Case "S"
                    If PictureBox3.BorderStyle = BorderStyle.Fixed3D Then
                        ListEntries(1, mentesszavazo) = FileTable(1, y)
                        ListEntries(2, mentesszavazo) = FileTable(2, y)
                        ListEntries(3, mentesszavazo) = FileTable(3, y)
                        mentesszavazo = mentesszavazo + 1
                    End If
            End Select
            ' y advances for every FileTable row, kept or skipped, so the length of the scan
            ' depends on FileTable's size, not on how many rows the filters keep.
            y = y + 1
        Loop

        ' val is the page offset: slot k shows filtered row val + k. For example, val = 25 shows
        ' rows 26 to 50. When fewer entries remain, the trailing slots get the empty strings left
        ' by the clearing loop. This reads up to row val + 25, so val must leave that row inside
        ' the array.
        BSlot1.Text = ListEntries(1, val + 1)
        ' Slot k reads index val + k; with val = 10, BSlot2 shows filtered row 12.
        BSlot2.Text = ListEntries(1, val + 2)
        BSlot3.Text = ListEntries(1, val + 3)
        BSlot4.Text = ListEntries(1, val + 4)
        BSlot5.Text = ListEntries(1, val + 5)
        BSlot6.Text = ListEntries(1, val + 6)
        BSlot7.Text = ListEntries(1, val + 7)
        BSlot8.Text = ListEntries(1, val + 8)
        BSlot9.Text = ListEntries(1, val + 9)
        BSlot10.Text = ListEntries(1, val + 10)
        BSlot11.Text = ListEntries(1, val + 11)
        BSlot12.Text = ListEntries(1, val + 12)
        ' With val = 0, BSlot13 shows filtered row 13, the middle of the 25-row page.
        BSlot13.Text = ListEntries(1, val + 13)
        BSlot14.Text = ListEntries(1, val + 14)
        BSlot15.Text = ListEntries(1, val + 15)
        BSlot16.Text = ListEntries(1, val + 16)
        BSlot17.Text = ListEntries(1, val + 17)
        BSlot18.Text = ListEntries(1, val + 18)
        BSlot19.Text = ListEntries(1, val + 19)
        BSlot20.Text = ListEntries(1, val + 20)
        BSlot21.Text = ListEntries(1, val + 21)
        BSlot22.Text = ListEntries(1, val + 22)
        BSlot23.Text = ListEntries(1, val + 23)
        BSlot24.Text = ListEntries(1, val + 24)
        ' val + 25 is the highest row this page touches. With 30 kept entries and val = 5, BSlot25
        ' shows row 30, the last one. With val = 10 it shows row 35, which is blank, as are slots
        ' 21 to 24.
        BSlot25.Text = ListEntries(1, val + 25)

        ' Column 3 of each row fills the second set of labels. Slots 1 to 19 use InfoLabel
        ' controls and 20 to 25 use ExtraLabel controls, but the numbering continues unbroken.
        InfoLabel1.Text = ListEntries(3, val + 1)
        ' InfoLabel2 uses the same index as BSlot2, val + 2, so both names on a line always come
        ' from the same filtered row.
        InfoLabel2.Text = ListEntries(3, val + 2)
        InfoLabel3.Text = ListEntries(3, val + 3)
        InfoLabel4.Text = ListEntries(3, val + 4)
        InfoLabel5.Text = ListEntries(3, val + 5)
        InfoLabel6.Text = ListEntries(3, val + 6)
        InfoLabel7.Text = ListEntries(3, val + 7)
        InfoLabel8.Text = ListEntries(3, val + 8)
        InfoLabel9.Text = ListEntries(3, val + 9)
        InfoLabel10.Text = ListEntries(3, val + 10)
        InfoLabel11.Text = ListEntries(3, val + 11)
        InfoLabel12.Text = ListEntries(3, val + 12)
        InfoLabel13.Text = ListEntries(3, val + 13)
        InfoLabel14.Text = ListEntries(3, val + 14)
        InfoLabel15.Text = ListEntries(3, val + 15)
        InfoLabel16.Text = ListEntries(3, val + 16)
        InfoLabel17.Text = ListEntries(3, val + 17)
        InfoLabel18.Text = ListEntries(3, val + 18)
        InfoLabel19.Text = ListEntries(3, val + 19)
        ' ExtraLabel20 takes row val + 20. With val = 0 that is row 20, which follows directly
        ' after InfoLabel19's row 19.
        ExtraLabel20.Text = ListEntries(3, val + 20)
        ExtraLabel21.Text = ListEntries(3, val + 21)
        ExtraLabel22.Text = ListEntries(3, val + 22)
        ExtraLabel23.Text = ListEntries(3, val + 23)
        ExtraLabel24.Text = ListEntries(3, val + 24)
        ' At this point every name label holds either a plain name or an empty string. The dated
        ' form below replaces a plain name only when megjelen is 2.
        ExtraLabel25.Text = ListEntries(3, val + 25)

        ' When megjelen is 2, the modification date is appended to the names. Only non-empty names
        ' are rewritten, so blank slots keep the empty text set above. FileDateTime needs the file
        ' to exist at the joined path; a missing file raises an error here.
        If Form1.megjelen = 2 Then
            ' Each test reads ListEntries rather than the label text, although both hold the same
            ' string at this point.
            If ListEntries(1, val + 1) <> "" Then
                ' Column 1 names are resolved against the folder selected in ListBox1, joined with
                ' a backslash.
                BSlot1.Text = ListEntries(1, val + 1) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 1)).ToString
            End If
            ' The spaces and "Módosítva:" are literal text. The date comes from DateTime.ToString,
            ' so its format follows the current culture.
            If ListEntries(1, val + 2) <> "" Then
                BSlot2.Text = ListEntries(1, val + 2) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 2)).ToString
            End If
            ' Each slot is checked on its own. A page holding 3 entries rewrites slots 1 to 3 and
            ' leaves slots 4 to 25 empty.
            If ListEntries(1, val + 3) <> "" Then
                BSlot3.Text = ListEntries(1, val + 3) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 3)).ToString
            End If
            ' & turns a Nothing SelectedItem into an empty string. With no folder selected, the
            ' path becomes a backslash followed by the name.
            If ListEntries(1, val + 4) <> "" Then
                BSlot4.Text = ListEntries(1, val + 4) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 4)).ToString
            End If
            If ListEntries(1, val + 5) <> "" Then
                BSlot5.Text = ListEntries(1, val + 5) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 5)).ToString
            End If
            If ListEntries(1, val + 6) <> "" Then
                BSlot6.Text = ListEntries(1, val + 6) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 6)).ToString
            End If
            If ListEntries(1, val + 7) <> "" Then
                BSlot7.Text = ListEntries(1, val + 7) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 7)).ToString
            End If
            If ListEntries(1, val + 8) <> "" Then
                BSlot8.Text = ListEntries(1, val + 8) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 8)).ToString
            End If
            If ListEntries(1, val + 9) <> "" Then
                BSlot9.Text = ListEntries(1, val + 9) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 9)).ToString
            End If
            If ListEntries(1, val + 10) <> "" Then
                BSlot10.Text = ListEntries(1, val + 10) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 10)).ToString
            End If
            If ListEntries(1, val + 11) <> "" Then
                BSlot11.Text = ListEntries(1, val + 11) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 11)).ToString
            End If
            If ListEntries(1, val + 12) <> "" Then
                BSlot12.Text = ListEntries(1, val + 12) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 12)).ToString
            End If
            If ListEntries(1, val + 13) <> "" Then
                BSlot13.Text = ListEntries(1, val + 13) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 13)).ToString
            End If
            If ListEntries(1, val + 14) <> "" Then
                BSlot14.Text = ListEntries(1, val + 14) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 14)).ToString
            End If
            If ListEntries(1, val + 15) <> "" Then
                BSlot15.Text = ListEntries(1, val + 15) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 15)).ToString
            End If
            If ListEntries(1, val + 16) <> "" Then
                BSlot16.Text = ListEntries(1, val + 16) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 16)).ToString
            End If
            If ListEntries(1, val + 17) <> "" Then
                BSlot17.Text = ListEntries(1, val + 17) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 17)).ToString
            End If
            If ListEntries(1, val + 18) <> "" Then
                BSlot18.Text = ListEntries(1, val + 18) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 18)).ToString
            End If
            If ListEntries(1, val + 19) <> "" Then
                BSlot19.Text = ListEntries(1, val + 19) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 19)).ToString
            End If
            If ListEntries(1, val + 20) <> "" Then
                BSlot20.Text = ListEntries(1, val + 20) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 20)).ToString
            End If
            If ListEntries(1, val + 21) <> "" Then
                BSlot21.Text = ListEntries(1, val + 21) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 21)).ToString
            End If
            If ListEntries(1, val + 22) <> "" Then
                BSlot22.Text = ListEntries(1, val + 22) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 22)).ToString
            End If
            If ListEntries(1, val + 23) <> "" Then
                BSlot23.Text = ListEntries(1, val + 23) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 23)).ToString
            End If
            If ListEntries(1, val + 24) <> "" Then
                BSlot24.Text = ListEntries(1, val + 24) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 24)).ToString
            End If
            If ListEntries(1, val + 25) <> "" Then
                BSlot25.Text = ListEntries(1, val + 25) & "       Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, val + 25)).ToString
            End If

            ' An exception from any dated rewrite above leaves RefreshBoard at once. Nothing after
            ' that point is updated, including these InfoLabel rewrites, the icons and the
            ' tooltips.
            If ListEntries(3, val + 1) <> "" Then
                ' Column 3 names are resolved against the folder selected in ListBox2.
                InfoLabel1.Text = ListEntries(3, val + 1) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 1)).ToString
            End If
            ' With val = 25, InfoLabel2 shows row 27 with the modification date of that file in
            ' the ListBox2 folder.
            If ListEntries(3, val + 2) <> "" Then
                InfoLabel2.Text = ListEntries(3, val + 2) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 2)).ToString
            End If
            If ListEntries(3, val + 3) <> "" Then
                InfoLabel3.Text = ListEntries(3, val + 3) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 3)).ToString
            End If
            If ListEntries(3, val + 4) <> "" Then
                InfoLabel4.Text = ListEntries(3, val + 4) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 4)).ToString
            End If
            If ListEntries(3, val + 5) <> "" Then
                InfoLabel5.Text = ListEntries(3, val + 5) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 5)).ToString
            End If
            If ListEntries(3, val + 6) <> "" Then
                InfoLabel6.Text = ListEntries(3, val + 6) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 6)).ToString
            End If
            If ListEntries(3, val + 7) <> "" Then
                InfoLabel7.Text = ListEntries(3, val + 7) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 7)).ToString
            End If
            If ListEntries(3, val + 8) <> "" Then
                InfoLabel8.Text = ListEntries(3, val + 8) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 8)).ToString
            End If
            If ListEntries(3, val + 9) <> "" Then
                InfoLabel9.Text = ListEntries(3, val + 9) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 9)).ToString
            End If
            If ListEntries(3, val + 10) <> "" Then
                InfoLabel10.Text = ListEntries(3, val + 10) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 10)).ToString
            End If
            If ListEntries(3, val + 11) <> "" Then
                InfoLabel11.Text = ListEntries(3, val + 11) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 11)).ToString
            End If
            If ListEntries(3, val + 12) <> "" Then
                InfoLabel12.Text = ListEntries(3, val + 12) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 12)).ToString
            End If
            If ListEntries(3, val + 13) <> "" Then
                InfoLabel13.Text = ListEntries(3, val + 13) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 13)).ToString
            End If
            If ListEntries(3, val + 14) <> "" Then
                InfoLabel14.Text = ListEntries(3, val + 14) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 14)).ToString
            End If
            If ListEntries(3, val + 15) <> "" Then
                InfoLabel15.Text = ListEntries(3, val + 15) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 15)).ToString
            End If
            If ListEntries(3, val + 16) <> "" Then
                InfoLabel16.Text = ListEntries(3, val + 16) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 16)).ToString
            End If
            If ListEntries(3, val + 17) <> "" Then
                InfoLabel17.Text = ListEntries(3, val + 17) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 17)).ToString
            End If
            If ListEntries(3, val + 18) <> "" Then
                InfoLabel18.Text = ListEntries(3, val + 18) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 18)).ToString
            End If
            If ListEntries(3, val + 19) <> "" Then
                InfoLabel19.Text = ListEntries(3, val + 19) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 19)).ToString
            End If
            ' ExtraLabel20 gets the same dated form as the InfoLabels; only the control name
            ' changes at slot 20.
            If ListEntries(3, val + 20) <> "" Then
                ExtraLabel20.Text = ListEntries(3, val + 20) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 20)).ToString
            End If
            If ListEntries(3, val + 21) <> "" Then
                ExtraLabel21.Text = ListEntries(3, val + 21) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 21)).ToString
            End If
            If ListEntries(3, val + 22) <> "" Then
                ExtraLabel22.Text = ListEntries(3, val + 22) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 22)).ToString
            End If
            If ListEntries(3, val + 23) <> "" Then
                ExtraLabel23.Text = ListEntries(3, val + 23) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 23)).ToString
            End If
            If ListEntries(3, val + 24) <> "" Then
                ExtraLabel24.Text = ListEntries(3, val + 24) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 24)).ToString
            End If
            If ListEntries(3, val + 25) <> "" Then
                ' The last of the second set. With 26 kept entries and val = 1, this is row 26,
                ' the final entry.
                ExtraLabel25.Text = ListEntries(3, val + 25) & "       Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, val + 25)).ToString
            End If
        End If

        ' One icon per slot, chosen from the direction code in column 2. Every box is first reset
        ' to semmi, which an empty or unrecognised code leaves, so a slot past the last row shows
        ' no arrow. The same holds for the other 24 slots below.
        ApplyPlaceholderImages()
        ' An "S" row also gets semmi, the same image as a blank slot. Its icon column therefore
        ' looks empty, and only its names show that a row is there.
        Select Case ListEntries(2, val + 1)
            ' FirstPreview is the slot-1 box and shares index val + 1 with BSlot1 and InfoLabel1;
            ' "J" maps to jobbra and "B" to bal.
            Case "J" : FirstPreview.Image = My.Resources.jobbra
            Case "B" : FirstPreview.Image = My.Resources.bal
            Case "S" : FirstPreview.Image = My.Resources.semmi
        End Select

        ' SecondPreview is the slot-2 box, paired with index val + 2.
        Select Case ListEntries(2, val + 2)
            Case "J" : SecondPreview.Image = My.Resources.jobbra
            Case "B" : SecondPreview.Image = My.Resources.bal
            Case "S" : SecondPreview.Image = My.Resources.semmi
        End Select

        ' From slot 3 on, the boxes are named PhotoBox with the slot number, so PhotoBox3 pairs
        ' with BSlot3 and InfoLabel3.
        Select Case ListEntries(2, val + 3)
            Case "J" : PhotoBox3.Image = My.Resources.jobbra
            Case "B" : PhotoBox3.Image = My.Resources.bal
            Case "S" : PhotoBox3.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 4)
            Case "J" : PhotoBox4.Image = My.Resources.jobbra
            Case "B" : PhotoBox4.Image = My.Resources.bal
            Case "S" : PhotoBox4.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 5)
            Case "J" : PhotoBox5.Image = My.Resources.jobbra
            Case "B" : PhotoBox5.Image = My.Resources.bal
            Case "S" : PhotoBox5.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 6)
            Case "J" : PhotoBox6.Image = My.Resources.jobbra
            Case "B" : PhotoBox6.Image = My.Resources.bal
            Case "S" : PhotoBox6.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 7)
            Case "J" : PhotoBox7.Image = My.Resources.jobbra
            Case "B" : PhotoBox7.Image = My.Resources.bal
            Case "S" : PhotoBox7.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 8)
            Case "J" : PhotoBox8.Image = My.Resources.jobbra
            Case "B" : PhotoBox8.Image = My.Resources.bal
            Case "S" : PhotoBox8.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 9)
            Case "J" : PhotoBox9.Image = My.Resources.jobbra
            Case "B" : PhotoBox9.Image = My.Resources.bal
            Case "S" : PhotoBox9.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 10)
            Case "J" : PhotoBox10.Image = My.Resources.jobbra
            Case "B" : PhotoBox10.Image = My.Resources.bal
            Case "S" : PhotoBox10.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 11)
            Case "J" : PhotoBox11.Image = My.Resources.jobbra
            Case "B" : PhotoBox11.Image = My.Resources.bal
            Case "S" : PhotoBox11.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 12)
            Case "J" : PhotoBox12.Image = My.Resources.jobbra
            Case "B" : PhotoBox12.Image = My.Resources.bal
            Case "S" : PhotoBox12.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 13)
            Case "J" : PhotoBox13.Image = My.Resources.jobbra
            Case "B" : PhotoBox13.Image = My.Resources.bal
            Case "S" : PhotoBox13.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 14)
            Case "J" : PhotoBox14.Image = My.Resources.jobbra
            Case "B" : PhotoBox14.Image = My.Resources.bal
            Case "S" : PhotoBox14.Image = My.Resources.semmi
        End Select

        ' With val = 50, PhotoBox15 shows the arrow for filtered row 65.
        Select Case ListEntries(2, val + 15)
            Case "J" : PhotoBox15.Image = My.Resources.jobbra
            Case "B" : PhotoBox15.Image = My.Resources.bal
            Case "S" : PhotoBox15.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 16)
            Case "J" : PhotoBox16.Image = My.Resources.jobbra
            Case "B" : PhotoBox16.Image = My.Resources.bal
            Case "S" : PhotoBox16.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 17)
            Case "J" : PhotoBox17.Image = My.Resources.jobbra
            Case "B" : PhotoBox17.Image = My.Resources.bal
            Case "S" : PhotoBox17.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 18)
            Case "J" : PhotoBox18.Image = My.Resources.jobbra
            Case "B" : PhotoBox18.Image = My.Resources.bal
            Case "S" : PhotoBox18.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 19)
            Case "J" : PhotoBox19.Image = My.Resources.jobbra
            Case "B" : PhotoBox19.Image = My.Resources.bal
            Case "S" : PhotoBox19.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 20)
            Case "J" : PhotoBox20.Image = My.Resources.jobbra
            Case "B" : PhotoBox20.Image = My.Resources.bal
            Case "S" : PhotoBox20.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 21)
            Case "J" : PhotoBox21.Image = My.Resources.jobbra
            Case "B" : PhotoBox21.Image = My.Resources.bal
            Case "S" : PhotoBox21.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 22)
            Case "J" : PhotoBox22.Image = My.Resources.jobbra
            Case "B" : PhotoBox22.Image = My.Resources.bal
            Case "S" : PhotoBox22.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 23)
            Case "J" : PhotoBox23.Image = My.Resources.jobbra
            Case "B" : PhotoBox23.Image = My.Resources.bal
            Case "S" : PhotoBox23.Image = My.Resources.semmi
        End Select

        Select Case ListEntries(2, val + 24)
            Case "J" : PhotoBox24.Image = My.Resources.jobbra
            Case "B" : PhotoBox24.Image = My.Resources.bal
            Case "S" : PhotoBox24.Image = My.Resources.semmi
        End Select

        ' The last icon reads val + 25, the same highest index as the name labels, so icons and
        ' names always cover the same 25 rows.
        Select Case ListEntries(2, val + 25)
            Case "J" : PhotoBox25.Image = My.Resources.jobbra
            Case "B" : PhotoBox25.Image = My.Resources.bal
            Case "S" : PhotoBox25.Image = My.Resources.semmi
        End Select

        ' From here on, any runtime error skips to the next statement. If a file's date or size
        ' can't be read, that whole assignment is skipped and its m or mm entry stays Nothing. The
        ' tooltip then shows only the name, because & treats Nothing as an empty string. The date
        ' block above runs before this line, so an error there is not suppressed this way.
        On Error Resume Next

        ' Elements 0 to 25; index 0 is unused so that index k matches slot k. Entries start as
        ' Nothing and stay Nothing for blank slots or failed lookups.
        Dim m(25) As String
        ' m collects the tooltip suffixes for the BSlot labels, and mm collects those for the
        ' InfoLabel and ExtraLabel set.
        Dim mm(25) As String

        ' An empty slot is skipped, so blank slots make no file system call and get no date or
        ' size text.
        If BSlot1.Text <> "" Then
            ' Size in KB rounded to three decimals: bytes / 1024, times 1000, rounded, then
            ' divided by 1000. For example, 1000 bytes gives 0.9765625 * 1000 = 976.5625, which
            ' rounds to 977 and shows as 0.977 KB. 1536 bytes shows as 1.5 KB. Math.Round on a
            ' Double rounds exact halves to the even neighbour. CStr formats with the current
            ' culture, so the decimal separator follows the system locale.
            m(1) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot1.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot1.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        ' Each non-blank slot reads its file twice, once for the date and once for the size. A
        ' full page of both sets therefore makes up to 100 file system calls.
        If BSlot2.Text <> "" Then
            m(2) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot2.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot2.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        ' Zero bytes gives 0 / 1024 * 1000 = 0, shown as "0 KB".
        If BSlot3.Text <> "" Then
            m(3) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot3.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot3.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        ' 1048576 bytes gives 1024 * 1000 = 1024000, which rounds to itself and shows as "1024
        ' KB".
        If BSlot4.Text <> "" Then
            m(4) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot4.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot4.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        ' 2047 bytes gives 1.9990234375 * 1000 = 1999.0234375, which rounds to 1999 and shows as
        ' 1.999 KB.
        If BSlot5.Text <> "" Then
            m(5) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot5.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot5.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        ' 10 bytes gives 0.009765625 * 1000 = 9.765625, which rounds to 10 and shows as 0.01 KB,
        ' since trailing zeros are not printed.
        If BSlot6.Text <> "" Then
            m(6) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot6.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot6.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot7.Text <> "" Then
            m(7) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot7.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot7.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        ' These paths are built from the label's current text, not from ListEntries, together with
        ' ListBox1's selected folder.
        If BSlot8.Text <> "" Then
            m(8) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot8.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot8.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot9.Text <> "" Then
            m(9) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot9.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot9.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot10.Text <> "" Then
            m(10) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot10.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot10.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot11.Text <> "" Then
            m(11) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot11.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot11.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot12.Text <> "" Then
            m(12) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot12.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot12.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot13.Text <> "" Then
            m(13) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot13.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot13.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot14.Text <> "" Then
            m(14) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot14.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot14.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot15.Text <> "" Then
            m(15) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot15.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot15.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot16.Text <> "" Then
            m(16) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot16.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot16.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot17.Text <> "" Then
            m(17) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot17.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot17.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot18.Text <> "" Then
            m(18) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot18.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot18.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot19.Text <> "" Then
            m(19) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot19.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot19.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        ' The first set keeps the BSlot name through slot 25, so m(20) pairs with BSlot20 with no
        ' change of control family.
        If BSlot20.Text <> "" Then
            m(20) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot20.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot20.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot21.Text <> "" Then
            m(21) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot21.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot21.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot22.Text <> "" Then
            m(22) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot22.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot22.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot23.Text <> "" Then
            m(23) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot23.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot23.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot24.Text <> "" Then
            m(24) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot24.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot24.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If BSlot25.Text <> "" Then
            m(25) = "          Módosítva: " + FileDateTime(ListBox1.SelectedItem & "\" & BSlot25.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & BSlot25.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If

        ' The same date and size text for the second set of labels; blank labels are skipped the
        ' same way.
        If InfoLabel1.Text <> "" Then
            ' With "D:\b" selected in ListBox2 and "x.txt" in InfoLabel1, both calls read
            ' "D:\b\x.txt".
            mm(1) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel1.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel1.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel2.Text <> "" Then
            mm(2) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel2.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel2.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel3.Text <> "" Then
            mm(3) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel3.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel3.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel4.Text <> "" Then
            mm(4) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel4.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel4.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel5.Text <> "" Then
            mm(5) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel5.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel5.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel6.Text <> "" Then
            mm(6) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel6.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel6.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel7.Text <> "" Then
            mm(7) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel7.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel7.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel8.Text <> "" Then
            mm(8) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel8.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel8.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel9.Text <> "" Then
            mm(9) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel9.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel9.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel10.Text <> "" Then
            mm(10) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel10.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel10.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel11.Text <> "" Then
            mm(11) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel11.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel11.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel12.Text <> "" Then
            mm(12) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel12.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel12.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel13.Text <> "" Then
            mm(13) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel13.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel13.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel14.Text <> "" Then
            mm(14) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel14.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel14.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel15.Text <> "" Then
            mm(15) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel15.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel15.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel16.Text <> "" Then
            mm(16) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel16.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel16.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel17.Text <> "" Then
            mm(17) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel17.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel17.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel18.Text <> "" Then
            mm(18) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel18.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel18.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If InfoLabel19.Text <> "" Then
            mm(19) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & InfoLabel19.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & InfoLabel19.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        ' ExtraLabel20 fills mm(20), so the array index still equals the slot number across the
        ' switch from InfoLabel to ExtraLabel.
        If ExtraLabel20.Text <> "" Then
            mm(20) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & ExtraLabel20.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & ExtraLabel20.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If ExtraLabel21.Text <> "" Then
            mm(21) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & ExtraLabel21.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & ExtraLabel21.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If ExtraLabel22.Text <> "" Then
            mm(22) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & ExtraLabel22.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & ExtraLabel22.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If ExtraLabel23.Text <> "" Then
            mm(23) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & ExtraLabel23.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & ExtraLabel23.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If ExtraLabel24.Text <> "" Then
            mm(24) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & ExtraLabel24.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & ExtraLabel24.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If
        If ExtraLabel25.Text <> "" Then
            mm(25) = "          Módosítva: " + FileDateTime(ListBox2.SelectedItem & "\" & ExtraLabel25.Text).ToString() + "          Méret: " + CStr(Math.Round(My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & ExtraLabel25.Text).Length / 1024 * 1000) / 1000) + " KB"
        End If

        ' Every slot's tooltip is reset on each refresh. A blank slot gets an empty tooltip, which
        ' replaces any text left from the previous page.
        ToolTip1.SetToolTip(BSlot1, BSlot1.Text & m(1))
        ' The tooltip is the label text followed by its suffix, which starts with ten spaces. For
        ' example, "a.txt" with 2048 bytes gives "a.txt", the date part, then "Méret: 2 KB".
        ToolTip1.SetToolTip(BSlot2, BSlot2.Text & m(2))
        ToolTip1.SetToolTip(BSlot3, BSlot3.Text & m(3))
        ToolTip1.SetToolTip(BSlot4, BSlot4.Text & m(4))
        ToolTip1.SetToolTip(BSlot5, BSlot5.Text & m(5))
        ToolTip1.SetToolTip(BSlot6, BSlot6.Text & m(6))
        ToolTip1.SetToolTip(BSlot7, BSlot7.Text & m(7))
        ToolTip1.SetToolTip(BSlot8, BSlot8.Text & m(8))
        ToolTip1.SetToolTip(BSlot9, BSlot9.Text & m(9))
        ToolTip1.SetToolTip(BSlot10, BSlot10.Text & m(10))
        ToolTip1.SetToolTip(BSlot11, BSlot11.Text & m(11))
        ToolTip1.SetToolTip(BSlot12, BSlot12.Text & m(12))
        ToolTip1.SetToolTip(BSlot13, BSlot13.Text & m(13))
        ToolTip1.SetToolTip(BSlot14, BSlot14.Text & m(14))
        ToolTip1.SetToolTip(BSlot15, BSlot15.Text & m(15))
        ToolTip1.SetToolTip(BSlot16, BSlot16.Text & m(16))
        ToolTip1.SetToolTip(BSlot17, BSlot17.Text & m(17))
        ToolTip1.SetToolTip(BSlot18, BSlot18.Text & m(18))
        ToolTip1.SetToolTip(BSlot19, BSlot19.Text & m(19))
        ToolTip1.SetToolTip(BSlot20, BSlot20.Text & m(20))
        ToolTip1.SetToolTip(BSlot21, BSlot21.Text & m(21))
        ToolTip1.SetToolTip(BSlot22, BSlot22.Text & m(22))
        ToolTip1.SetToolTip(BSlot23, BSlot23.Text & m(23))
        ToolTip1.SetToolTip(BSlot24, BSlot24.Text & m(24))
        ToolTip1.SetToolTip(BSlot25, BSlot25.Text & m(25))

        ' On Error Resume Next is still in effect here, so a failing SetToolTip call would be
        ' skipped and the remaining tooltips would still be set.
        ToolTip1.SetToolTip(InfoLabel1, InfoLabel1.Text & mm(1))
        ToolTip1.SetToolTip(InfoLabel2, InfoLabel2.Text & mm(2))
        ToolTip1.SetToolTip(InfoLabel3, InfoLabel3.Text & mm(3))
        ToolTip1.SetToolTip(InfoLabel4, InfoLabel4.Text & mm(4))
        ToolTip1.SetToolTip(InfoLabel5, InfoLabel5.Text & mm(5))
        ToolTip1.SetToolTip(InfoLabel6, InfoLabel6.Text & mm(6))
        ToolTip1.SetToolTip(InfoLabel7, InfoLabel7.Text & mm(7))
        ToolTip1.SetToolTip(InfoLabel8, InfoLabel8.Text & mm(8))
        ToolTip1.SetToolTip(InfoLabel9, InfoLabel9.Text & mm(9))
        ToolTip1.SetToolTip(InfoLabel10, InfoLabel10.Text & mm(10))
        ToolTip1.SetToolTip(InfoLabel11, InfoLabel11.Text & mm(11))
        ToolTip1.SetToolTip(InfoLabel12, InfoLabel12.Text & mm(12))
        ToolTip1.SetToolTip(InfoLabel13, InfoLabel13.Text & mm(13))
        ToolTip1.SetToolTip(InfoLabel14, InfoLabel14.Text & mm(14))
        ToolTip1.SetToolTip(InfoLabel15, InfoLabel15.Text & mm(15))
        ToolTip1.SetToolTip(InfoLabel16, InfoLabel16.Text & mm(16))
        ToolTip1.SetToolTip(InfoLabel17, InfoLabel17.Text & mm(17))
        ToolTip1.SetToolTip(InfoLabel18, InfoLabel18.Text & mm(18))
        ToolTip1.SetToolTip(InfoLabel19, InfoLabel19.Text & mm(19))
        ToolTip1.SetToolTip(ExtraLabel20, ExtraLabel20.Text & mm(20))
        ToolTip1.SetToolTip(ExtraLabel21, ExtraLabel21.Text & mm(21))
        ToolTip1.SetToolTip(ExtraLabel22, ExtraLabel22.Text & mm(22))
        ToolTip1.SetToolTip(ExtraLabel23, ExtraLabel23.Text & mm(23))
        ToolTip1.SetToolTip(ExtraLabel24, ExtraLabel24.Text & mm(24))
        ToolTip1.SetToolTip(ExtraLabel25, ExtraLabel25.Text & mm(25))


        ' Counts the filtered rows by walking column 2 up to the first empty direction. After the
        ' decrement, y is the number of kept entries, which equals mentesszavazo - 1. For example,
        ' with 3 kept entries the loop stops at y = 4, giving 3.
        y = 1

        ' The walk depends on every kept row having a non-empty code. That holds because only "J",
        ' "B" and "S" rows are copied, and the cleared rows after them are empty.
        Do While ListEntries(2, y) <> ""
            ' The number of steps is the count of kept entries plus one, the last step landing on
            ' the first empty row.
            y = y + 1
        Loop
        ' Subtracting one undoes the step onto the empty row. With 0 kept entries the loop never
        ' runs, y stays 1, and it becomes 0 here.
        y = y - 1

        ' Called last, after all labels, icons and tooltips for the page are set.
        Call befekete()

    End Sub

End Class
