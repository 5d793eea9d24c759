''' <summary>
''' Edits two lists kept in Form1's parallel arrays: one in the autle arrays, shown by ListBox1 with
''' its senders in ListBox2, and one in the minden arrays, shown by ListBox3 with its senders in
''' ListBox4. Each list fills slots from index 1 up to the first slot whose name is empty. A handler
''' finds the selected entry's slot by scanning from 1 for the first name equal to the selected
''' text. Selecting an entry copies its slot into the checkboxes, label and sender list, and each
''' later edit writes straight back into that slot. Sender lists are stored as one string with each
''' name followed by "|".
''' </summary>
Public Class AutoDownloadListForm
    ''' <summary>
    ''' Folder picked by Button3 or Button10. Each resets it to "" first, so an empty value means no
    ''' folder was taken.
    ''' </summary>
    Dim filename As String
    ''' <summary>
    ''' Working text shared by the "|" splitting loops and by kovetkezoresz. Every user sets it just
    ''' before reading it, so nothing carries over between handlers.
    ''' </summary>
    Dim maradek As String
    ''' <summary>
    ''' Loads the settings of the selected ListBox1 entry. Setting CheckBox1 and CheckBox2 here
    ''' raises their handlers when the value changes, and they write the same value back into the
    ''' same slot.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim i As Double
        If ListBox1.SelectedItem <> "" Then
            Button1.Enabled = True
            ' The folder button stays off while CheckBox1 is checked, and CheckBox1_CheckedChanged
            ' keeps the same rule later.
            Button3.Enabled = Not CheckBox1.Checked
        Else
            Button1.Enabled = False
            Button3.Enabled = False
        End If
        i = 1
        ' Stops at the first match or the first empty name. With duplicate names only the first
        ' slot is ever reached, and a text not in the list lands on the empty slot just past the
        ' end.
        Do Until Form1.autle(i) = "" Or Form1.autle(i) = ListBox1.SelectedItem
            i = i + 1
        Loop
        CheckBox1.Checked = Form1.autlech(i)
        Label1.Text = "Letöltés helye: " + Form1.autlehely(i)
        CheckBox2.Checked = Form1.AutoSenderFilterOn(i)
        ListBox2.Items.Clear()
        maradek = Form1.autlefelh(i)
        ' Each name ends with "|". For "anna|bela|", InStr gives 5, so "anna" is added and "bela|"
        ' remains; the next pass adds "bela" and leaves "", which ends the loop.
        Do Until maradek = ""
            ListBox2.Items.Add(maradek.Substring(0, InStr(maradek, "|") - 1))
            maradek = maradek.Substring(InStr(maradek, "|"))
        Loop
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> "" Then
            Button2.Enabled = True
        Else
            Button2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Appends a new entry. Names are not checked against existing ones, so a duplicate gets its
    ''' own slot, but the lookups elsewhere reach only the first one.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim i As Double
        ListBox1.Items.Add(TextBox1.Text)
        i = 1
        ' The first empty name marks the end of the list, so the new entry goes right after the
        ' last one.
        Do While Form1.autle(i) <> ""
            i = i + 1
        Loop
        Form1.autle(i) = TextBox1.Text
        Form1.autlech(i) = CheckBox1.Checked
        Form1.autlehely(i) = "C:"
        Form1.autlefelh(i) = ""
        Form1.AutoSenderFilterOn(i) = False
        TextBox1.Text = ""
        ' Selecting index 0 raises ListBox1_SelectedIndexChanged, which loads the first entry's
        ' settings and enables its buttons.
        If ListBox1.SelectedIndex = -1 Then
            ListBox1.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected entry from the arrays and from ListBox1. The arrays are shifted before
    ''' the list box changes, because changing the selection reloads settings from the arrays.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Double
        i = 1
        Do Until Form1.autle(i) = "" OrElse ListBox1.SelectedItem = Form1.autle(i)
            i = i + 1
        Loop

        ' Each slot takes the next one's values until an empty name is copied down. For a, b, c,
        ' "" with b removed, slot 2 gets c and slot 3 gets "". The loop then stops at slot 4,
        ' leaving a, c, "".
        Do Until Form1.autle(i) = ""
            Form1.autle(i) = Form1.autle(i + 1)
            Form1.autlech(i) = Form1.autlech(i + 1)
            Form1.autlehely(i) = Form1.autlehely(i + 1)
            Form1.autlefelh(i) = Form1.autlefelh(i + 1)
            Form1.AutoSenderFilterOn(i) = Form1.AutoSenderFilterOn(i + 1)
            i = i + 1
        Loop
        If ListBox1.Items.Count > 1 Then
            ' Before the removal the selection moves to the item before it, so another item stays
            ' selected and its settings get loaded.
            If ListBox1.SelectedIndex > 0 Then
                ListBox1.SelectedIndex = ListBox1.SelectedIndex - 1
                ListBox1.Items.RemoveAt(ListBox1.SelectedIndex + 1)
            Else
                ' Removing the first of several items leaves nothing selected. Selecting index 0
                ' then loads the entry that was second, which is already shifted into slot 1.
                ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
                If ListBox1.Items.Count > 0 Then
                    ListBox1.SelectedIndex = 0
                End If
            End If
        Else
            ' The only item is removed, so the list is empty and the count check below is false,
            ' leaving nothing selected.
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
            If ListBox1.Items.Count > 0 Then
                ListBox1.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps Button3 in step with the checkbox and stores the value in the selected entry's autlech
    ''' slot.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim a As Double
        If CheckBox1.Checked = True Then
            Button3.Enabled = False
        Else
            ' Button3 comes back only when an entry is selected.
            If ListBox1.SelectedItem <> "" Then
                Button3.Enabled = True
            End If
        End If
        a = 1
        Do Until Form1.autle(a) = "" OrElse ListBox1.SelectedItem = Form1.autle(a)
            a = a + 1
        Loop
        ' With no matching entry, the search stops at the empty end slot and the value is written
        ' there.
        Form1.autlech(a) = CheckBox1.Checked
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        filename = ""
        On Error GoTo err
        ' The dialog opens at "D:\". Cancelling leaves that path unchanged, so it counts as no
        ' choice, and so does choosing "D:\" itself.
        FolderBrowserDialog1.SelectedPath = "D:\"
        FolderBrowserDialog1.ShowDialog()
        filename = FolderBrowserDialog1.SelectedPath
        If FolderBrowserDialog1.SelectedPath = "D:\" Then
            filename = ""
        End If
        ' Reset so that the next opening of the dialog starts from the same folder.
        FolderBrowserDialog1.SelectedPath = "D:\"
        If filename <> "" Then
            Label1.Text = "Letöltés helye: " + filename
            Dim a As Double
            a = 1
            Do Until Form1.autle(a) = "" Or Form1.autle(a) = ListBox1.SelectedItem
                a = a + 1
            Loop
            Form1.autlehely(a) = filename
        End If
        Exit Sub
' Any run-time error after On Error, in the dialog or the search, ends up here with a critical
' message box. The stored folder stays as it was if the error came before the write.
err:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Fills the felhasznalok dialog with the names in Form1.fajlkuldment and shows it modally with
    ''' hova set to 2.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        felhasznalok.hova = 2
        ' The stored text is read as a count followed by that many names. Each part ends with
        ' "<>", and each call to kovetkezoresz reads the next part.
        felhasznalok.ListBox1.Items.Clear()
        maradek = Form1.fajlkuldment
        Dim b As Double
        Dim c As Integer
        ' The first kovetkezoresz call gives the count, and each call in the loop gives one name.
        For b = 0 To CDbl(kovetkezoresz()) - 1
            felhasznalok.ListBox1.Items.Add(kovetkezoresz())
        Next
        ' ShowDialog blocks until the dialog closes, so the code below reads ListBox2 as it stands
        ' afterwards.
        felhasznalok.ShowDialog()
        Dim i As Double
        i = 1
        Do Until Form1.autle(i) = "" OrElse ListBox1.SelectedItem = Form1.autle(i)
            i = i + 1
        Loop
        ' Rebuilds the stored sender text from ListBox2. Items anna and bela give "anna|bela|",
        ' the form that the loop in ListBox1_SelectedIndexChanged splits.
        Form1.autlefelh(i) = ""
        For c = 0 To ListBox2.Items.Count - 1
            Form1.autlefelh(i) = Form1.autlefelh(i) & ListBox2.Items.Item(c) & "|"
        Next
    End Sub

    ''' <summary>
    ''' This returns the text of maradek up to the next "&lt;&gt;" and removes both that text and the
    ''' "&lt;&gt;" from maradek. For example, "2&lt;&gt;anna&lt;&gt;" gives "2" and leaves
    ''' "anna&lt;&gt;".
    ''' </summary>
    Private Function kovetkezoresz()
        Dim s As String
        s = ""
        ' This keeps going until "<>" is reached. fajlkuldmentesit writes every part with its
        ' ending "<>"; a part without one would make Substring throw.
        Do Until maradek.Substring(0, 2) = "<>"
            ' Copies one character at a time and drops it from maradek, so maradek always starts
            ' at the unread text.
            s = s & maradek.Substring(0, 1)
            maradek = maradek.Substring(1)
        Loop
        ' Drops the "<>" itself so that the next call starts at the following part.
        maradek = maradek.Substring(2)
        Return s
    End Function

    ''' <summary>
    ''' Removes the selected sender from ListBox2 and then stores the remaining senders for the
    ''' selected ListBox1 entry.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ListBox2.SelectedIndex > -1 Then
            If ListBox2.Items.Count >= 2 Then
                ' After the first of several items is removed, index 0 is selected again. The next
                ' check below needs an index above 0, so it does nothing in that case.
                If ListBox2.SelectedIndex = 0 Then
                    ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
                    ListBox2.SelectedIndex = 0
                End If
                If ListBox2.SelectedIndex > 0 Then
                    ' The selection moves up before the removal so that an item stays selected, as
                    ' in Button1_Click.
                    ListBox2.SelectedIndex = ListBox2.SelectedIndex - 1
                    ListBox2.Items.RemoveAt(ListBox2.SelectedIndex + 1)
                End If
            Else
                ' There is only one item, so removing it leaves ListBox2 empty.
                ListBox2.Items.RemoveAt(ListBox2.SelectedIndex)
            End If
        End If
        '---------------------------azonos ezzel------------------------------------------
        Dim i As Double
        i = 1
        Do Until Form1.autle(i) = "" OrElse ListBox1.SelectedItem = Form1.autle(i)
            i = i + 1
        Loop
        ' Same rebuild as at the end of Button4_Click. An empty ListBox2 stores "".
        Form1.autlefelh(i) = ""
        Dim b As Integer
        For b = 0 To ListBox2.Items.Count - 1
            Form1.autlefelh(i) = Form1.autlefelh(i) & ListBox2.Items.Item(b) & "|"
        Next
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        If ListBox2.SelectedIndex > -1 Then
            Button7.Enabled = True
        Else
            Button7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected ListBox3 entry. The five minden arrays are shifted down first, the same
    ''' way Button1_Click shifts the autle arrays.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim i As Double
        i = 1
        Do Until Form1.minden(i) = "" OrElse ListBox3.SelectedItem = Form1.minden(i)
            i = i + 1
        Loop

        Do Until Form1.minden(i) = ""
            Form1.minden(i) = Form1.minden(i + 1)
            Form1.mindenfel(i) = Form1.mindenfel(i + 1)
            Form1.mindenfelc(i) = Form1.mindenfelc(i + 1)
            Form1.mindenhely(i) = Form1.mindenhely(i + 1)
            Form1.mindenforras(i) = Form1.mindenforras(i + 1)
            i = i + 1
        Loop

        ' The list box change comes after the shift, so any reload raised by the new selection
        ' reads the shifted arrays.
        If ListBox3.SelectedIndex > -1 Then
            If ListBox3.Items.Count >= 2 Then
                If ListBox3.SelectedIndex = 0 Then
                    ListBox3.Items.RemoveAt(ListBox3.SelectedIndex)
                    ListBox3.SelectedIndex = 0
                End If
                If ListBox3.SelectedIndex > 0 Then
                    ListBox3.SelectedIndex = ListBox3.SelectedIndex - 1
                    ListBox3.Items.RemoveAt(ListBox3.SelectedIndex + 1)
                End If
            Else
                ListBox3.Items.RemoveAt(ListBox3.SelectedIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected sender from ListBox4 by the same steps as Button7_Click, then stores
    ''' the rest in mindenfel of the selected ListBox3 entry.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If ListBox4.SelectedIndex > -1 Then
            If ListBox4.Items.Count >= 2 Then
                If ListBox4.SelectedIndex = 0 Then
                    ListBox4.Items.RemoveAt(ListBox4.SelectedIndex)
                    ListBox4.SelectedIndex = 0
                End If
                If ListBox4.SelectedIndex > 0 Then
                    ListBox4.SelectedIndex = ListBox4.SelectedIndex - 1
                    ListBox4.Items.RemoveAt(ListBox4.SelectedIndex + 1)
                End If
            Else
                ListBox4.Items.RemoveAt(ListBox4.SelectedIndex)
            End If
        End If
        '---------------------------azonos ezzel------------------------------------------
        Dim i As Double
        i = 1
        Do Until Form1.minden(i) = "" OrElse ListBox3.SelectedItem = Form1.minden(i)
            i = i + 1
        Loop
        ' Each item is joined as "name|", the format that ListBox3_SelectedIndexChanged splits.
        Form1.mindenfel(i) = ""
        Dim b As Integer
        For b = 0 To ListBox4.Items.Count - 1
            Form1.mindenfel(i) = Form1.mindenfel(i) & ListBox4.Items.Item(b) & "|"
        Next
    End Sub

    ''' <summary>
    ''' Loads the selected ListBox3 entry. Setting CheckBox3 and CheckBox4 raises their handlers on
    ''' a change, and they write the loaded values back into the same slot.
    ''' </summary>
    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        Dim i As Double
        If ListBox3.SelectedItem <> "" Then
            Button9.Enabled = True
            Button10.Enabled = Not CheckBox3.Checked
        Else
            Button9.Enabled = False
            Button10.Enabled = False
        End If
        i = 1
        ' Same search as elsewhere with the two tests swapped. Or evaluates both, so the result is
        ' the same.
        Do Until Form1.minden(i) = ListBox3.SelectedItem Or Form1.minden(i) = ""
            i = i + 1
        Loop
        CheckBox4.Checked = Form1.mindenfelc(i)
        CheckBox3.Checked = Form1.mindenforras(i)
        ListBox4.Items.Clear()
        maradek = Form1.mindenfel(i)
        Do Until maradek = ""
            ListBox4.Items.Add(maradek.Substring(0, InStr(maradek, "|") - 1))
            maradek = maradek.Substring(InStr(maradek, "|"))
        Loop
        Label2.Text = "Letöltés helye: " + Form1.mindenhely(i)
    End Sub

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        If ListBox4.SelectedIndex > -1 Then
            Button8.Enabled = True
        Else
            Button8.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same as Button4_Click for the second list. Here hova is 3, and after the dialog closes
    ''' ListBox4 is joined into mindenfel of the selected ListBox3 entry.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        felhasznalok.hova = 3
        felhasznalok.ListBox1.Items.Clear()
        maradek = Form1.fajlkuldment
        Dim b As Double
        Dim c As Integer
        For b = 0 To CDbl(kovetkezoresz()) - 1
            felhasznalok.ListBox1.Items.Add(kovetkezoresz())
        Next
        felhasznalok.ShowDialog()
        Dim i As Double
        i = 1
        Do Until Form1.minden(i) = "" OrElse ListBox3.SelectedItem = Form1.minden(i)
            i = i + 1
        Loop
        Form1.mindenfel(i) = ""
        For c = 0 To ListBox4.Items.Count - 1
            Form1.mindenfel(i) = Form1.mindenfel(i) & ListBox4.Items.Item(c) & "|"
        Next
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If TextBox2.Text <> "" Then
            Button5.Enabled = True
        Else
            Button5.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Appends a new ListBox3 entry in the first empty minden slot, right after the last entry.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ListBox3.Items.Add(TextBox2.Text)
        Dim i As Double
        i = 1
        Do While Form1.minden(i) <> ""
            i = i + 1
        Loop
        ' As a new entry above, a new source starts with the download location "C:", no senders
        ' and the sender filter off.
        Form1.minden(i) = TextBox2.Text
        Form1.mindenforras(i) = CheckBox3.Checked
        Form1.mindenhely(i) = "C:"
        Form1.mindenfel(i) = ""
        Form1.mindenfelc(i) = False
        TextBox2.Text = ""
        ' As in Button2_Click, selecting index 0 loads the first entry when nothing was selected.
        If ListBox3.SelectedIndex = -1 Then
            ListBox3.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Stores the checkbox in AutoSenderFilterOn of the selected ListBox1 entry. The value loaded
    ''' at selection time also comes back through here.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        Dim i As Double
        i = 1
        Do Until Form1.autle(i) = "" OrElse ListBox1.SelectedItem = Form1.autle(i)
            i = i + 1
        Loop
        Form1.AutoSenderFilterOn(i) = CheckBox2.Checked
    End Sub

    ''' <summary>
    ''' Stores the checkbox in mindenfelc of the selected ListBox3 entry.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Dim i As Double
        i = 1
        Do Until Form1.minden(i) = "" OrElse ListBox3.SelectedItem = Form1.minden(i)
            i = i + 1
        Loop
        Form1.mindenfelc(i) = CheckBox4.Checked
    End Sub

    ''' <summary>
    ''' Same folder choice as Button3_Click, but written to mindenhely of the selected ListBox3
    ''' entry and shown in Label2. "D:\" and cancelling again count as no choice.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        filename = ""
        On Error GoTo err
        FolderBrowserDialog1.SelectedPath = "D:\"
        FolderBrowserDialog1.ShowDialog()
        filename = FolderBrowserDialog1.SelectedPath
        If FolderBrowserDialog1.SelectedPath = "D:\" Then
            filename = ""
        End If
        FolderBrowserDialog1.SelectedPath = "D:\"
        If filename <> "" Then
            Label2.Text = "Letöltés helye: " + filename
            Dim a As Double
            a = 1
            Do Until Form1.minden(a) = "" Or Form1.minden(a) = ListBox3.SelectedItem
                a = a + 1
            Loop
            Form1.mindenhely(a) = filename
        End If
        Exit Sub
err:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
    End Sub

    ''' <summary>
    ''' Mirrors CheckBox1_CheckedChanged for ListBox3: Button10 stays off while the box is checked,
    ''' and the value goes to mindenforras.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        Dim a As Double
        If CheckBox3.Checked = True Then
            Button10.Enabled = False
        Else
            If ListBox3.SelectedItem <> "" Then
                Button10.Enabled = True
            End If
        End If
        a = 1
        Do Until Form1.minden(a) = "" OrElse ListBox3.SelectedItem = Form1.minden(a)
            a = a + 1
        Loop
        Form1.mindenforras(a) = CheckBox3.Checked
    End Sub
End Class
