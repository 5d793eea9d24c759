' Manages two recent-folder lists: the left one in ListBox1, backed by Form1.balot, and the right
' one in ListBox2, backed by Form1.jobbot. It also manages the shared scroll and selection state
' of the result board. Picking, adding or removing a folder rewrites the backing array so that the
' chosen folder sits in slot 1. It then calls ResetState, which blanks FileTable and redraws
' through ShowResult. The valtszabad flag lets the selection handlers rebuild their own list
' without re-entering the reorder on the events those changes raise.
Option Strict Off
Option Explicit On

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a folder to the left list. "D:\" serves as the no-choice marker, so a cancelled dialog,
    ''' which leaves SelectedPath as it was, adds nothing, and so does picking D:\ itself.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim s As String
        s = ""
        On Error GoTo hibakezelo
        FolderBrowserDialog1.Description = "Válassza ki a hozzáadandó mappát!"
        FolderBrowserDialog1.ShowDialog()
        s = FolderBrowserDialog1.SelectedPath
        If FolderBrowserDialog1.SelectedPath = "D:\" Then s = ""
        If s <> "" Then
            ' Duplicates are not added, but setting SelectedItem still fires
            ' ListBox1_SelectedIndexChanged, which moves the new or existing entry to the top and
            ' into balot(1).
            If Not ListBox1.Items.Contains(s) Then ListBox1.Items.Add(s)
            ListBox1.SelectedItem = s
        End If
        ' Restores the marker so that the next cancel is recognised.
        FolderBrowserDialog1.SelectedPath = "D:\"
        FolderBrowserDialog1.Description = ""
        ResetState()

        Exit Sub
' Any error raised above lands here, and the description is cleared just as on the normal path.
hibakezelo:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
        FolderBrowserDialog1.Description = ""
    End Sub

    ''' <summary>
    ''' Same as Button1_Click for the right list, except that the dialog description is left
    ''' unchanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim s As String
        s = ""
        On Error GoTo hibakezelo
        FolderBrowserDialog1.ShowDialog()
        s = FolderBrowserDialog1.SelectedPath
        If FolderBrowserDialog1.SelectedPath = "D:\" Then s = ""
        If s <> "" Then
            If Not ListBox2.Items.Contains(s) Then ListBox2.Items.Add(s)
            ListBox2.SelectedItem = s
        End If
        FolderBrowserDialog1.SelectedPath = "D:\"
        ResetState()

        Exit Sub
hibakezelo:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
    End Sub

    ''' <summary>
    ''' The recently used folders come back from the settings, the most recent of each side chosen.
    ''' </summary>
    Private Sub Form9_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Empty slots are skipped, so gaps in balot or jobbot close up in the lists, and only
        ' slots 1 to 99 are read.
        For i = 1 To 99
            If Form1.balot(i) <> "" Then ListBox1.Items.Add(Form1.balot(i))
            If Form1.jobbot(i) <> "" Then ListBox2.Items.Add(Form1.jobbot(i))
        Next
        If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
        If ListBox2.Items.Count > 0 Then ListBox2.SelectedIndex = 0
        ' The reorder in the SelectedIndexChanged handlers runs only while this is True. Setting
        ' it after the initial selections means later picks rewrite the arrays.
        valtszabad = True
    End Sub

    ''' <summary>
    ''' Drops the last result, so the board is empty until the next comparison.
    ''' </summary>
    Private Sub ResetState()
        Dim i As Integer = 1
        ' Clears rows 1 to 3 column by column and stops at the first column whose row 2 is empty,
        ' so anything after such a gap is left in place.
        Do While FileTable(2, i) <> ""
            FileTable(1, i) = ""
            FileTable(2, i) = ""
            FileTable(3, i) = ""
            i = i + 1
        Loop
        ShowResult()
    End Sub

    ''' <summary>
    ''' Shows FileTable from its first row with nothing selected, sets the scroll range as the
    ''' filter boxes do, and lets Szinkronizálás start only when there is something to copy.
    ''' </summary>
    Private Sub ShowResult()
        ' The scroll position, every selection flag and hollenyom are zeroed before the board is
        ' redrawn.
        val = 0
        VScrollBar1.Value = 0
        VScrollBar2.Value = 0
        For i = 1 To 100000
            _selectedRight(i) = False
            _selectedLeft(i) = False
        Next
        hollenyom = 0
        ApplyPlaceholderImages()
        RefreshBoard()
        ' n ends one past the last filled ListEntries row, so n - 1 is the row count.
        Dim n As Integer = 1
        Do Until ListEntries(2, n) = ""
            n = n + 1
        Loop
        ' Scrolling starts above 16 rows. For 30 rows the maximum is 30 + 9 - 25 = 14. For 16 or
        ' fewer rows it is 0 and both bars are disabled.
        VScrollBar1.Enabled = n - 1 + 9 - 25 > 0
        VScrollBar2.Enabled = VScrollBar1.Enabled
        VScrollBar1.Maximum = Math.Max(n - 1 + 9 - 25, 0)
        VScrollBar2.Maximum = VScrollBar1.Maximum
        If BSlot1.Text <> "" Or InfoLabel1.Text <> "" Then Button4.Enabled = True Else Button4.Enabled = False
    End Sub

    Private Sub ListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyDown
        ' lenyom records whether the Shift key is held.
        If e.KeyCode = Keys.ShiftKey Then lenyom = True
    End Sub

    Private Sub ListBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyUp
        If e.KeyCode = Keys.ShiftKey Then lenyom = False
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim i, ii As Integer
        ' This handler changes Items and SelectedIndex itself, which raises the event again.
        ' Clearing valtszabad makes those nested calls skip the reorder while still running the
        ' button and ResetState lines below.
        If valtszabad Then
            valtszabad = False
            ' Index 0 is already on top, and -1 means nothing is selected.
            If ListBox1.SelectedIndex > 0 Then
                ' Clears slots 1 to 100 first, so that no stale entry survives past the new end of
                ' the list.
                For i = 1 To 100
                    If Form1.balot(i) <> "" Then Form1.balot(i) = ""
                Next

                If ListBox1.SelectedItem <> "" Then
                    ' Puts the chosen folder in slot 1 and the rest after it in list order. For
                    ' example, picking C in A, B, C gives C, A, B.
                    Form1.balot(1) = ListBox1.SelectedItem
                    ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)

                    For ii = 0 To ListBox1.Items.Count - 1
                        Form1.balot(ii + 2) = ListBox1.Items(ii)
                    Next
                Else
                    For ii = 0 To ListBox1.Items.Count - 1
                        Form1.balot(ii + 1) = ListBox1.Items(ii)
                    Next
                End If
                ' Rebuilds the list from balot, so it shows the new order.
                ListBox1.Items.Clear()
                For ii = 1 To 99
                    If Form1.balot(ii) <> "" Then ListBox1.Items.Add(Form1.balot(ii))
                Next

                ' Selects the new top entry. The nested event call sees valtszabad as False.
                ListBox1.SelectedIndex = 0
            Else
                ' With the top entry selected, or nothing selected, the list is copied into balot
                ' from slot 1 without clearing the slots after it.
                For ii = 0 To ListBox1.Items.Count - 1
                    Form1.balot(ii + 1) = ListBox1.Items(ii)
                Next
            End If

            valtszabad = True
        End If
        ' Button3 is enabled only when both lists have a selection. With Option Strict Off, a
        ' missing selection compares equal to an empty string.
        If ListBox1.SelectedItem <> "" And ListBox2.SelectedItem <> "" Then Button3.Enabled = True Else Button3.Enabled = False
        ' Any change of folder discards the previous result.
        ResetState()
        If BSlot1.Text <> "" Or InfoLabel1.Text <> "" Then Button4.Enabled = True Else Button4.Enabled = False

    End Sub
    ''' <summary>
    ''' Tracks Shift the same way as ListBox1.
    ''' </summary>
    Private Sub ListBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyDown
        If e.KeyCode = Keys.ShiftKey Then lenyom = True
    End Sub

    Private Sub ListBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyUp
        If e.KeyCode = Keys.ShiftKey Then lenyom = False
    End Sub

    ''' <summary>
    ''' Mirrors ListBox1_SelectedIndexChanged for the right list and Form1.jobbot, using the same
    ''' valtszabad guard.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Dim i, ii As Integer
        If valtszabad Then
            valtszabad = False
            If ListBox2.SelectedIndex > 0 Then
                For i = 1 To 100
                    If Form1.jobbot(i) <> "" Then Form1.jobbot(i) = ""
                Next

                If ListBox2.SelectedItem <> "" Then
                    Form1.jobbot(1) = ListBox2.SelectedItem
                    ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)

                    For ii = 0 To ListBox2.Items.Count - 1
                        Form1.jobbot(ii + 2) = ListBox2.Items(ii)
                    Next
                Else
                    For ii = 0 To ListBox2.Items.Count - 1
                        Form1.jobbot(ii + 1) = ListBox2.Items(ii)
                    Next
                End If
                ListBox2.Items.Clear()
                For ii = 1 To 99
                    If Form1.jobbot(ii) <> "" Then ListBox2.Items.Add(Form1.jobbot(ii))
                Next

                ListBox2.SelectedIndex = 0
            Else
                For ii = 0 To ListBox2.Items.Count - 1
                    Form1.jobbot(ii + 1) = ListBox2.Items(ii)
                Next
            End If

            valtszabad = True
        End If

        If ListBox1.SelectedItem <> "" And ListBox2.SelectedItem <> "" Then Button3.Enabled = True Else Button3.Enabled = False
        ResetState()
        If BSlot1.Text <> "" Or InfoLabel1.Text <> "" Then Button4.Enabled = True Else Button4.Enabled = False
    End Sub

    Private Sub VScrollBar1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VScrollBar1.MouseWheel

    End Sub

    ''' <summary>
    ''' val holds the shared offset. VScrollBar2 is moved to match so both bars stay in step before
    ''' the redraw.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        val = VScrollBar1.Value
        VScrollBar2.Value = val
        RefreshBoard()
    End Sub

    ''' <summary>
    ''' Returns the board to its top with no selection, and flips PictureBox1 between Fixed3D and
    ''' FixedSingle on each click.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim i As Integer
        val = 0
        VScrollBar1.Value = val
        VScrollBar2.Value = val
        ApplyPlaceholderImages()

        If PictureBox1.BorderStyle = BorderStyle.Fixed3D Then PictureBox1.BorderStyle = BorderStyle.FixedSingle Else PictureBox1.BorderStyle = BorderStyle.Fixed3D
        For i = 1 To 100000
            _selectedRight(i) = False
            _selectedLeft(i) = False
        Next
        hollenyom = 0

        befekete()
        RefreshBoard()

        VScrollBar1.Enabled = True
        VScrollBar2.Enabled = True

        ' Uses the same rule as ShowResult: i rows give a maximum of i + 9 - 25, or 0 with both
        ' bars disabled when that value is not positive.
        i = 1

        Do Until ListEntries(2, i) = ""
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

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' With nothing selected, RemoveAt(-1) raises an error that is skipped. Setting
        ' SelectedIndex to 0 on an empty list is skipped the same way.
        On Error Resume Next
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        ' After the removal the count is one lower, so Count + 1 is the last slot the list used
        ' before. When the selection change below lands on index 0, the handler copies the
        ' remaining items into balot from slot 1.
        Form1.balot(ListBox1.Items.Count + 1) = ""
        ' Here Button3 follows equal list lengths, not whether both lists have a selection.
        If ListBox1.Items.Count = ListBox2.Items.Count Then Button3.Enabled = True Else Button3.Enabled = False
        ListBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Mirrors Button5_Click for the right list and Form1.jobbot.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        On Error Resume Next
        ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
        Form1.jobbot(ListBox2.Items.Count + 1) = ""
        If ListBox1.Items.Count = ListBox2.Items.Count Then Button3.Enabled = True Else Button3.Enabled = False
        ListBox2.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Clicking the form background clears every selection flag, resets hollenyom and redraws the
    ''' board.
    ''' </summary>
    Private Sub Form9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Dim i As Integer
        For i = 1 To 100000
            _selectedRight(i) = False
            _selectedLeft(i) = False
        Next
        hollenyom = 0
        RefreshBoard()
        befekete()
    End Sub

    ''' <summary>
    ''' Sets lenyom on Shift, as the KeyDown handlers of the list boxes do.
    ''' </summary>
    Private Sub Form9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.ShiftKey Then lenyom = True
    End Sub

    ''' <summary>
    ''' Passes cell 1 and "b" to ToggleCellSelection for the BSlot1 control.
    ''' </summary>
    Private Sub B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSlot1.Click
        ToggleCellSelection(1, "b")
    End Sub


End Class
