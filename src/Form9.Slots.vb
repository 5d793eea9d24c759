Imports System.Collections.ObjectModel
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Repaints all 50 visible slots from the selection arrays so the highlight matches the stored
    ''' state for the current page. Selected rows get a single border and a light blue background,
    ''' and unselected rows get no border and white. Every slot is set explicitly in both states, so
    ''' running this after any change to val or to either array clears any stale highlight. The
    ''' left column (BSlot) is read from _selectedLeft and the right column from _selectedRight.
    ''' </summary>
    Private Sub befekete()
        ' One Boolean is reused by all 50 blocks. Each block overwrites it before testing it, so
        ' no slot's result carries into the next, and swapping the order of the blocks would not
        ' change what ends up painted.
        Dim i As Boolean
        ' Slot 1 of the left column. With val = 50 this reads _selectedLeft(51). An index past
        ' the array's upper bound throws IndexOutOfRangeException, and the slots after the failing
        ' one are left unpainted.
        i = _selectedLeft(CInt(val + 1))
        ' Comparing a Boolean with True takes the same branch as testing the flag directly. A
        ' False entry takes the Else branch below.
        If i = True Then
            ' Border and background are always changed together, in both branches of every block,
            ' so the two properties cannot disagree about whether a label is marked.
            BSlot1.BorderStyle = BorderStyle.FixedSingle
            BSlot1.BackColor = Color.LightBlue
        Else
            ' PictureBox2_Click and StartComparison set entries 1 to 100000 of both arrays to
            ' False and then call this routine. After that, every one of the 50 blocks lands here
            ' and the whole board turns white with no borders.
            BSlot1.BorderStyle = BorderStyle.None
            BSlot1.BackColor = Color.White
        End If
        ' Worked example: when VScrollBar2_Scroll has set val to 10 from the bar's value, this
        ' reads _selectedLeft(12). BSlot2 then shows the state of entry 12, and BSlot25 further
        ' down shows entry 35.
        i = _selectedLeft(CInt(val + 2))
        If i = True Then
            BSlot2.BorderStyle = BorderStyle.FixedSingle
            BSlot2.BackColor = Color.LightBlue
        Else
            BSlot2.BorderStyle = BorderStyle.None
            BSlot2.BackColor = Color.White
        End If
        ' CInt turns val + k into the Integer index the array needs. The offset k is fixed in each
        ' block and equals the number in the label's name.
        i = _selectedLeft(CInt(val + 3))
        If i = True Then
            BSlot3.BorderStyle = BorderStyle.FixedSingle
            BSlot3.BackColor = Color.LightBlue
        Else
            BSlot3.BorderStyle = BorderStyle.None
            BSlot3.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 4))
        If i = True Then
            BSlot4.BorderStyle = BorderStyle.FixedSingle
            BSlot4.BackColor = Color.LightBlue
        Else
            BSlot4.BorderStyle = BorderStyle.None
            BSlot4.BackColor = Color.White
        End If
        ' PictureBox2_Click sets val to 0 just before it calls this routine. The left column then
        ' covers entries 1 to 25, and this block reads index 5.
        i = _selectedLeft(CInt(val + 5))
        If i = True Then
            BSlot5.BorderStyle = BorderStyle.FixedSingle
            BSlot5.BackColor = Color.LightBlue
        Else
            BSlot5.BorderStyle = BorderStyle.None
            BSlot5.BackColor = Color.White
        End If
        ' Positions and indexes move in lockstep. When val grows by one, as one step of the scroll
        ' bar does, slot 6 now reads the index slot 7 read before, so every highlight shifts up by
        ' one label.
        i = _selectedLeft(CInt(val + 6))
        If i = True Then
            BSlot6.BorderStyle = BorderStyle.FixedSingle
            BSlot6.BackColor = Color.LightBlue
        Else
            BSlot6.BorderStyle = BorderStyle.None
            BSlot6.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 7))
        If i = True Then
            BSlot7.BorderStyle = BorderStyle.FixedSingle
            BSlot7.BackColor = Color.LightBlue
        Else
            BSlot7.BorderStyle = BorderStyle.None
            BSlot7.BackColor = Color.White
        End If
        ' The colours are fixed named values written out in each block. Changing the highlight
        ' colour means editing all 50 LightBlue assignments, 25 per column, and all 50 White ones.
        i = _selectedLeft(CInt(val + 8))
        If i = True Then
            BSlot8.BorderStyle = BorderStyle.FixedSingle
            BSlot8.BackColor = Color.LightBlue
        Else
            BSlot8.BorderStyle = BorderStyle.None
            BSlot8.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 9))
        If i = True Then
            BSlot9.BorderStyle = BorderStyle.FixedSingle
            BSlot9.BackColor = Color.LightBlue
        Else
            BSlot9.BorderStyle = BorderStyle.None
            BSlot9.BackColor = Color.White
        End If
        ' The labels are named one by one, with no control array or loop. Adding or removing a
        ' slot means adding or removing a whole block here, with its offset equal to its position.
        i = _selectedLeft(CInt(val + 10))
        If i = True Then
            BSlot10.BorderStyle = BorderStyle.FixedSingle
            BSlot10.BackColor = Color.LightBlue
        Else
            BSlot10.BorderStyle = BorderStyle.None
            BSlot10.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 11))
        If i = True Then
            BSlot11.BorderStyle = BorderStyle.FixedSingle
            BSlot11.BackColor = Color.LightBlue
        Else
            BSlot11.BorderStyle = BorderStyle.None
            BSlot11.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 12))
        If i = True Then
            BSlot12.BorderStyle = BorderStyle.FixedSingle
            BSlot12.BackColor = Color.LightBlue
        Else
            BSlot12.BorderStyle = BorderStyle.None
            BSlot12.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 13))
        If i = True Then
            BSlot13.BorderStyle = BorderStyle.FixedSingle
            BSlot13.BackColor = Color.LightBlue
        Else
            BSlot13.BorderStyle = BorderStyle.None
            BSlot13.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 14))
        If i = True Then
            BSlot14.BorderStyle = BorderStyle.FixedSingle
            BSlot14.BackColor = Color.LightBlue
        Else
            BSlot14.BorderStyle = BorderStyle.None
            BSlot14.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 15))
        If i = True Then
            BSlot15.BorderStyle = BorderStyle.FixedSingle
            BSlot15.BackColor = Color.LightBlue
        Else
            BSlot15.BorderStyle = BorderStyle.None
            BSlot15.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 16))
        If i = True Then
            BSlot16.BorderStyle = BorderStyle.FixedSingle
            BSlot16.BackColor = Color.LightBlue
        Else
            BSlot16.BorderStyle = BorderStyle.None
            BSlot16.BackColor = Color.White
        End If
        ' PictureBox2_Click sets the scroll maximum to the row count minus 16. At that maximum,
        ' slot 16 reads the last row, and slots 17 to 25 read the nine indexes after it.
        i = _selectedLeft(CInt(val + 17))
        If i = True Then
            BSlot17.BorderStyle = BorderStyle.FixedSingle
            BSlot17.BackColor = Color.LightBlue
        Else
            BSlot17.BorderStyle = BorderStyle.None
            BSlot17.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 18))
        If i = True Then
            BSlot18.BorderStyle = BorderStyle.FixedSingle
            BSlot18.BackColor = Color.LightBlue
        Else
            BSlot18.BorderStyle = BorderStyle.None
            BSlot18.BackColor = Color.White
        End If
        ' Worked example: with 32 rows the scroll maximum is 16. At the bottom of the scroll this
        ' block reads index 35, while the last row, 32, sits under BSlot16.
        i = _selectedLeft(CInt(val + 19))
        If i = True Then
            BSlot19.BorderStyle = BorderStyle.FixedSingle
            BSlot19.BackColor = Color.LightBlue
        Else
            BSlot19.BorderStyle = BorderStyle.None
            BSlot19.BackColor = Color.White
        End If
        ' This routine only reads the two arrays. It never writes them and never changes a label's
        ' text, so it can run after a toggle, a scroll or a reset without altering the stored
        ' selection.
        i = _selectedLeft(CInt(val + 20))
        If i = True Then
            BSlot20.BorderStyle = BorderStyle.FixedSingle
            BSlot20.BackColor = Color.LightBlue
        Else
            BSlot20.BorderStyle = BorderStyle.None
            BSlot20.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 21))
        If i = True Then
            BSlot21.BorderStyle = BorderStyle.FixedSingle
            BSlot21.BackColor = Color.LightBlue
        Else
            BSlot21.BorderStyle = BorderStyle.None
            BSlot21.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 22))
        If i = True Then
            BSlot22.BorderStyle = BorderStyle.FixedSingle
            BSlot22.BackColor = Color.LightBlue
        Else
            BSlot22.BorderStyle = BorderStyle.None
            BSlot22.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 23))
        If i = True Then
            BSlot23.BorderStyle = BorderStyle.FixedSingle
            BSlot23.BackColor = Color.LightBlue
        Else
            BSlot23.BorderStyle = BorderStyle.None
            BSlot23.BackColor = Color.White
        End If
        i = _selectedLeft(CInt(val + 24))
        If i = True Then
            BSlot24.BorderStyle = BorderStyle.FixedSingle
            BSlot24.BackColor = Color.LightBlue
        Else
            BSlot24.BorderStyle = BorderStyle.None
            BSlot24.BackColor = Color.White
        End If
        ' The last left slot reads the highest index, val + 25. This is the one that sets the
        ' minimum array length.
        i = _selectedLeft(CInt(val + 25))
        If i = True Then
            BSlot25.BorderStyle = BorderStyle.FixedSingle
            BSlot25.BackColor = Color.LightBlue
        Else
            BSlot25.BorderStyle = BorderStyle.None
            BSlot25.BackColor = Color.White
        End If
        ' The right column uses the same val + k offsets as the left one. Slot k on both sides
        ' therefore always refers to the same entry number, just in different arrays.
        i = _selectedRight(CInt(val + 1))
        ' The right column is painted only from _selectedRight. A flag set in _selectedLeft for
        ' the same entry has no effect on InfoLabel1, so the two sides are highlighted
        ' independently.
        If i = True Then
            InfoLabel1.BorderStyle = BorderStyle.FixedSingle
            InfoLabel1.BackColor = Color.LightBlue
        Else
            InfoLabel1.BorderStyle = BorderStyle.None
            InfoLabel1.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 2))
        If i = True Then
            InfoLabel2.BorderStyle = BorderStyle.FixedSingle
            InfoLabel2.BackColor = Color.LightBlue
        Else
            InfoLabel2.BorderStyle = BorderStyle.None
            InfoLabel2.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 3))
        If i = True Then
            InfoLabel3.BorderStyle = BorderStyle.FixedSingle
            InfoLabel3.BackColor = Color.LightBlue
        Else
            InfoLabel3.BorderStyle = BorderStyle.None
            InfoLabel3.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 4))
        If i = True Then
            InfoLabel4.BorderStyle = BorderStyle.FixedSingle
            InfoLabel4.BackColor = Color.LightBlue
        Else
            InfoLabel4.BorderStyle = BorderStyle.None
            InfoLabel4.BackColor = Color.White
        End If
        ' Worked example: with val = 0, InfoLabel5 shows entry 5. After a scroll to val = 7, the
        ' same label shows entry 12 and takes its colour from _selectedRight(12).
        i = _selectedRight(CInt(val + 5))
        If i = True Then
            InfoLabel5.BorderStyle = BorderStyle.FixedSingle
            InfoLabel5.BackColor = Color.LightBlue
        Else
            InfoLabel5.BorderStyle = BorderStyle.None
            InfoLabel5.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 6))
        If i = True Then
            InfoLabel6.BorderStyle = BorderStyle.FixedSingle
            InfoLabel6.BackColor = Color.LightBlue
        Else
            InfoLabel6.BorderStyle = BorderStyle.None
            InfoLabel6.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 7))
        If i = True Then
            InfoLabel7.BorderStyle = BorderStyle.FixedSingle
            InfoLabel7.BackColor = Color.LightBlue
        Else
            InfoLabel7.BorderStyle = BorderStyle.None
            InfoLabel7.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 8))
        If i = True Then
            InfoLabel8.BorderStyle = BorderStyle.FixedSingle
            InfoLabel8.BackColor = Color.LightBlue
        Else
            InfoLabel8.BorderStyle = BorderStyle.None
            InfoLabel8.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 9))
        If i = True Then
            InfoLabel9.BorderStyle = BorderStyle.FixedSingle
            InfoLabel9.BackColor = Color.LightBlue
        Else
            InfoLabel9.BorderStyle = BorderStyle.None
            InfoLabel9.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 10))
        If i = True Then
            InfoLabel10.BorderStyle = BorderStyle.FixedSingle
            InfoLabel10.BackColor = Color.LightBlue
        Else
            InfoLabel10.BorderStyle = BorderStyle.None
            InfoLabel10.BackColor = Color.White
        End If
        ' Each right-hand block has the same shape as its left-hand partner at the same offset.
        ' Only the array and the label differ, so a change to the highlight rule has to be made in
        ' both places.
        i = _selectedRight(CInt(val + 11))
        If i = True Then
            InfoLabel11.BorderStyle = BorderStyle.FixedSingle
            InfoLabel11.BackColor = Color.LightBlue
        Else
            InfoLabel11.BorderStyle = BorderStyle.None
            InfoLabel11.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 12))
        If i = True Then
            InfoLabel12.BorderStyle = BorderStyle.FixedSingle
            InfoLabel12.BackColor = Color.LightBlue
        Else
            InfoLabel12.BorderStyle = BorderStyle.None
            InfoLabel12.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 13))
        If i = True Then
            InfoLabel13.BorderStyle = BorderStyle.FixedSingle
            InfoLabel13.BackColor = Color.LightBlue
        Else
            InfoLabel13.BorderStyle = BorderStyle.None
            InfoLabel13.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 14))
        If i = True Then
            InfoLabel14.BorderStyle = BorderStyle.FixedSingle
            InfoLabel14.BackColor = Color.LightBlue
        Else
            InfoLabel14.BorderStyle = BorderStyle.None
            InfoLabel14.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 15))
        If i = True Then
            InfoLabel15.BorderStyle = BorderStyle.FixedSingle
            InfoLabel15.BackColor = Color.LightBlue
        Else
            InfoLabel15.BorderStyle = BorderStyle.None
            InfoLabel15.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 16))
        If i = True Then
            InfoLabel16.BorderStyle = BorderStyle.FixedSingle
            InfoLabel16.BackColor = Color.LightBlue
        Else
            InfoLabel16.BorderStyle = BorderStyle.None
            InfoLabel16.BackColor = Color.White
        End If
        ' InfoLabel17 is the first right-hand label that, at the scroll maximum, reads past the
        ' last row, just like BSlot17 on the left.
        i = _selectedRight(CInt(val + 17))
        If i = True Then
            InfoLabel17.BorderStyle = BorderStyle.FixedSingle
            InfoLabel17.BackColor = Color.LightBlue
        Else
            InfoLabel17.BorderStyle = BorderStyle.None
            InfoLabel17.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 18))
        If i = True Then
            InfoLabel18.BorderStyle = BorderStyle.FixedSingle
            InfoLabel18.BackColor = Color.LightBlue
        Else
            InfoLabel18.BorderStyle = BorderStyle.None
            InfoLabel18.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 19))
        If i = True Then
            InfoLabel19.BorderStyle = BorderStyle.FixedSingle
            InfoLabel19.BackColor = Color.LightBlue
        Else
            InfoLabel19.BorderStyle = BorderStyle.None
            InfoLabel19.BackColor = Color.White
        End If
        ' Slot 20 on the right is ExtraLabel20, not an InfoLabel. It still reads val + 20, so it
        ' continues straight on from InfoLabel19 at val + 19.
        i = _selectedRight(CInt(val + 20))
        If i = True Then
            ExtraLabel20.BorderStyle = BorderStyle.FixedSingle
            ExtraLabel20.BackColor = Color.LightBlue
        Else
            ExtraLabel20.BorderStyle = BorderStyle.None
            ExtraLabel20.BackColor = Color.White
        End If
        ' ExtraLabel21 reads val + 21. Across the ExtraLabel run, the number in each label's name
        ' still matches its offset.
        i = _selectedRight(CInt(val + 21))
        If i = True Then
            ExtraLabel21.BorderStyle = BorderStyle.FixedSingle
            ExtraLabel21.BackColor = Color.LightBlue
        Else
            ExtraLabel21.BorderStyle = BorderStyle.None
            ExtraLabel21.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 22))
        If i = True Then
            ExtraLabel22.BorderStyle = BorderStyle.FixedSingle
            ExtraLabel22.BackColor = Color.LightBlue
        Else
            ExtraLabel22.BorderStyle = BorderStyle.None
            ExtraLabel22.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 23))
        If i = True Then
            ExtraLabel23.BorderStyle = BorderStyle.FixedSingle
            ExtraLabel23.BackColor = Color.LightBlue
        Else
            ExtraLabel23.BorderStyle = BorderStyle.None
            ExtraLabel23.BackColor = Color.White
        End If
        i = _selectedRight(CInt(val + 24))
        If i = True Then
            ExtraLabel24.BorderStyle = BorderStyle.FixedSingle
            ExtraLabel24.BackColor = Color.LightBlue
        Else
            ExtraLabel24.BorderStyle = BorderStyle.None
            ExtraLabel24.BackColor = Color.White
        End If
        ' Both columns are read up to the same highest offset. For any given val, _selectedRight
        ' therefore needs to be at least as long as _selectedLeft.
        i = _selectedRight(CInt(val + 25))
        If i = True Then
            ExtraLabel25.BorderStyle = BorderStyle.FixedSingle
            ExtraLabel25.BackColor = Color.LightBlue
        Else
            ExtraLabel25.BorderStyle = BorderStyle.None
            ExtraLabel25.BackColor = Color.White
        End If
    End Sub
    ''' <summary>
    ''' Each left-column label passes its fixed on-screen position (1–25) together with "b" to
    ''' ToggleCellSelection. That position does not change with val. The "b" code goes with the
    ''' BSlot labels, which befekete paints from _selectedLeft, so the code and the array have to
    ''' stay paired the same way in ToggleCellSelection.
    ''' </summary>
    Private Sub B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot2.Click
        ' The handler records only the fixed position. The entry under BSlot2 is val + 2, the
        ' index befekete reads for this label, so with val = 10 the click is on entry 12.
        ToggleCellSelection(2, "b")
    End Sub
    ''' <summary>
    ''' The handlers differ only in the number they pass. Keeping that number equal to the k in
    ''' befekete's val + k for the same label keeps each click and its highlight tied to the same
    ''' slot.
    ''' </summary>
    Private Sub B3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot3.Click
        ToggleCellSelection(3, "b")
    End Sub
    Private Sub B4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot4.Click
        ToggleCellSelection(4, "b")
    End Sub
    Private Sub B5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot5.Click
        ToggleCellSelection(5, "b")
    End Sub
    Private Sub B6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot6.Click
        ToggleCellSelection(6, "b")
    End Sub
    ''' <summary>
    ''' Each handler is bound to one label's Click event by its Handles clause. If a label is
    ''' renamed in the designer, the name in the clause must change too, or the code does not
    ''' compile.
    ''' </summary>
    Private Sub B7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot7.Click
        ToggleCellSelection(7, "b")
    End Sub
    Private Sub B8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot8.Click
        ToggleCellSelection(8, "b")
    End Sub
    Private Sub B9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot9.Click
        ToggleCellSelection(9, "b")
    End Sub
    Private Sub B10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot10.Click
        ToggleCellSelection(10, "b")
    End Sub
    ''' <summary>
    ''' Neither sender nor e is read. Which label was clicked is known only from which handler ran,
    ''' so every label needs its own handler with its own fixed number.
    ''' </summary>
    Private Sub B11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot11.Click
        ToggleCellSelection(11, "b")
    End Sub
    Private Sub B12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot12.Click
        ToggleCellSelection(12, "b")
    End Sub
    Private Sub B13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot13.Click
        ToggleCellSelection(13, "b")
    End Sub
    Private Sub B14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot14.Click
        ToggleCellSelection(14, "b")
    End Sub
    Private Sub B15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot15.Click
        ToggleCellSelection(15, "b")
    End Sub
    Private Sub B16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot16.Click
        ToggleCellSelection(16, "b")
    End Sub
    ''' <summary>
    ''' Worked example: with val = 3, BSlot17 sits over entry 20, the index befekete reads for this
    ''' label.
    ''' </summary>
    Private Sub B17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot17.Click
        ToggleCellSelection(17, "b")
    End Sub
    Private Sub B18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot18.Click
        ToggleCellSelection(18, "b")
    End Sub
    Private Sub B19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot19.Click
        ToggleCellSelection(19, "b")
    End Sub
    Private Sub B20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot20.Click
        ToggleCellSelection(20, "b")
    End Sub
    ''' <summary>
    ''' A handler that passed a wrong number would still compile. The only check that the number
    ''' matches the label is reading it against the label name in the Handles clause.
    ''' </summary>
    Private Sub B21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot21.Click
        ToggleCellSelection(21, "b")
    End Sub
    Private Sub B22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot22.Click
        ToggleCellSelection(22, "b")
    End Sub
    Private Sub B23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot23.Click
        ToggleCellSelection(23, "b")
    End Sub
    Private Sub B24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot24.Click
        ToggleCellSelection(24, "b")
    End Sub
    ''' <summary>
    ''' BSlot25 passes the highest position. At the scroll maximum the entry beneath it lies nine
    ''' past the last row, for example entry 49 with 40 rows and val = 24.
    ''' </summary>
    Private Sub B25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot25.Click
        ToggleCellSelection(25, "b")
    End Sub
    ''' <summary>
    ''' Each right-column label passes its on-screen position together with "j". The number follows
    ''' the slot, not the label's name prefix: InfoLabel1–19 pass 1–19 and ExtraLabel20–25 pass
    ''' 20–25. The "j" code goes with the labels befekete paints from _selectedRight.
    ''' </summary>
    Private Sub J1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel1.Click
        ' Both columns use the same positions, 1 to 25. Only the letter that goes with the number
        ' tells the left column's clicks apart from the right column's.
        ToggleCellSelection(1, "j")
    End Sub
    Private Sub J2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel2.Click
        ToggleCellSelection(2, "j")
    End Sub
    Private Sub J3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel3.Click
        ToggleCellSelection(3, "j")
    End Sub
    Private Sub J4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel4.Click
        ToggleCellSelection(4, "j")
    End Sub
    Private Sub J5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel5.Click
        ToggleCellSelection(5, "j")
    End Sub
    Private Sub J6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel6.Click
        ' Worked example: with val = 0, InfoLabel6 covers entry 6. After the reset in
        ' PictureBox2_Click, which puts val back to 0, that is the entry it covers again.
        ToggleCellSelection(6, "j")
    End Sub
    Private Sub J7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel7.Click
        ToggleCellSelection(7, "j")
    End Sub
    Private Sub J8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel8.Click
        ToggleCellSelection(8, "j")
    End Sub
    Private Sub J9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel9.Click
        ToggleCellSelection(9, "j")
    End Sub
    Private Sub J10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel10.Click
        ToggleCellSelection(10, "j")
    End Sub
    Private Sub J11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel11.Click
        ToggleCellSelection(11, "j")
    End Sub
    Private Sub J12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel12.Click
        ToggleCellSelection(12, "j")
    End Sub
    Private Sub J13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel13.Click
        ToggleCellSelection(13, "j")
    End Sub
    Private Sub J14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel14.Click
        ' Clicking a right-hand label leaves the left-hand label at the same position alone. Only
        ' the "j" code is passed, and befekete paints the two columns from separate arrays.
        ToggleCellSelection(14, "j")
    End Sub
    Private Sub J15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel15.Click
        ToggleCellSelection(15, "j")
    End Sub
    Private Sub J16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel16.Click
        ToggleCellSelection(16, "j")
    End Sub
    Private Sub J17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel17.Click
        ToggleCellSelection(17, "j")
    End Sub
    Private Sub J18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel18.Click
        ToggleCellSelection(18, "j")
    End Sub
    Private Sub J19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoLabel19.Click
        ' Worked example: with val = 5, the entry under InfoLabel19 is 24, the same index befekete
        ' reads for this label.
        ToggleCellSelection(19, "j")
    End Sub
    ''' <summary>
    ''' The first ExtraLabel handler. It passes 20 so the right column continues without a gap after
    ''' InfoLabel19.
    ''' </summary>
    Private Sub J20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraLabel20.Click
        ToggleCellSelection(20, "j")
    End Sub
    Private Sub J21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraLabel21.Click
        ToggleCellSelection(21, "j")
    End Sub
    Private Sub J22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraLabel22.Click
        ToggleCellSelection(22, "j")
    End Sub
    ''' <summary>
    ''' ExtraLabel23 passes 23, the same position as BSlot23 on the left. The two labels therefore
    ''' sit over the same entry number for any val.
    ''' </summary>
    Private Sub J23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraLabel23.Click
        ToggleCellSelection(23, "j")
    End Sub
    Private Sub J24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraLabel24.Click
        ToggleCellSelection(24, "j")
    End Sub
    Private Sub J25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtraLabel25.Click
        ' ExtraLabel25 mirrors BSlot25. Both positions reach val + 25, the highest index befekete
        ' reads in either array.
        ToggleCellSelection(25, "j")
    End Sub
    ''' <summary>
    ''' Deletes the selected files only after the user answers Yes. Any other answer returns without
    ''' calling torlikijelolt, and this handler leaves the selection arrays and the highlight
    ''' unchanged.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' MsgBox blocks until a button is chosen. MsgBoxStyle.YesNo offers only Yes and No, and
        ' the test passes only for Yes.
        If MsgBox("Biztosan törölni kívánja a kijelölt fájlokat?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' torlikijelolt is called directly inside this click handler on the UI thread, not
            ' through CompareWorker or CopyWorker as the comparison and copy are.
            torlikijelolt()
        End If
    End Sub
End Class
