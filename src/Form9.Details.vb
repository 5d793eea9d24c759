' Shows details about the pair of files under the mouse pointer on a two-column board, and handles
' the board's wheel scrolling and its display-mode menu. Each of the 25 left slot controls and 25
' right label controls passes its MouseMove to ShowFileDetails. It sends its slot number, a side
' letter, and the pointer position in its container's coordinates (control Location plus mouse
' offset). Each MouseLeave, and leaving Panel1 or Panel2, calls HidePreview to undo that output.
' ShowFileDetails reads file names from ListEntries at the slot's row shifted by the shared scroll
' offset val. golyo changes val on wheel events and redraws through RefreshBoard. The display mode
' is kept in Form1.megjelen: the three menu items set it, the settings menu shows it as check
' marks, and only mode 1 shows the floating modpan panel.
Imports System

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The parameters have no type, so they arrive as Object and their comparisons and arithmetic
    ''' are late-bound. a is the slot number, b is "B" for the left column or "J" for the right, and
    ''' xxx/yyy give the pointer position. The row read is a + val, so with val = 5 hovering slot 3
    ''' reads row 8. Column 1 holds the left file name, relative to the folder selected in ListBox1.
    ''' Column 3 holds the right name, relative to ListBox2's selection. If both names are empty,
    ''' none of the three status branches runs and folyamat keeps its previous text.
    ''' </summary>
    Private Sub ShowFileDetails(ByVal a, ByVal b, ByVal xxx, ByVal yyy)

        ' The three status tests cover both-present, only-right and only-left, and they exclude
        ' each other, so at most one writes folyamat. They use And, not AndAlso, so both
        ' comparisons are always evaluated.
        If ListEntries(1, a + val) <> "" And ListEntries(3, a + val) <> "" Then
            ' Each path is the selected folder item, "\" and the stored name. Size in KB keeps
            ' three decimals: Length / 1024 * 1000 is rounded to a whole number, then divided by
            ' 1000. For example, 1000 bytes gives 0.9765625, then 976.5625, rounded to 977, so
            ' 0.977 KB; 1536 bytes gives exactly 1.5 KB. The long run of spaces before "Méret:"
            ' separates the time part from the size part.
            folyamat.Text = "Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, a + val)).ToString & "  -  " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, a + val)).ToString & "                              Méret: " & (Math.Round((My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & (ListEntries(1, a + val)))).Length / 1024 * 1000) / 1000) & " KB  -  " & (Math.Round((My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & (ListEntries(3, a + val)))).Length / 1024 * 1000) / 1000) & " KB"

        End If
        ' Only the right file exists. The left half of both the time and size parts becomes "nincs
        ' fájl", keeping the same left–right layout as the two-file text.
        If ListEntries(1, a + val) = "" And ListEntries(3, a + val) <> "" Then

            ' Only ListBox2's folder and column 3 are touched here, because there is no left name
            ' to build a path from.
            folyamat.Text = "Módosítva: nincs fájl  -  " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, a + val)).ToString & "                              Méret: nincs fájl  -  " & (Math.Round((My.Computer.FileSystem.GetFileInfo(ListBox2.SelectedItem & "\" & (ListEntries(3, a + val)))).Length / 1024 * 1000) / 1000) & " KB"

        End If

        ' The mirror case: only the left file exists, so the right halves read "nincs fájl".
        If ListEntries(1, a + val) <> "" And ListEntries(3, a + val) = "" Then

            ' Only ListBox1's folder and column 1 are used, for the same reason as the only-right
            ' case.
            folyamat.Text = "Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, a + val)).ToString & "  -  nincs fájl                              Méret: " & (Math.Round((My.Computer.FileSystem.GetFileInfo(ListBox1.SelectedItem & "\" & (ListEntries(1, a + val)))).Length / 1024 * 1000) / 1000) & " KB  -  nincs fájl"

        End If

        ' The popup is shown only in display mode 1. In every other mode the status line above is
        ' the only output.
        If Form1.megjelen = 1 Then
            ' Hovering a left slot whose left file name is empty neither fills nor moves modpan.
            ' The MouseLeave of the previous control has already hidden it through HidePreview.
            If b = "B" And ListEntries(1, a + val) <> "" Then

                ' The popup shows only the modification time of the file on the hovered side. Size
                ' stays in the status line.
                modositva.Text = "Módosítva: " & FileDateTime(ListBox1.SelectedItem & "\" & ListEntries(1, a + val)).ToString

                ' For the left column the popup sits 210 px left of the pointer and is clamped so
                ' its left edge is never negative. For example, xxx = 400 gives 190, and xxx = 150
                ' would give -60, so it becomes 0. Exactly 210 goes to the Else branch, which
                ' gives the same 0.
                If xxx - 210 > 0 Then

                    modpan.Left = (xxx - 210)


                Else

                    modpan.Left = 0

                End If

                ' Both sides use the same vertical rule, 130 px below the pointer's y. Only the
                ' horizontal position is clamped.
                modpan.Top = (yyy + 130)
                modpan.Visible = True

            End If

            ' Right-column counterpart: it uses column 3 and ListBox2, and places the popup to the
            ' right of the pointer instead of the left.
            If b = "J" And ListEntries(3, a + val) <> "" Then

                modositva.Text = "Módosítva: " & FileDateTime(ListBox2.SelectedItem & "\" & ListEntries(3, a + val)).ToString

                ' The popup is placed 510 px right of the pointer unless that would pass Me.Width
                ' minus the popup's width. For example, with Me.Width = 900 and a 300 px wide
                ' modpan the limit is 600. xxx = 50 gives 560, which is kept; xxx = 200 gives 710,
                ' so it is pinned to 600. Me.Width is the form's outer width, borders included.
                If xxx + 510 < Me.Width - modpan.Size.Width Then

                    modpan.Left = (xxx + 510)

                Else

                    ' When pinned, the popup's right edge lines up with Me.Width.
                    modpan.Left = (Me.Width - modpan.Size.Width)

                End If

                modpan.Top = (yyy + 130)
                modpan.Visible = True

            End If

        End If

    End Sub
    ''' <summary>
    ''' Undoes both outputs of ShowFileDetails, the popup and the status text. It runs on every
    ''' slot, label and panel MouseLeave, so leaving a control always clears the status line, even
    ''' in modes where no popup was shown.
    ''' </summary>
    Private Sub HidePreview()

        modpan.Visible = False
        ' Clearing here matters because ShowFileDetails does not change folyamat when a row has no
        ' files on either side. Without this, stale details would stay while hovering empty rows.
        folyamat.Text = ""

    End Sub

    ''' <summary>
    ''' Converts the mouse offset, which MouseEventArgs gives relative to BSlot1, into the
    ''' container's coordinates by adding the control's Location. ShowFileDetails positions modpan
    ''' from those coordinates. Every left-slot handler below follows the same pattern with its own
    ''' slot number and "B".
    ''' </summary>
    Private Sub B1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot1.MouseMove
        ShowFileDetails(1, "B", BSlot1.Location.X + e.X, BSlot1.Location.Y + e.Y)
    End Sub
    Private Sub B2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot2.MouseMove
        ShowFileDetails(2, "B", BSlot2.Location.X + e.X, BSlot2.Location.Y + e.Y)
    End Sub
    Private Sub B3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot3.MouseMove
        ShowFileDetails(3, "B", BSlot3.Location.X + e.X, BSlot3.Location.Y + e.Y)
    End Sub
    Private Sub B4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot4.MouseMove
        ShowFileDetails(4, "B", BSlot4.Location.X + e.X, BSlot4.Location.Y + e.Y)
    End Sub
    Private Sub B5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot5.MouseMove
        ShowFileDetails(5, "B", BSlot5.Location.X + e.X, BSlot5.Location.Y + e.Y)
    End Sub
    Private Sub B6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot6.MouseMove
        ShowFileDetails(6, "B", BSlot6.Location.X + e.X, BSlot6.Location.Y + e.Y)
    End Sub
    Private Sub B7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot7.MouseMove
        ShowFileDetails(7, "B", BSlot7.Location.X + e.X, BSlot7.Location.Y + e.Y)
    End Sub
    Private Sub B8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot8.MouseMove
        ShowFileDetails(8, "B", BSlot8.Location.X + e.X, BSlot8.Location.Y + e.Y)
    End Sub
    Private Sub B9_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot9.MouseMove
        ShowFileDetails(9, "B", BSlot9.Location.X + e.X, BSlot9.Location.Y + e.Y)
    End Sub
    Private Sub B10_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot10.MouseMove
        ShowFileDetails(10, "B", BSlot10.Location.X + e.X, BSlot10.Location.Y + e.Y)
    End Sub
    Private Sub B11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot11.MouseMove
        ShowFileDetails(11, "B", BSlot11.Location.X + e.X, BSlot11.Location.Y + e.Y)
    End Sub
    Private Sub B12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot12.MouseMove
        ShowFileDetails(12, "B", BSlot12.Location.X + e.X, BSlot12.Location.Y + e.Y)
    End Sub
    Private Sub B13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot13.MouseMove
        ShowFileDetails(13, "B", BSlot13.Location.X + e.X, BSlot13.Location.Y + e.Y)
    End Sub
    Private Sub B14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot14.MouseMove
        ShowFileDetails(14, "B", BSlot14.Location.X + e.X, BSlot14.Location.Y + e.Y)
    End Sub
    Private Sub B15_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot15.MouseMove
        ShowFileDetails(15, "B", BSlot15.Location.X + e.X, BSlot15.Location.Y + e.Y)
    End Sub
    Private Sub B16_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot16.MouseMove
        ShowFileDetails(16, "B", BSlot16.Location.X + e.X, BSlot16.Location.Y + e.Y)
    End Sub
    Private Sub B17_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot17.MouseMove
        ShowFileDetails(17, "B", BSlot17.Location.X + e.X, BSlot17.Location.Y + e.Y)
    End Sub
    Private Sub B18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot18.MouseMove
        ShowFileDetails(18, "B", BSlot18.Location.X + e.X, BSlot18.Location.Y + e.Y)
    End Sub
    Private Sub B19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot19.MouseMove
        ShowFileDetails(19, "B", BSlot19.Location.X + e.X, BSlot19.Location.Y + e.Y)
    End Sub
    Private Sub B20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot20.MouseMove
        ShowFileDetails(20, "B", BSlot20.Location.X + e.X, BSlot20.Location.Y + e.Y)
    End Sub
    Private Sub B22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot22.MouseMove
        ShowFileDetails(22, "B", BSlot22.Location.X + e.X, BSlot22.Location.Y + e.Y)
    End Sub
    Private Sub B23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot23.MouseMove
        ShowFileDetails(23, "B", BSlot23.Location.X + e.X, BSlot23.Location.Y + e.Y)
    End Sub
    Private Sub B24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot24.MouseMove
        ShowFileDetails(24, "B", BSlot24.Location.X + e.X, BSlot24.Location.Y + e.Y)
    End Sub
    Private Sub B25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot25.MouseMove
        ShowFileDetails(25, "B", BSlot25.Location.X + e.X, BSlot25.Location.Y + e.Y)
    End Sub
    ''' <summary>
    ''' Slot 21's handler is listed after 25. Handler order has no effect, because each is tied to
    ''' its own control by Handles.
    ''' </summary>
    Private Sub B21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BSlot21.MouseMove
        ShowFileDetails(21, "B", BSlot21.Location.X + e.X, BSlot21.Location.Y + e.Y)
    End Sub
    ''' <summary>
    ''' Every left-slot MouseLeave only calls HidePreview, so moving from one slot straight to the
    ''' next hides and then redraws the details.
    ''' </summary>
    Private Sub B1_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot1.MouseLeave
        HidePreview()
    End Sub
    Private Sub B2_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot2.MouseLeave
        HidePreview()
    End Sub
    Private Sub B3_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot3.MouseLeave
        HidePreview()
    End Sub
    Private Sub B4_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot4.MouseLeave
        HidePreview()
    End Sub
    Private Sub B5_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot5.MouseLeave
        HidePreview()
    End Sub
    Private Sub B6_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot6.MouseLeave
        HidePreview()
    End Sub
    Private Sub B7_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot7.MouseLeave
        HidePreview()
    End Sub
    Private Sub B8_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot8.MouseLeave
        HidePreview()
    End Sub
    Private Sub B9_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot9.MouseLeave
        HidePreview()
    End Sub
    Private Sub B10_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot10.MouseLeave
        HidePreview()
    End Sub
    Private Sub B11_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot11.MouseLeave
        HidePreview()
    End Sub
    Private Sub B12_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot12.MouseLeave
        HidePreview()
    End Sub
    Private Sub B13_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot13.MouseLeave
        HidePreview()
    End Sub
    Private Sub B14_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot14.MouseLeave
        HidePreview()
    End Sub
    Private Sub B15_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot15.MouseLeave
        HidePreview()
    End Sub
    Private Sub B16_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot16.MouseLeave
        HidePreview()
    End Sub
    Private Sub B17_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot17.MouseLeave
        HidePreview()
    End Sub
    Private Sub B18_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot18.MouseLeave
        HidePreview()
    End Sub
    Private Sub B19_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot19.MouseLeave
        HidePreview()
    End Sub
    Private Sub B20_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot20.MouseLeave
        HidePreview()
    End Sub
    Private Sub B22_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot22.MouseLeave
        HidePreview()
    End Sub
    Private Sub B23_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot23.MouseLeave
        HidePreview()
    End Sub
    Private Sub B24_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot24.MouseLeave
        HidePreview()
    End Sub
    Private Sub B25_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot25.MouseLeave
        HidePreview()
    End Sub
    Private Sub B21_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSlot21.MouseLeave
        HidePreview()
    End Sub
    ''' <summary>
    ''' The right column uses "J" and the same slot numbering as the left. Rows 1–19 are InfoLabel
    ''' controls and rows 20–25 are ExtraLabel controls, so InfoLabel19 and ExtraLabel20 are
    ''' neighbouring rows.
    ''' </summary>
    Private Sub j1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel1.MouseMove
        ShowFileDetails(1, "J", InfoLabel1.Location.X + e.X, InfoLabel1.Location.Y + e.Y)
    End Sub
    Private Sub j2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel2.MouseMove
        ShowFileDetails(2, "J", InfoLabel2.Location.X + e.X, InfoLabel2.Location.Y + e.Y)
    End Sub
    Private Sub j3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel3.MouseMove
        ShowFileDetails(3, "J", InfoLabel3.Location.X + e.X, InfoLabel3.Location.Y + e.Y)
    End Sub
    Private Sub j4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel4.MouseMove
        ShowFileDetails(4, "J", InfoLabel4.Location.X + e.X, InfoLabel4.Location.Y + e.Y)
    End Sub
    Private Sub j5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel5.MouseMove
        ShowFileDetails(5, "J", InfoLabel5.Location.X + e.X, InfoLabel5.Location.Y + e.Y)
    End Sub
    Private Sub j6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel6.MouseMove
        ShowFileDetails(6, "J", InfoLabel6.Location.X + e.X, InfoLabel6.Location.Y + e.Y)
    End Sub
    Private Sub j7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel7.MouseMove
        ShowFileDetails(7, "J", InfoLabel7.Location.X + e.X, InfoLabel7.Location.Y + e.Y)
    End Sub
    Private Sub j8_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel8.MouseMove
        ShowFileDetails(8, "J", InfoLabel8.Location.X + e.X, InfoLabel8.Location.Y + e.Y)
    End Sub
    Private Sub j9_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel9.MouseMove
        ShowFileDetails(9, "J", InfoLabel9.Location.X + e.X, InfoLabel9.Location.Y + e.Y)
    End Sub
    Private Sub j10_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel10.MouseMove
        ShowFileDetails(10, "J", InfoLabel10.Location.X + e.X, InfoLabel10.Location.Y + e.Y)
    End Sub
    Private Sub j11_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel11.MouseMove
        ShowFileDetails(11, "J", InfoLabel11.Location.X + e.X, InfoLabel11.Location.Y + e.Y)
    End Sub
    Private Sub j12_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel12.MouseMove
        ShowFileDetails(12, "J", InfoLabel12.Location.X + e.X, InfoLabel12.Location.Y + e.Y)
    End Sub
    Private Sub j13_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel13.MouseMove
        ShowFileDetails(13, "J", InfoLabel13.Location.X + e.X, InfoLabel13.Location.Y + e.Y)
    End Sub
    Private Sub j14_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel14.MouseMove
        ShowFileDetails(14, "J", InfoLabel14.Location.X + e.X, InfoLabel14.Location.Y + e.Y)
    End Sub
    Private Sub j15_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel15.MouseMove
        ShowFileDetails(15, "J", InfoLabel15.Location.X + e.X, InfoLabel15.Location.Y + e.Y)
    End Sub
    Private Sub j16_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel16.MouseMove
        ShowFileDetails(16, "J", InfoLabel16.Location.X + e.X, InfoLabel16.Location.Y + e.Y)
    End Sub
    Private Sub j17_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel17.MouseMove
        ShowFileDetails(17, "J", InfoLabel17.Location.X + e.X, InfoLabel17.Location.Y + e.Y)
    End Sub
    Private Sub j18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel18.MouseMove
        ShowFileDetails(18, "J", InfoLabel18.Location.X + e.X, InfoLabel18.Location.Y + e.Y)
    End Sub
    Private Sub j19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles InfoLabel19.MouseMove
        ShowFileDetails(19, "J", InfoLabel19.Location.X + e.X, InfoLabel19.Location.Y + e.Y)
    End Sub
    ''' <summary>
    ''' From row 20 the right-column control family changes. The slot number passed, not the control
    ''' name, decides which ListEntries row is read.
    ''' </summary>
    Private Sub j20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExtraLabel20.MouseMove
        ShowFileDetails(20, "J", ExtraLabel20.Location.X + e.X, ExtraLabel20.Location.Y + e.Y)
    End Sub
    Private Sub j22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExtraLabel22.MouseMove
        ShowFileDetails(22, "J", ExtraLabel22.Location.X + e.X, ExtraLabel22.Location.Y + e.Y)
    End Sub
    Private Sub j23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExtraLabel23.MouseMove
        ShowFileDetails(23, "J", ExtraLabel23.Location.X + e.X, ExtraLabel23.Location.Y + e.Y)
    End Sub
    Private Sub j24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExtraLabel24.MouseMove
        ShowFileDetails(24, "J", ExtraLabel24.Location.X + e.X, ExtraLabel24.Location.Y + e.Y)
    End Sub
    Private Sub j25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExtraLabel25.MouseMove
        ShowFileDetails(25, "J", ExtraLabel25.Location.X + e.X, ExtraLabel25.Location.Y + e.Y)
    End Sub
    Private Sub j21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ExtraLabel21.MouseMove
        ShowFileDetails(21, "J", ExtraLabel21.Location.X + e.X, ExtraLabel21.Location.Y + e.Y)
    End Sub
    ''' <summary>
    ''' Right-column MouseLeave handlers hide the preview just like the left ones.
    ''' </summary>
    Private Sub j1_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel1.MouseLeave
        HidePreview()
    End Sub
    Private Sub j2_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel2.MouseLeave
        HidePreview()
    End Sub
    Private Sub j3_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel3.MouseLeave
        HidePreview()
    End Sub
    Private Sub j4_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel4.MouseLeave
        HidePreview()
    End Sub
    Private Sub j5_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel5.MouseLeave
        HidePreview()
    End Sub
    Private Sub j6_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel6.MouseLeave
        HidePreview()
    End Sub
    Private Sub j7_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel7.MouseLeave
        HidePreview()
    End Sub
    Private Sub j8_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel8.MouseLeave
        HidePreview()
    End Sub
    Private Sub j9_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel9.MouseLeave
        HidePreview()
    End Sub
    Private Sub j10_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel10.MouseLeave
        HidePreview()
    End Sub
    Private Sub j11_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel11.MouseLeave
        HidePreview()
    End Sub
    Private Sub j12_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel12.MouseLeave
        HidePreview()
    End Sub
    Private Sub j13_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel13.MouseLeave
        HidePreview()
    End Sub
    Private Sub j14_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel14.MouseLeave
        HidePreview()
    End Sub
    Private Sub j15_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel15.MouseLeave
        HidePreview()
    End Sub
    Private Sub j16_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel16.MouseLeave
        HidePreview()
    End Sub
    Private Sub j17_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel17.MouseLeave
        HidePreview()
    End Sub
    Private Sub j18_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel18.MouseLeave
        HidePreview()
    End Sub
    Private Sub j19_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles InfoLabel19.MouseLeave
        HidePreview()
    End Sub
    Private Sub j20_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraLabel20.MouseLeave
        HidePreview()
    End Sub
    Private Sub j22_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraLabel22.MouseLeave
        HidePreview()
    End Sub
    Private Sub j23_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraLabel23.MouseLeave
        HidePreview()
    End Sub
    Private Sub j24_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraLabel24.MouseLeave
        HidePreview()
    End Sub
    Private Sub j25_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraLabel25.MouseLeave
        HidePreview()
    End Sub
    Private Sub j21_Mouseleave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraLabel21.MouseLeave
        HidePreview()
    End Sub
    ''' <summary>
    ''' One handler covers MouseLeave of both Panel1 and Panel2, also clearing the popup and status
    ''' text.
    ''' </summary>
    Private Sub Panel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseLeave, Panel2.MouseLeave
        HidePreview()
    End Sub

    'Beállítás

    Private Sub BeállításokToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeállításokToolStripMenuItem1.Click
        ' Syncs the three check marks with Form1.megjelen when the settings menu is clicked.
        ' Values 0, 1 and 2 check First, Second and Third respectively. Each branch clears the
        ' other two, so exactly one is checked. Any other value leaves the marks as they were.
        If Form1.megjelen = 0 Then
            FirstMenuItem.Checked = True
            SecondMenuItem.Checked = False
            ThirdMenuItem.Checked = False
        End If
        If Form1.megjelen = 1 Then
            FirstMenuItem.Checked = False
            ThirdMenuItem.Checked = False
            SecondMenuItem.Checked = True
        End If
        If Form1.megjelen = 2 Then
            SecondMenuItem.Checked = False
            ThirdMenuItem.Checked = True
            FirstMenuItem.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Repeats the Click logic on MouseMove, so the check marks already match the current mode
    ''' while the pointer is over the menu item.
    ''' </summary>
    Private Sub BeállításokToolStripMenuItem1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BeállításokToolStripMenuItem1.MouseMove
        If Form1.megjelen = 0 Then
            FirstMenuItem.Checked = True
            SecondMenuItem.Checked = False
            ThirdMenuItem.Checked = False
        End If
        If Form1.megjelen = 1 Then
            FirstMenuItem.Checked = False
            ThirdMenuItem.Checked = False
            SecondMenuItem.Checked = True
        End If
        If Form1.megjelen = 2 Then
            SecondMenuItem.Checked = False
            ThirdMenuItem.Checked = True
            FirstMenuItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each mode item stores its value in Form1.megjelen and redraws the board. The new value is
    ''' read back by ShowFileDetails on the next hover and by the settings menu the next time its
    ''' marks are synced.
    ''' </summary>
    Private Sub ssss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstMenuItem.Click
        Form1.megjelen = 0
        RefreshBoard()
    End Sub

    ''' <summary>
    ''' Mode 1 is the only mode in which ShowFileDetails shows the floating modpan.
    ''' </summary>
    Private Sub rrrr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondMenuItem.Click
        Form1.megjelen = 1
        RefreshBoard()
    End Sub

    ''' <summary>
    ''' Mode 2 makes the settings menu check ThirdMenuItem on its next sync.
    ''' </summary>
    Private Sub mmmm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThirdMenuItem.Click
        Form1.megjelen = 2
        RefreshBoard()
    End Sub
    ''' <summary>
    ''' One handler serves wheel events from the form, both panels and the status strip, so
    ''' scrolling works wherever the pointer is over those. Only the delta is passed on.
    ''' </summary>
    Private Sub Form9_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel, Panel1.MouseWheel, Panel2.MouseWheel, StatusStrip1.MouseWheel

        ' golyo uses only the sign of the delta, so one event moves one SmallChange step whatever
        ' its size.
        golyo(e.Delta)

    End Sub

    ''' <summary>
    ''' One wheel notch moves both lists by the bars' small step, within the values a drag can reach.
    ''' </summary>
    Private Sub golyo(ByVal delta As Integer)
        ' While VScrollBar1 is disabled the wheel does nothing: val, both bars and the board stay
        ' unchanged.
        If VScrollBar1.Enabled Then
            ' A positive delta (wheel turned away from the user) subtracts SmallChange and moves
            ' up; a negative delta moves down. The upper bound Maximum - LargeChange + 1 is the
            ' largest Value a user can reach by dragging a WinForms scroll bar. For example, with
            ' Maximum = 30, LargeChange = 25 and SmallChange = 1, val = 6 with a delta of -120
            ' gives 7, which is cut back to 6. The outer Math.Max keeps val at 0 or above, even
            ' when that upper bound itself is negative.
            val = Math.Max(0, Math.Min(val - Math.Sign(delta) * VScrollBar1.SmallChange, VScrollBar1.Maximum - VScrollBar1.LargeChange + 1))
            ' val is clamped before it is assigned, so the value given to the bar stays inside the
            ' 0 to upper-bound range computed above.
            VScrollBar1.Value = val
            ' Both bars get the same value, so the left and right columns keep showing the same
            ' rows.
            VScrollBar2.Value = val
            ' Redraws the board for the new val. Since ShowFileDetails reads row a + val, the slot
            ' under the pointer now refers to a different row until the mouse moves again.
            RefreshBoard()
        End If
    End Sub
End Class
