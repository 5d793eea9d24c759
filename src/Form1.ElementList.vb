Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a page of PathItems in 11 slots. Slot k shows entry ItemScrollBar.Value + k with its
    ''' tick from pich. An empty string hides the slot and both of its links. PathItems and pich
    ''' must have an entry at Value + 11 for every value the bar can reach, or the read goes out of
    ''' range.
    ''' </summary>
    Public Sub irog2()
        ' Kept False while the boxes are filled, so setting Checked below does not reach chcang2
        ' and write each value back into pich or recompute the buttons once per slot.
        csekolhate = False
        ' Each of the 11 slots is tested on its own, so a filled entry after an empty one still
        ' shows. The Visual Basic = operator treats a Nothing string as equal to "", so an entry
        ' that was never assigned also hides its slot. Example: with ItemScrollBar.Value at 4,
        ' this slot reads PathItems(5) and pich(5).
        If Not PathItems(ItemScrollBar.Value + 1) = "" Then
            FirstCheckBox.Visible = True
            FirstCheckBox.Text = PathItems(ItemScrollBar.Value + 1)
            FdLinkLabel1.Visible = True
            ELinkLabel1.Visible = True
            ' Setting Checked raises CheckedChanged when the value differs, and that event reaches
            ' chcang2. With csekolhate False, chcang2 returns at once, so pich is only read here
            ' and never written.
            FirstCheckBox.Checked = pich(ItemScrollBar.Value + 1)
        Else
            ' An empty entry hides the box and both links, so the FD and E links of a slot can be
            ' clicked only beside a visible entry.
            FirstCheckBox.Visible = False
            FdLinkLabel1.Visible = False
            ELinkLabel1.Visible = False
        End If
        If Not PathItems(ItemScrollBar.Value + 2) = "" Then
            SecondCheckBox.Visible = True
            SecondCheckBox.Text = PathItems(ItemScrollBar.Value + 2)
            ' From slot 2 on, Checked is set before the links are shown. With the flag off, this
            ' order has no effect on pich.
            SecondCheckBox.Checked = pich(ItemScrollBar.Value + 2)
            FdLinkLabel2.Visible = True
            ELinkLabel2.Visible = True
        Else
            SecondCheckBox.Visible = False
            FdLinkLabel2.Visible = False
            ELinkLabel2.Visible = False
        End If
        If Not PathItems(ItemScrollBar.Value + 3) = "" Then
            ThirdCheckBox.Visible = True
            ThirdCheckBox.Text = PathItems(ItemScrollBar.Value + 3)
            ThirdCheckBox.Checked = pich(ItemScrollBar.Value + 3)
            FdLinkLabel3.Visible = True
            ELinkLabel3.Visible = True
        Else
            ThirdCheckBox.Visible = False
            FdLinkLabel3.Visible = False
            ELinkLabel3.Visible = False
        End If
        If Not PathItems(ItemScrollBar.Value + 4) = "" Then
            FourthCheckBox.Visible = True
            FourthCheckBox.Text = PathItems(ItemScrollBar.Value + 4)
            FourthCheckBox.Checked = pich(ItemScrollBar.Value + 4)
            FdLinkLabel4.Visible = True
            ELinkLabel4.Visible = True
        Else
            FourthCheckBox.Visible = False
            FdLinkLabel4.Visible = False
            ELinkLabel4.Visible = False
        End If
        If Not PathItems(ItemScrollBar.Value + 5) = "" Then
            FifthCheckBox.Visible = True
            FifthCheckBox.Text = PathItems(ItemScrollBar.Value + 5)
            FifthCheckBox.Checked = pich(ItemScrollBar.Value + 5)
            FdLinkLabel5.Visible = True
            ELinkLabel5.Visible = True
        Else
            FifthCheckBox.Visible = False
            FdLinkLabel5.Visible = False
            ELinkLabel5.Visible = False
        End If
        ' Slots 6 to 11 use the PCheckBox controls, with the same test and index rule as slots 1
        ' to 5.
        If Not PathItems(ItemScrollBar.Value + 6) = "" Then
            PCheckBox6.Visible = True
            PCheckBox6.Text = PathItems(ItemScrollBar.Value + 6)
            PCheckBox6.Checked = pich(ItemScrollBar.Value + 6)
            FdLinkLabel6.Visible = True
            ELinkLabel6.Visible = True
        Else
            PCheckBox6.Visible = False
            FdLinkLabel6.Visible = False
            ELinkLabel6.Visible = False
        End If
        If Not PathItems(ItemScrollBar.Value + 7) = "" Then
            PCheckBox7.Visible = True
            PCheckBox7.Text = PathItems(ItemScrollBar.Value + 7)
            PCheckBox7.Checked = pich(ItemScrollBar.Value + 7)
            FdLinkLabel7.Visible = True
            ELinkLabel7.Visible = True
        Else
            PCheckBox7.Visible = False
            FdLinkLabel7.Visible = False
            ELinkLabel7.Visible = False
        End If
        If Not PathItems(ItemScrollBar.Value + 8) = "" Then
            PCheckBox8.Visible = True
            PCheckBox8.Text = PathItems(ItemScrollBar.Value + 8)
            PCheckBox8.Checked = pich(ItemScrollBar.Value + 8)
            FdLinkLabel8.Visible = True
            ELinkLabel8.Visible = True
        Else
            PCheckBox8.Visible = False
            FdLinkLabel8.Visible = False
            ELinkLabel8.Visible = False
        End If
        If Not PathItems(ItemScrollBar.Value + 9) = "" Then
            PCheckBox9.Visible = True
            PCheckBox9.Text = PathItems(ItemScrollBar.Value + 9)
            PCheckBox9.Checked = pich(ItemScrollBar.Value + 9)
            FdLinkLabel9.Visible = True
            ELinkLabel9.Visible = True
        Else
            PCheckBox9.Visible = False
            FdLinkLabel9.Visible = False
            ELinkLabel9.Visible = False
        End If
        If Not PathItems(ItemScrollBar.Value + 10) = "" Then
            PCheckBox10.Visible = True
            PCheckBox10.Text = PathItems(ItemScrollBar.Value + 10)
            PCheckBox10.Checked = pich(ItemScrollBar.Value + 10)
            FdLinkLabel10.Visible = True
            ELinkLabel10.Visible = True
        Else
            PCheckBox10.Visible = False
            FdLinkLabel10.Visible = False
            ELinkLabel10.Visible = False
        End If
        ' The highest index read is ItemScrollBar.Value + 11, which is the bound the summary
        ' requires the arrays to cover. Example: at Value 20 this reads PathItems(31) and
        ' pich(31).
        If Not PathItems(ItemScrollBar.Value + 11) = "" Then
            PCheckBox11.Visible = True
            PCheckBox11.Text = PathItems(ItemScrollBar.Value + 11)
            PCheckBox11.Checked = pich(ItemScrollBar.Value + 11)
            ' Slot 11 pairs its box with InfoLinkLabel in place of an FdLinkLabel. It is shown and
            ' hidden by the same rule as the other links.
            InfoLinkLabel.Visible = True
            ELinkLabel11.Visible = True
        Else
            PCheckBox11.Visible = False
            InfoLinkLabel.Visible = False
            ELinkLabel11.Visible = False
        End If

        ' Ticks made by the user are recorded again from here on. szamolgat2 runs only after every
        ' slot is filled.
        csekolhate = True
        ' szamolgat2 is called on every redraw, whether or not any slot was filled, and only after
        ' csekolhate is back on.
        szamolgat2()
    End Sub

    ''' <summary>
    ''' Same layout as irog2, but for elemek and elemekch, with 14 slots under SyncScrollBar1. Each
    ''' slot has one link, and that link deletes the entry.
    ''' </summary>
    Private Sub RefreshElementOptions()
        ' Keeps chcang from writing into elemekch while the boxes are being filled.
        csekolhate = False
        ' The index rule is the same as in irog2, over a 14-slot window. At SyncScrollBar1.Value 0
        ' the slots show elemek(1) to elemek(14), so index 0 is never displayed.
        If Not elemek(SyncScrollBar1.Value + 1) = "" Then
            C1.Visible = True
            C1.Text = elemek(SyncScrollBar1.Value + 1)
            ' The delete link appears together with its box, so DeleteElement can only be reached
            ' for a slot that holds text.
            DetailLinkLabel1.Visible = True

            ' The tick comes from elemekch at the same index as the text, so the two arrays must
            ' stay aligned. DeleteElement shifts both together for that reason.
            C1.Checked = elemekch(SyncScrollBar1.Value + 1)
        Else
            C1.Visible = False
            DetailLinkLabel1.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 2) = "" Then
            SyncCheckBox2.Visible = True
            SyncCheckBox2.Text = elemek(SyncScrollBar1.Value + 2)
            SyncCheckBox2.Checked = elemekch(SyncScrollBar1.Value + 2)
            DetailLinkLabel2.Visible = True
        Else
            SyncCheckBox2.Visible = False
            DetailLinkLabel2.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 3) = "" Then
            SyncCheckBox3.Visible = True
            SyncCheckBox3.Text = elemek(SyncScrollBar1.Value + 3)
            SyncCheckBox3.Checked = elemekch(SyncScrollBar1.Value + 3)
            DetailLinkLabel3.Visible = True
        Else
            SyncCheckBox3.Visible = False
            DetailLinkLabel3.Visible = False
        End If
        ' Slots 4 and 5 use controls named C4 and C5, while their neighbours are SyncCheckBox
        ' controls. The handlers below map each name to its slot number.
        If Not elemek(SyncScrollBar1.Value + 4) = "" Then
            C4.Visible = True
            C4.Text = elemek(SyncScrollBar1.Value + 4)
            C4.Checked = elemekch(SyncScrollBar1.Value + 4)
            DetailLinkLabel4.Visible = True
        Else
            C4.Visible = False
            DetailLinkLabel4.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 5) = "" Then
            C5.Visible = True
            C5.Text = elemek(SyncScrollBar1.Value + 5)
            C5.Checked = elemekch(SyncScrollBar1.Value + 5)
            DetailLinkLabel5.Visible = True
        Else
            C5.Visible = False
            DetailLinkLabel5.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 6) = "" Then
            SyncCheckBox6.Visible = True
            SyncCheckBox6.Text = elemek(SyncScrollBar1.Value + 6)
            SyncCheckBox6.Checked = elemekch(SyncScrollBar1.Value + 6)
            DetailLinkLabel6.Visible = True
        Else
            SyncCheckBox6.Visible = False
            DetailLinkLabel6.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 7) = "" Then
            SyncCheckBox7.Visible = True
            SyncCheckBox7.Text = elemek(SyncScrollBar1.Value + 7)
            SyncCheckBox7.Checked = elemekch(SyncScrollBar1.Value + 7)
            DetailLinkLabel7.Visible = True
        Else
            SyncCheckBox7.Visible = False
            DetailLinkLabel7.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 8) = "" Then
            SyncCheckBox8.Visible = True
            SyncCheckBox8.Text = elemek(SyncScrollBar1.Value + 8)
            SyncCheckBox8.Checked = elemekch(SyncScrollBar1.Value + 8)
            DetailLinkLabel8.Visible = True
        Else
            SyncCheckBox8.Visible = False
            DetailLinkLabel8.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 9) = "" Then
            SyncCheckBox9.Visible = True
            SyncCheckBox9.Text = elemek(SyncScrollBar1.Value + 9)
            SyncCheckBox9.Checked = elemekch(SyncScrollBar1.Value + 9)
            DetailLinkLabel9.Visible = True
        Else
            SyncCheckBox9.Visible = False
            DetailLinkLabel9.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 10) = "" Then
            SyncCheckBox10.Visible = True
            SyncCheckBox10.Text = elemek(SyncScrollBar1.Value + 10)
            SyncCheckBox10.Checked = elemekch(SyncScrollBar1.Value + 10)
            DetailLinkLabel10.Visible = True
        Else
            SyncCheckBox10.Visible = False
            DetailLinkLabel10.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 11) = "" Then
            SyncCheckBox11.Visible = True
            SyncCheckBox11.Text = elemek(SyncScrollBar1.Value + 11)
            SyncCheckBox11.Checked = elemekch(SyncScrollBar1.Value + 11)
            DetailLinkLabel11.Visible = True
        Else
            SyncCheckBox11.Visible = False
            DetailLinkLabel11.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 12) = "" Then
            SyncCheckBox12.Visible = True
            SyncCheckBox12.Text = elemek(SyncScrollBar1.Value + 12)
            SyncCheckBox12.Checked = elemekch(SyncScrollBar1.Value + 12)
            DetailLinkLabel12.Visible = True
        Else
            SyncCheckBox12.Visible = False
            DetailLinkLabel12.Visible = False
        End If
        If Not elemek(SyncScrollBar1.Value + 13) = "" Then
            SyncCheckBox13.Visible = True
            SyncCheckBox13.Text = elemek(SyncScrollBar1.Value + 13)
            SyncCheckBox13.Checked = elemekch(SyncScrollBar1.Value + 13)
            DetailLinkLabel13.Visible = True
        Else
            SyncCheckBox13.Visible = False
            DetailLinkLabel13.Visible = False
        End If
        ' The highest index read is SyncScrollBar1.Value + 14, so elemek and elemekch need entries
        ' up to that index for every value the bar can reach.
        If Not elemek(SyncScrollBar1.Value + 14) = "" Then
            SyncCheckBox14.Visible = True
            SyncCheckBox14.Text = elemek(SyncScrollBar1.Value + 14)
            SyncCheckBox14.Checked = elemekch(SyncScrollBar1.Value + 14)
            DetailLinkLabel14.Visible = True
        Else
            SyncCheckBox14.Visible = False
            DetailLinkLabel14.Visible = False
        End If

        ' Re-enabled only after all 14 slots are set, so no slot's tick is written back during the
        ' redraw.
        csekolhate = True
        ' szamolgat runs after every redraw, including the one that DeleteElement triggers.
        szamolgat()
    End Sub

    ''' <summary>
    ''' Passes the visible slot number, not an array index. DeleteElement adds SyncScrollBar1.Value
    ''' itself.
    ''' </summary>
    Private Sub D1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel1.LinkClicked
        DeleteElement(1)
    End Sub
    ''' <summary>
    ''' position has no declared type, so it is an Object and the sum below is late-bound. i is then
    ''' used as an array index, which converts the Double back to an integer index on each access.
    ''' </summary>
    Private Sub DeleteElement(ByVal position)

        ' Nothing is shifted unless the user answers Yes.
        If MsgBox("Biztos benne, törli ezt az elemet?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ' position is the visible slot (1 to 14), so the scroll value is added here to reach
            ' the array index. The Sz, FT and FD handlers instead pass an index that already
            ' includes their scroll value.
            Dim i As Double = position + SyncScrollBar1.Value
            ' The text is read before the shift overwrites this entry.
            TextBox1.Text = elemek(i)

            ' Each entry from the deleted slot on is pulled down one place, with its tick state,
            ' until an empty entry is reached. The empty entry is copied down too, so the list
            ' still ends with "". Example: with scroll value 3 and position 2, i = 5, so entry 6
            ' moves to 5, entry 7 to 6, and so on. The array needs an element past the last filled
            ' one, or elemek(i + 1) goes out of range.
            While Not elemek(i) = ""


                ' Copies the next entry into the current one. Trace for filled entries 5, 6 and 7,
                ' empty entry 8, and i = 5: entry 5 gets 6, entry 6 gets 7, entry 7 gets "" from
                ' 8, then i = 8 reads "" and the loop stops. If the starting entry is already "",
                ' nothing moves.
                elemek(i) = elemek(i + 1)

                ' The tick moves with its text, so after the shift elemekch(k) still belongs to
                ' elemek(k). In the trace above, elemekch(7) takes whatever elemekch(8) held.
                elemekch(i) = elemekch(i + 1)

                ' The loop ends only at an empty entry, so it runs once for each filled entry
                ' after the deleted one, plus once more. In the trace above that is 2 + 1 = 3
                ' passes.
                i = i + 1
            End While
        End If
        ' Moves the page up one row, never below 0, before it is redrawn.
        If SyncScrollBar1.Value > 0 Then
            ' This step and the ones after it run whether the answer was Yes or No. Setting Value
            ' from code raises ValueChanged but not Scroll, so VS1_Scroll does not redraw here;
            ' RefreshElementOptions is called explicitly below. Example: at Value 3 the bar drops
            ' to 2, and slot 1 then shows elemek(3).
            SyncScrollBar1.Value = SyncScrollBar1.Value - 1
        End If
        ' Redraws from the shifted arrays. This also sets csekolhate back to True and calls
        ' szamolgat.
        RefreshElementOptions()
        ' Button13 is on when HasAnyItemChecked is true or CheckBox2 is unticked.
        If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
            ' The Visual Basic Or operator evaluates both sides, so HasAnyItemChecked runs even
            ' when CheckBox2 is unticked. Example: with no item ticked and CheckBox2 unticked the
            ' test is True, so Button13 turns on.
            Button13.Enabled = True
        Else
            Button13.Enabled = False
        End If
        ' Buttons 4, 3 and 12 need both a ticked file or path and the Button13 condition. Without
        ' a ticked file or path they stay off whatever the item state.
        If HasAnyFileChecked() = True Or HasAnyPathChecked() = True Then
            ' The inner test repeats the Button13 condition, so Buttons 4, 3 and 12 are on only
            ' when Button13 is also on. Example: a ticked path with no ticked item and CheckBox2
            ' ticked leaves all four buttons off.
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
            ' With no ticked file or path these three buttons go off, even when Button13 was just
            ' turned on.
            Button4.Enabled = False
            Button3.Enabled = False
            Button12.Enabled = False
        End If
        ' Runs last, after the arrays and the other buttons are up to date, so it sees the state
        ' the delete left behind.
        UpdateUnpackAndBackupButtons()

    End Sub

    ''' <summary>
    ''' Slot 2 takes the same path as D1_LinkClicked.
    ''' </summary>
    Private Sub D2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel2.LinkClicked
        DeleteElement(2)
    End Sub

    ''' <summary>
    ''' The DetailLinkLabel handlers differ only in the slot number they pass. A new slot needs its
    ''' own handler with the next number.
    ''' </summary>
    Private Sub D3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel3.LinkClicked
        DeleteElement(3)
    End Sub

    Private Sub D4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel4.LinkClicked
        DeleteElement(4)
    End Sub

    Private Sub D5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel5.LinkClicked
        DeleteElement(5)
    End Sub

    Private Sub D6_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel6.LinkClicked
        DeleteElement(6)
    End Sub

    Private Sub D7_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel7.LinkClicked
        DeleteElement(7)
    End Sub

    Private Sub D8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel8.LinkClicked
        DeleteElement(8)
    End Sub

    Private Sub D9_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel9.LinkClicked
        DeleteElement(9)
    End Sub

    Private Sub D10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel10.LinkClicked
        DeleteElement(10)
    End Sub

    Private Sub D11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel11.LinkClicked
        DeleteElement(11)
    End Sub

    Private Sub D12_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel12.LinkClicked
        DeleteElement(12)
    End Sub

    Private Sub D13_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel13.LinkClicked
        DeleteElement(13)
    End Sub

    ''' <summary>
    ''' Slot 14 is the last one, so the highest index a delete can start from is
    ''' SyncScrollBar1.Value + 14.
    ''' </summary>
    Private Sub D14_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DetailLinkLabel14.LinkClicked
        DeleteElement(14)
    End Sub


    ''' <summary>
    ''' Each box passes its slot number, not an array index; chcang adds the scroll value.
    ''' </summary>
    Private Sub C1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1.CheckedChanged
        ' Slot number 1 plus SyncScrollBar1.Value gives the elemekch index. Example: at Value 6, a
        ' tick here is stored in elemekch(7).
        chcang(1, C1.Checked)
    End Sub
    ''' <summary>
    ''' offset is the visible slot number. The tick is stored at SyncScrollBar1.Value + offset, so
    ''' it lands on the right entry only while the bar is where the page was drawn.
    ''' </summary>
    Private Sub chcang(ByVal offset, ByVal isChecked)
        ' Ignores the CheckedChanged events raised while RefreshElementOptions sets the boxes.
        If csekolhate = True Then
            ' Example: with SyncScrollBar1.Value 3 and offset 2, the tick is stored in
            ' elemekch(5), the same entry that RefreshElementOptions drew into slot 2.
            elemekch(SyncScrollBar1.Value + offset) = isChecked
            ' Same button rules as DeleteElement. Button13 depends only on the item state and
            ' CheckBox2.
            If HasAnyItemChecked() = True Or CheckBox2.Checked = False Then
                ' The buttons are recomputed on every recorded tick, so their state follows the
                ' arrays without waiting for a redraw.
                Button13.Enabled = True
            Else
                Button13.Enabled = False
            End If
            ' A tick on this list can change Buttons 4, 3 and 12 only through the inner test. The
            ' outer file-or-path test must already hold.
            If HasAnyFileChecked() = True Or HasAnyPathChecked() = True Then
                ' Buttons 4, 3 and 12 are on only when the outer file or path condition also
                ' holds.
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
            ' Called on every recorded tick, after the other buttons are set.
            UpdateUnpackAndBackupButtons()
        End If
    End Sub
    ''' <summary>
    ''' Same as chcang, but for fich under VerticalScrollBar2, with the same button rules.
    ''' </summary>
    Private Sub chcang1(ByVal offset, ByVal isChecked)
        ' csekolhate is shared by chcang, chcang1, chcang2 and chcang3. While any redraw holds it
        ' False, ticks on all four lists are ignored, not only ticks on the list being redrawn.
        If csekolhate = True Then
            ' Example: with VerticalScrollBar2.Value 5 and offset 3, the tick goes to fich(8).
            fich(VerticalScrollBar2.Value + offset) = isChecked
            ' DeleteElement, chcang, chcang1 and chcang2 each hold their own copy of these button
            ' rules. A change to the rules must be made in all four places to keep them in step.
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
    ''' Records a tick in becslistch. Only Button15 depends on this list, and it is on exactly when
    ''' HasAnyArchiveChecked is true.
    ''' </summary>
    Private Sub chcang3(ByVal offset, ByVal isChecked)
        If csekolhate = True Then
            ' The page offset comes from PanelVerticalScrollBar. Example: at Value 2, offset 4
            ' writes becslistch(6).
            becslistch(PanelVerticalScrollBar.Value + offset) = isChecked
            ' Enabled takes the Boolean directly, so Button15 goes off as soon as
            ' HasAnyArchiveChecked returns False.
            Button15.Enabled = HasAnyArchiveChecked()

        End If
    End Sub
    ''' <summary>
    ''' Same as chcang, but for pich under ItemScrollBar. irog2 turns csekolhate off while it fills
    ''' these boxes.
    ''' </summary>
    Private Sub chcang2(ByVal offset, ByVal isChecked)
        If csekolhate = True Then
            ' Example: with ItemScrollBar.Value 4, a tick on slot 1 (FirstCheckBox) is stored in
            ' pich(5), the same PathItems entry that irog2 drew there.
            pich(ItemScrollBar.Value + offset) = isChecked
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
            ' Runs after the pich write, so it sees the new tick.
            UpdateUnpackAndBackupButtons()
        End If
    End Sub

    ''' <summary>
    ''' SyncCheckBox2 reports slot 2. Each slot number must match the order in which
    ''' RefreshElementOptions fills the boxes, or a tick lands on a neighbouring entry.
    ''' </summary>
    Private Sub C2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox2.CheckedChanged
        chcang(2, SyncCheckBox2.Checked)
    End Sub

    Private Sub C3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox3.CheckedChanged
        chcang(3, SyncCheckBox3.Checked)
    End Sub

    ''' <summary>
    ''' C4 and C5 follow the same numbering as the SyncCheckBox controls.
    ''' </summary>
    Private Sub C4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C4.CheckedChanged
        chcang(4, C4.Checked)
    End Sub

    Private Sub C5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles C5.CheckedChanged
        chcang(5, C5.Checked)
    End Sub

    Private Sub C6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox6.CheckedChanged
        chcang(6, SyncCheckBox6.Checked)
    End Sub

    Private Sub C7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox7.CheckedChanged
        chcang(7, SyncCheckBox7.Checked)
    End Sub

    Private Sub C8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox8.CheckedChanged
        chcang(8, SyncCheckBox8.Checked)
    End Sub

    Private Sub C9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox9.CheckedChanged
        chcang(9, SyncCheckBox9.Checked)
    End Sub

    Private Sub C10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox10.CheckedChanged
        chcang(10, SyncCheckBox10.Checked)
    End Sub

    Private Sub C11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox11.CheckedChanged
        chcang(11, SyncCheckBox11.Checked)
    End Sub

    Private Sub C12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox12.CheckedChanged
        chcang(12, SyncCheckBox12.Checked)
    End Sub

    Private Sub C13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox13.CheckedChanged
        chcang(13, SyncCheckBox13.Checked)
    End Sub

    ''' <summary>
    ''' Slot 14 matches the last box that RefreshElementOptions fills.
    ''' </summary>
    Private Sub C14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SyncCheckBox14.CheckedChanged
        chcang(14, SyncCheckBox14.Checked)
    End Sub

    ''' <summary>
    ''' Scrolling only redraws the page; the arrays are not touched.
    ''' </summary>
    Private Sub VS1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SyncScrollBar1.Scroll
        ' The Scroll event can fire several times during one drag, and each firing redraws all 14
        ' slots from the current Value.
        RefreshElementOptions()
    End Sub

    Private Sub VS2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VerticalScrollBar2.Scroll
        ' chcang1 and the Sz and FT links read VerticalScrollBar2.Value when they run, so they
        ' follow whatever page the bar currently shows.
        irog1()
    End Sub

    Private Sub F1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox1.CheckedChanged
        ' FlagCheckBox1 is slot 1 of the fich page; chcang1 adds VerticalScrollBar2.Value.
        chcang1(1, FlagCheckBox1.Checked)
    End Sub

    Private Sub F2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox2.CheckedChanged
        chcang1(2, FlagCheckBox2.Checked)
    End Sub

    Private Sub F3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox3.CheckedChanged
        chcang1(3, FlagCheckBox3.Checked)
    End Sub

    Private Sub F4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox4.CheckedChanged
        chcang1(4, FlagCheckBox4.Checked)
    End Sub

    Private Sub F5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox5.CheckedChanged
        chcang1(5, FlagCheckBox5.Checked)
    End Sub

    Private Sub F6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox6.CheckedChanged
        chcang1(6, FlagCheckBox6.Checked)
    End Sub

    Private Sub F7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox7.CheckedChanged
        chcang1(7, FlagCheckBox7.Checked)
    End Sub

    Private Sub F8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox8.CheckedChanged
        chcang1(8, FlagCheckBox8.Checked)
    End Sub

    Private Sub F9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox9.CheckedChanged
        chcang1(9, FlagCheckBox9.Checked)
    End Sub

    Private Sub F10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox10.CheckedChanged
        chcang1(10, FlagCheckBox10.Checked)
    End Sub

    Private Sub F11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlagCheckBox11.CheckedChanged
        ' Slot 11 is the last slot of the fich page, so chcang1 writes up to
        ' fich(VerticalScrollBar2.Value + 11).
        chcang1(11, FlagCheckBox11.Checked)
    End Sub

    ''' <summary>
    ''' Sz and FT links pass the entry index, slot plus VerticalScrollBar2.Value, rather than the
    ''' slot number that DeleteElement expects.
    ''' </summary>
    Private Sub Sz1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel1.LinkClicked
        ' The sum is taken at click time. Example: with VerticalScrollBar2.Value 7, this passes 8.
        ShowTaskSync(1 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel2.LinkClicked
        ShowTaskSync(2 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel3.LinkClicked
        ShowTaskSync(3 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel4.LinkClicked
        ShowTaskSync(4 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel5.LinkClicked
        ShowTaskSync(5 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz6_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel6.LinkClicked
        ShowTaskSync(6 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz7_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel7.LinkClicked
        ShowTaskSync(7 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel8.LinkClicked
        ShowTaskSync(8 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz9_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel9.LinkClicked
        ShowTaskSync(9 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel10.LinkClicked
        ShowTaskSync(10 + VerticalScrollBar2.Value)
    End Sub
    Private Sub Sz11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SzLinkLabel11.LinkClicked
        ' 11 plus the bar value is the largest index these links can pass.
        ShowTaskSync(11 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel1.LinkClicked
        ' FT links use the same index rule as the Sz links, slot plus VerticalScrollBar2.Value, so
        ' DeleteTaskEntry receives an entry index rather than a slot number.
        DeleteTaskEntry(1 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel2.LinkClicked
        DeleteTaskEntry(2 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel3.LinkClicked
        DeleteTaskEntry(3 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel4.LinkClicked
        DeleteTaskEntry(4 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel5.LinkClicked
        DeleteTaskEntry(5 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT6_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel6.LinkClicked
        DeleteTaskEntry(6 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT7_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel7.LinkClicked
        DeleteTaskEntry(7 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel8.LinkClicked
        DeleteTaskEntry(8 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT9_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel9.LinkClicked
        DeleteTaskEntry(9 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel10.LinkClicked
        DeleteTaskEntry(10 + VerticalScrollBar2.Value)
    End Sub

    Private Sub FT11_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FtLinkLabel11.LinkClicked
        ' Example: at Value 0 this passes 11; at Value 10 it passes 21.
        DeleteTaskEntry(11 + VerticalScrollBar2.Value)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Set before the panel opens, so it is already in place when the entry typed into TextBox5
        ' is handled.
        AddTarget = "PROGRAM"

        ' Emptied so text typed for an earlier entry is not offered again when Panel6 opens.
        TextBox5.Text = ""
        Panel6.Visible = True
        ' Focus is called after Visible is set, because a control on a hidden panel cannot take
        ' focus.
        TextBox5.Focus()
    End Sub

    ''' <summary>
    ''' FirstCheckBox is slot 1 of the pich page; chcang2 adds ItemScrollBar.Value.
    ''' </summary>
    Private Sub P1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FirstCheckBox.CheckedChanged
        chcang2(1, FirstCheckBox.Checked)
    End Sub

    Private Sub Vs3_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ItemScrollBar.Scroll
        ' Scrolling redraws through irog2, which ends by turning csekolhate back on and calling
        ' szamolgat2.
        irog2()
    End Sub

    ''' <summary>
    ''' FD links pass the PathItems index, slot plus ItemScrollBar.Value.
    ''' </summary>
    Private Sub FD1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel1.LinkClicked
        ' Example: at ItemScrollBar.Value 4 this passes 5, the PathItems entry drawn in slot 1.
        ' Unlike DeleteElement, the callee gets an index, not a slot number.
        DeleteProgramEntry(1 + ItemScrollBar.Value)
    End Sub

    Private Sub FD2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel2.LinkClicked
        DeleteProgramEntry(2 + ItemScrollBar.Value)
    End Sub

    Private Sub FD3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel3.LinkClicked
        DeleteProgramEntry(3 + ItemScrollBar.Value)
    End Sub

    Private Sub FD4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel4.LinkClicked
        DeleteProgramEntry(4 + ItemScrollBar.Value)
    End Sub

    Private Sub FD5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel5.LinkClicked
        DeleteProgramEntry(5 + ItemScrollBar.Value)
    End Sub

    Private Sub FD6_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FdLinkLabel6.LinkClicked
        ' Slot 6 passes 6 + ItemScrollBar.Value, by the same rule as the other FD links.
        DeleteProgramEntry(6 + ItemScrollBar.Value)
    End Sub

End Class
