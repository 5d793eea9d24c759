' Tracks which list entries are selected on two sides of the form, toggling one entry per click
' or, while Shift is held on a button, a range measured from the previous click.
' ToggleCellSelection first checks that the clicked label has text. It then flips flags in
' _selectedLeft or _selectedRight at index val + slot, records that index in hollenyom as the
' anchor for the next range, and calls befekete. The KeyDown and KeyUp handlers share the lenyom
' flag, which decides whether a click is a single toggle or a range toggle.
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles a click on cell slot (1 to 25) of list side. Side "b" reads the BSlot labels and
    ''' updates _selectedLeft; side "j" reads the InfoLabel/ExtraLabel cells and updates
    ''' _selectedRight. Any other side value changes nothing.
    ''' </summary>
    Private Sub ToggleCellSelection(ByVal slot, ByVal side)
        ' hasText stays False for an empty label or for a slot outside 1 to 25, and in that case
        ' nothing further happens.
        Dim hasText As Boolean = False
        Select Case side
            Case "b"
                Select Case slot
                    Case 1
                        If BSlot1.Text <> "" Then hasText = True
                    Case 2
                        If BSlot2.Text <> "" Then hasText = True
                    Case 3
                        If BSlot3.Text <> "" Then hasText = True
                    Case 4
                        If BSlot4.Text <> "" Then hasText = True

                    Case 5
                        If BSlot5.Text <> "" Then hasText = True
                    Case 6
                        If BSlot6.Text <> "" Then hasText = True
                    Case 7
                        If BSlot7.Text <> "" Then hasText = True

                    Case 8
                        If BSlot8.Text <> "" Then hasText = True
                    Case 9
                        If BSlot9.Text <> "" Then hasText = True
                    Case 10
                        If BSlot10.Text <> "" Then hasText = True

                    Case 11
                        If BSlot11.Text <> "" Then hasText = True
                    Case 12
                        If BSlot12.Text <> "" Then hasText = True
                    Case 13
                        If BSlot13.Text <> "" Then hasText = True
                    Case 14
                        If BSlot14.Text <> "" Then hasText = True
                    Case 15
                        If BSlot15.Text <> "" Then hasText = True
                    Case 16
                        If BSlot16.Text <> "" Then hasText = True
                    Case 17
                        If BSlot17.Text <> "" Then hasText = True
                    Case 18
                        If BSlot18.Text <> "" Then hasText = True
                    Case 19
                        If BSlot19.Text <> "" Then hasText = True
                    Case 20
                        If BSlot20.Text <> "" Then hasText = True
                    Case 21
                        If BSlot21.Text <> "" Then hasText = True
                    Case 22
                        If BSlot22.Text <> "" Then hasText = True
                    Case 23
                        If BSlot23.Text <> "" Then hasText = True
                    Case 24
                        If BSlot24.Text <> "" Then hasText = True
                    Case 25
                        If BSlot25.Text <> "" Then hasText = True

                End Select
        End Select
        ' A second Select on side follows the first rather than being merged with it; side holds
        ' one value, so only one of the two lookups can set hasText.
        Select Case side
            Case "j"
                Select Case slot
                    Case 1
                        If InfoLabel1.Text <> "" Then hasText = True
                    Case 2
                        If InfoLabel2.Text <> "" Then hasText = True
                    Case 3
                        If InfoLabel3.Text <> "" Then hasText = True
                    Case 4
                        If InfoLabel4.Text <> "" Then hasText = True
                    Case 5
                        If InfoLabel5.Text <> "" Then hasText = True
                    Case 6
                        If InfoLabel6.Text <> "" Then hasText = True
                    Case 7
                        If InfoLabel7.Text <> "" Then hasText = True
                    Case 8
                        If InfoLabel8.Text <> "" Then hasText = True
                    Case 9
                        If InfoLabel9.Text <> "" Then hasText = True
                    Case 10
                        If InfoLabel10.Text <> "" Then hasText = True
                    Case 11
                        If InfoLabel11.Text <> "" Then hasText = True
                    Case 12
                        If InfoLabel12.Text <> "" Then hasText = True
                    Case 13
                        If InfoLabel13.Text <> "" Then hasText = True
                    Case 14
                        If InfoLabel14.Text <> "" Then hasText = True
                    Case 15
                        If InfoLabel15.Text <> "" Then hasText = True
                    Case 16
                        If InfoLabel16.Text <> "" Then hasText = True
                    Case 17
                        If InfoLabel17.Text <> "" Then hasText = True
                    Case 18
                        If InfoLabel18.Text <> "" Then hasText = True
                    Case 19
                        If InfoLabel19.Text <> "" Then hasText = True
                    Case 20
                        ' Slots 20 to 25 on side "j" read the ExtraLabel cells instead of
                        ' InfoLabel, so renaming or moving those controls must keep this mapping.
                        If ExtraLabel20.Text <> "" Then hasText = True
                    Case 21
                        If ExtraLabel21.Text <> "" Then hasText = True
                    Case 22
                        If ExtraLabel22.Text <> "" Then hasText = True
                    Case 23
                        If ExtraLabel23.Text <> "" Then hasText = True
                    Case 24
                        If ExtraLabel24.Text <> "" Then hasText = True
                    Case 25
                        If ExtraLabel25.Text <> "" Then hasText = True

                End Select

                End Select
        ' Toggling happens only after the label check, so an empty cell leaves the selection, the
        ' anchor and the display untouched.
        If hasText = True Then
            Select Case side
                Case "b"
                    ' Without Shift, only the clicked entry flips, and val + slot maps the visible
                    ' slot to the entry index: with val 10 and slot 3, entry 13 flips.
                    If lenyom = False Then
                        If _selectedLeft(val + slot) Then _selectedLeft(val + slot) = False Else _selectedLeft(val + slot) = True
                    Else
                        ' With Shift held but no earlier click (hollenyom is 0), nothing toggles,
                        ' but the anchor is still set below, so the next Shift-click makes a
                        ' range.
                        If hollenyom > 0 Then
                            holfelenged = val + slot
                            ' The range leaves out the anchor, which the previous click already
                            ' toggled, and includes the clicked entry. With anchor 10, a click at
                            ' 13 toggles 11 to 13. With anchor 16, a click at 13 toggles 13 to 15.
                            If hollenyom < holfelenged Then
                                For j As Integer = hollenyom + 1 To holfelenged

                                    ' A selected entry is always cleared, but an unselected one is
                                    ' set only when column 1 of ListEntries holds text at that
                                    ' index, so empty rows inside the range stay unselected.
                                    If _selectedLeft(j) Then _selectedLeft(j) = False Else If ListEntries(1, j) <> "" Then _selectedLeft(j) = True

                                Next
                            Else
                                For j As Integer = holfelenged To hollenyom - 1
                                    If _selectedLeft(j) Then _selectedLeft(j) = False Else If ListEntries(1, j) <> "" Then _selectedLeft(j) = True
                                Next
                            End If
                        End If
                    End If
                    ' The clicked index becomes the anchor for the next Shift-click whether or not
                    ' anything toggled, and befekete runs after every accepted click on this side.
                    hollenyom = val + slot
                    befekete()

                ' Side "j" follows the same steps as side "b", but it toggles _selectedRight and
                ' checks column 3 of ListEntries before setting an entry in a range.
                Case "j"
                    If lenyom = False Then
                        If _selectedRight(val + slot) Then _selectedRight(val + slot) = False Else _selectedRight(val + slot) = True
                    Else
                        If hollenyom > 0 Then
                            holfelenged = val + slot
                            If hollenyom < holfelenged Then
                                For j As Integer = hollenyom + 1 To holfelenged

                                    If _selectedRight(j) Then _selectedRight(j) = False Else If ListEntries(3, j) <> "" Then _selectedRight(j) = True

                                Next
                            Else
                                For j As Integer = holfelenged To hollenyom - 1
                                    If _selectedRight(j) Then _selectedRight(j) = False Else If ListEntries(3, j) <> "" Then _selectedRight(j) = True
                                Next
                            End If
                        End If
                    End If
                    ' Both sides share the single anchor hollenyom, so a Shift-click on side "j"
                    ' right after a click on side "b" ranges from the index clicked on side "b".
                    hollenyom = val + slot
                    befekete()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each Button KeyDown handler sets lenyom only for the Shift key, so a cell click while Shift
    ''' is down on one of these buttons becomes a range toggle.
    ''' </summary>
    Private Sub Button1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        If e.KeyCode = Keys.ShiftKey Then lenyom = True
    End Sub
    Private Sub Button1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyUp
        If e.KeyCode = Keys.ShiftKey Then lenyom = False
    End Sub
    Private Sub Button5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button5.KeyDown
        If e.KeyCode = Keys.ShiftKey Then lenyom = True
    End Sub
    Private Sub Button2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button2.KeyDown
        If e.KeyCode = Keys.ShiftKey Then lenyom = True
    End Sub
    Private Sub Button6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button6.KeyDown
        If e.KeyCode = Keys.ShiftKey Then lenyom = True
    End Sub
    Private Sub Button3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyDown
        If e.KeyCode = Keys.ShiftKey Then lenyom = True
    End Sub
    ''' <summary>
    ''' KeyUp handlers exist for the same five buttons that have KeyDown handlers, so lenyom is
    ''' reset on whichever of them receives the Shift release.
    ''' </summary>
    Private Sub Button5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button5.KeyUp
        If e.KeyCode = Keys.ShiftKey Then lenyom = False
    End Sub
    Private Sub Button2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button2.KeyUp
        If e.KeyCode = Keys.ShiftKey Then lenyom = False
    End Sub
    Private Sub Button6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button6.KeyUp
        If e.KeyCode = Keys.ShiftKey Then lenyom = False
    End Sub
    Private Sub Button3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyUp
        If e.KeyCode = Keys.ShiftKey Then lenyom = False
    End Sub
    ''' <summary>
    ''' The form-level KeyUp clears lenyom as well, so a Shift release that reaches the form rather
    ''' than a button still ends range mode.
    ''' </summary>
    Private Sub Form9_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ShiftKey Then lenyom = False
    End Sub
End Class
