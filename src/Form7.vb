''' <summary>
''' Lets the user manage named schedules whose settings live in Form1's parallel arrays, with
''' ListBox2 position p mapping to slot p+1. Each slot's path list is stored in Form1.idtart as
''' entries that each end in "¤". Selecting a schedule parses that string into ListBox1, and every
''' edit to the list rewrites idtart and then sets Form1.feladat to idtart plus ";". Adding,
''' renaming and deleting schedules keep ScheduleNames contiguous from slot 1, since ListBox2 is
''' rebuilt by reading up to the first empty name. Button13 fills in defaults for the slot and opens
''' idbe with that slot's timing, destination and filter settings.
''' </summary>
Public Class Form7
    ''' <summary>
    ''' Holds the path chosen by betolt or betolt1. betolt1 passes its result to Button11_Click only
    ''' through this field, and an empty value means nothing was chosen.
    ''' </summary>
    Dim filename As String

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' The edited slot is the list position plus one, the same mapping every handler here uses.
        ' It is stored in idbe.mi before any idbe control is filled.
        idbe.mi = ListBox2.SelectedIndex + 1

        ' Defaults are written back into Form1's arrays, not only into idbe, so the slot keeps
        ' them even if nothing is changed in idbe.
        If Form1.idozit(idbe.mi) = "" Then : Form1.idozit(idbe.mi) = "Naponta" : End If


        idbe.ComboBox1.Text = Form1.idozit(idbe.mi)
        ' Only the hour is stored, so it is shown with a fixed ":00": 7 becomes "7:00".
        idbe.ComboBox2.Text = Form1.Hours(idbe.mi) & ":00"
        ' Minutes are padded to two digits: 5 shows as "05", and 30 stays "30".
        If Form1.perc(idbe.mi) < 10 Then : idbe.ComboBox3.Text = "0" & Form1.perc(idbe.mi)
        Else : idbe.ComboBox3.Text = Form1.perc(idbe.mi) : End If
        idbe.CheckBox1.Checked = Form1.utana(idbe.mi)
        ' idbe gets the destination strings before the "C:\" defaults below are applied. It
        ' therefore receives the stored value, possibly empty, while the labels show the default.
        idbe.ritkment = Form1.hovamentritka(idbe.mi)
        idbe.gyakment = Form1.hovamentgyakori(idbe.mi)

        If Form1.hovamentritka(idbe.mi) = "" Then : Form1.hovamentritka(idbe.mi) = "C:\" : End If
        If Form1.hovamentgyakori(idbe.mi) = "" Then : Form1.hovamentgyakori(idbe.mi) = "C:\" : End If

        idbe.Label5.Text = "Mentés helye: " & Form1.hovamentritka(idbe.mi)
        idbe.Label1.Text = "Mentés helye: " & Form1.hovamentgyakori(idbe.mi)

        ' An interval of 0 is replaced by 1 before it reaches the NumericUpDown.
        If Form1.FrequentIntervals(idbe.mi) = 0 Then : Form1.FrequentIntervals(idbe.mi) = 1 : End If
        idbe.NumericUpDown1.Value = Form1.FrequentIntervals(idbe.mi)
        If Form1.FrequentUnits(idbe.mi) = "" Then : Form1.FrequentUnits(idbe.mi) = "Óránként" : End If
        idbe.ComboBox6.Text = Form1.FrequentUnits(idbe.mi)

        idbe.CheckBox2.Checked = Form1.RareEnabled(idbe.mi)
        idbe.CheckBox3.Checked = Form1.FrequentEnabled(idbe.mi)
        idbe.CheckBox1.Checked = Form1.utana(idbe.mi)

        ' An empty filter is built here. With Form1.CheckBox2 checked, it joins each checked
        ' elemek entry, read from slot 1 up to the first empty one, and gives each exactly one
        ' trailing ";". For example, checked "*.txt" and "*.doc;" give "*.txt;*.doc;". If
        ' CheckBox2 is unchecked, the filter becomes "*.*;". If nothing is checked, it stays
        ' empty.
        If Form1.Filters(idbe.mi) = "" Then : Form1.Filters(idbe.mi) = "" : If Form1.CheckBox2.Checked = True Then
                Dim iii As Integer = 1
                Do While Form1.elemek(iii) <> ""
                    If Form1.elemekch(iii) = True Then
                        Dim ze As String = Form1.elemek(iii)
                        If ze.Substring(Len(ze) - 1, 1) = ";" Then : Form1.Filters(idbe.mi) = Form1.Filters(idbe.mi) & Form1.elemek(iii)
                        Else : Form1.Filters(idbe.mi) = Form1.Filters(idbe.mi) & Form1.elemek(iii) & ";" : End If
                    End If
                    iii += 1
                Loop
            Else : Form1.Filters(idbe.mi) = "*.*;" : End If
            idbe.Label6.Text = Form1.Filters(idbe.mi)
        End If

        ' Set again outside the If so that a filter that was already stored is shown too.
        idbe.Label6.Text = Form1.Filters(idbe.mi)
        ' Show is modeless, so this handler returns at once while idbe stays open.
        idbe.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
       
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox5.Text = ""
        ' Panel6 is the inline name prompt. Button3 stays disabled until TextBox5 has text, so an
        ' empty name can't be added.
        Panel6.Visible = True
        TextBox5.Focus()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Panel6.Visible = False
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        If TextBox5.Text <> "" Then : Button3.Enabled = True
        Else : Button3.Enabled = False : End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim el As Double
        el = 1
        ' Takes the first empty name slot from 1. While names stay contiguous, that slot equals
        ' the new item's ListBox2 position plus one.
        Do While Form1.ScheduleNames(el) <> "" : el = el + 1 : Loop
        ' Selecting the new item raises ListBox2_SelectedIndexChanged, which loads its path list
        ' and enables the editing controls.
        Form1.ScheduleNames(el) = TextBox5.Text : ListBox2.Items.Add(TextBox5.Text) : ListBox2.SelectedItem = TextBox5.Text
        TextBox5.Text = "" : Panel6.Visible = False : TextBox5.Text = ""
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ' With no selection, SelectedItem is Nothing, which VB compares equal to "". The Else
        ' branch then clears and disables the editing controls.
        If ListBox2.SelectedItem <> "" Then
            ListBox1.Items.Clear()
            Dim s, s2 As String
            s = Form1.idtart(ListBox2.SelectedIndex + 1)
            ' Splits idtart on "¤": "C:\a¤D:\b¤" yields "C:\a" and "D:\b". Every entry, the last
            ' included, must end with "¤", or Substring fails once the text runs out.
            ' Button4_Click repeats this parse twice, so a format change must be made in every
            ' copy.
            Do While Len(s) <> 0
                s2 = ""
                Do While s.Substring(0, 1) <> "¤"
                    s2 = s2 & s.Substring(0, 1)
                    s = s.Substring(1)
                Loop
                s = s.Substring(1)
                ListBox1.Items.Add(s2)
            Loop
            TextBox1.Text = ListBox2.SelectedItem
            GroupBox4.Enabled = True
            ' Selecting the first path raises ListBox1_SelectedIndexChanged, which enables the
            ' remove and show buttons.
            If ListBox1.Items.Count > 0 Then : ListBox1.SelectedIndex = 0 : End If
            Button10.Enabled = True
        Else : TextBox1.Text = "" : GroupBox4.Enabled = False : ListBox1.Items.Clear() : Button10.Enabled = False : End If
    End Sub

    Sub betolt()
        On Error GoTo Err
        ' "*.*" is preset so that a dialog returning without a new name leaves it unchanged, and
        ' the check below then adds nothing.
        OpenFileDialog1.FileName = "*.*"
        OpenFileDialog1.Title = "Fájl hozzáadása"


        OpenFileDialog1.Filter = "Minden fájl (*.*)|*.*"

        OpenFileDialog1.ShowDialog()

        If OpenFileDialog1.FileName = "" Then : Exit Sub : End If
        If OpenFileDialog1.FileName = "*.*" Then : Exit Sub : End If
        Dim j As Integer
        ' Each returned file goes both into ListBox1 and into idtart with its "¤" terminator,
        ' which keeps the two in step. Forward slashes become backslashes first.
        For j = 0 To OpenFileDialog1.FileNames.Length - 1
            filename = OpenFileDialog1.FileNames(j).Replace("/", "\")

            If filename <> "" Then
                ListBox1.Items.Add(filename)
                Form1.idtart(ListBox2.SelectedIndex + 1) = Form1.idtart(ListBox2.SelectedIndex + 1) & filename & "¤"
            End If
        Next j

        Exit Sub
Err:
        ' Any failure in the method lands here. Files added before the failure stay in both lists.
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)

    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        betolt()
        
        ' Errors are ignored from here on, so moving past the last item leaves the selection where
        ' it is.
        On Error Resume Next
        ListBox1.SelectedIndex = ListBox1.SelectedIndex + 1
        ' feladat is refreshed after each change to idtart, as the whole list plus ";".
        Form1.feladat(ListBox2.SelectedIndex + 1) = Form1.idtart(ListBox2.SelectedIndex + 1) & ";"
    End Sub

    Sub betolt1()
        FolderBrowserDialog1.Description = "Válassza ki a hozzáadandó mappát!"

        On Error GoTo Err
        FolderBrowserDialog1.ShowDialog()

        filename = FolderBrowserDialog1.SelectedPath.Replace("/", "\")
        ' "D:\" is the reset value set below. An unchanged path yields no folder, and so does an
        ' actual choice of "D:\".
        If FolderBrowserDialog1.SelectedPath = "D:\" Then : filename = ""

        End If

        ' Resetting here makes the next call start from "D:\" and lets the check above detect an
        ' unchanged path.
        FolderBrowserDialog1.SelectedPath = "D:\"

        FolderBrowserDialog1.Description = ""
        Exit Sub
Err:
        MsgBox("Nem tudom betölteni a fájlt.", MsgBoxStyle.Critical)
        FolderBrowserDialog1.Description = ""
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        On Error Resume Next
        ' Cleared first so that a cancelled dialog or an error inside betolt1 leaves nothing to
        ' add.
        filename = ""
        betolt1()

        If filename <> "" Then
            ListBox1.Items.Add(filename)

            Form1.idtart(ListBox2.SelectedIndex + 1) = Form1.idtart(ListBox2.SelectedIndex + 1) & filename & "¤"

        End If
        ListBox1.SelectedItem = filename
        Form1.feladat(ListBox2.SelectedIndex + 1) = Form1.idtart(ListBox2.SelectedIndex + 1) & ";"
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Remove and show need a selected path. Nothing compares equal to "" here as well.
        If ListBox1.SelectedItem = "" Then
            Button9.Enabled = False
            Button7.Enabled = False
        Else
            Button9.Enabled = True
            Button7.Enabled = True
        End If
    End Sub

    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
     
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim sz As String = Form1.idtart(ListBox2.SelectedIndex + 1)
        Dim sz2 As String

        sz2 = ""
        ' Copies the entries before the selected one into sz2, then drops the selected entry and
        ' its "¤". ListBox1 is sorted, so the entry is found by its text, not by its list index.
        While Not sz.StartsWith(ListBox1.SelectedItem & "¤", StringComparison.Ordinal)
            While sz.Substring(0, 1) <> "¤" : sz2 = sz2 & sz.Substring(0, 1) : sz = sz.Substring(1) : End While
            sz2 = sz2 & "¤"
            sz = sz.Substring(1)
        End While

        ' Skips the selected entry and its "¤". For "A¤B¤C¤" with B selected, sz2 is "A¤" and sz
        ' becomes "C¤", so idtart becomes "A¤C¤". The selected text must appear in idtart as a
        ' whole entry, or these loops run off the end of the string.
        While sz.Substring(0, 1) <> "¤" : sz = sz.Substring(1) : End While
        sz = sz.Substring(1)

        Form1.idtart(ListBox2.SelectedIndex + 1) = sz2 & sz

        ' The item is removed only after idtart has been rewritten, because the search above needs
        ' SelectedItem.
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)

        ' Selecting the last remaining path keeps the remove and show buttons enabled while paths
        ' remain.
        If ListBox1.Items.Count > 0 Then : ListBox1.SelectedIndex = ListBox1.Items.Count - 1 : End If
        Form1.feladat(ListBox2.SelectedIndex + 1) = Form1.idtart(ListBox2.SelectedIndex + 1) & ";"
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If ListBox1.SelectedItem <> "" Then : megj()
        Else : MsgBox("Előszür jelöljön ki egy elemet!", MsgBoxStyle.Critical) : End If
    End Sub

    Private Sub megj()
        On Error GoTo Err
        ' Opens Explorer at the selected path in a new window. A failure to start it shows the
        ' message below.
        Shell("explorer /n, /e, " & ListBox1.SelectedItem, AppWinStyle.MaximizedFocus)
        Exit Sub
Err:    MsgBox("A program nem tudja megjeleníteni a kívánt helyet.", MsgBoxStyle.Critical)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim el As Integer = ListBox2.SelectedIndex + 1
        Dim b As Boolean = False
        Do While b = False
            ' The search starts at the selected task's slot and stops at the first id equal to the
            ' selected name, which is that slot's.
            If Form1.ScheduleNames(el) = ListBox2.SelectedItem Then : b = True : Else : el = el + 1 : End If
        Loop
        ' Only the name array changes; the slot's other settings stay in place.
        Form1.ScheduleNames(el) = TextBox1.Text : TextBox1.Text = Form1.ScheduleNames(el)
        el = 1
        ListBox2.Items.Clear()
        ' ListBox2 is rebuilt from slot 1 up to the first empty name. Selecting item 0 then
        ' reloads the first schedule's paths through ListBox2_SelectedIndexChanged.
        Do While Form1.ScheduleNames(el) <> "" : ListBox2.Items.Add(Form1.ScheduleNames(el)) : el = el + 1 : Loop
        If ListBox2.Items.Count > 0 Then : ListBox2.SelectedIndex = 0 : End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> "" Then : Button6.Enabled = True
        Else : Button6.Enabled = False : End If
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If MsgBox("Biztos benne, törli ezt az elemet?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim i As Integer
            ' Deleting shifts every parallel array down one slot, from the deleted slot up to slot
            ' 99, so all of them stay aligned with ScheduleNames. Any per-schedule array added to
            ' Form1 must be shifted here too, or its values would belong to the wrong schedule
            ' after a delete.
            For i = ListBox2.SelectedIndex + 1 To 98
                Form1.ScheduleNames(i) = Form1.ScheduleNames(i + 1)
                Form1.idtart(i) = Form1.idtart(i + 1)
                Form1.idozit(i) = Form1.idozit(i + 1)
                Form1.Hours(i) = Form1.Hours(i + 1)
                Form1.perc(i) = Form1.perc(i + 1)
                Form1.utana(i) = Form1.utana(i + 1)
                Form1.lastment(i) = Form1.lastment(i + 1)
                Form1.lastmentdate(i) = Form1.lastmentdate(i + 1)
                Form1.FrequentEnabled(i) = Form1.FrequentEnabled(i + 1)
                Form1.RareEnabled(i) = Form1.RareEnabled(i + 1)
                Form1.hovamentgyakori(i) = Form1.hovamentgyakori(i + 1)
                Form1.hovamentritka(i) = Form1.hovamentritka(i + 1)
                Form1.FrequentIntervals(i) = Form1.FrequentIntervals(i + 1)
                Form1.FrequentUnits(i) = Form1.FrequentUnits(i + 1)
                Form1.Filters(i) = Form1.Filters(i + 1)
                Form1.feladat(i) = Form1.feladat(i + 1)
                Form1.utora(i) = Form1.utora(i + 1)
            Next i
            Dim el As Integer = 1
            ListBox2.Items.Clear()
            Do While Form1.ScheduleNames(el) <> "" : ListBox2.Items.Add(Form1.ScheduleNames(el)) : el = el + 1 : Loop
            If ListBox2.Items.Count > 0 Then : ListBox2.SelectedIndex = 0 : End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the checked entries of two Form1 lists to the selected schedule's paths and loads
    ''' the result into the sorted ListBox1. It then removes duplicates, writes the list back to
    ''' idtart and loads it again, so that ListBox1 and idtart match.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim f As Integer = 1
        While Form1.TaskNames(f) <> ""
            If Form1.fich(f) = True Then
                ' szink and szinkprogram are appended as they are, so they must already be
                ' "¤"-terminated. TaskNames and PathItems are read from slot 1 up to the first
                ' empty entry.
                Form1.idtart(ListBox2.SelectedIndex + 1) = Form1.idtart(ListBox2.SelectedIndex + 1) & Form1.szink(f)
            End If
            f += 1
        End While

        f = 1
        While Form1.PathItems(f) <> ""
            If Form1.pich(f) = True Then
                Form1.idtart(ListBox2.SelectedIndex + 1) = Form1.idtart(ListBox2.SelectedIndex + 1) & Form1.szinkprogram(f)

            End If
            f += 1
        End While


        If ListBox2.SelectedItem <> "" Then
            ListBox1.Items.Clear()
            Dim s, s2 As String
            s = Form1.idtart(ListBox2.SelectedIndex + 1)
            Do While Len(s) <> 0
                s2 = ""
                Do While s.Substring(0, 1) <> "¤"
                    s2 = s2 & s.Substring(0, 1)
                    s = s.Substring(1)
                Loop
                s = s.Substring(1)
                ListBox1.Items.Add(s2)
            Loop
            TextBox1.Text = ListBox2.SelectedItem
            GroupBox4.Enabled = True
            If ListBox1.Items.Count > 0 Then : ListBox1.SelectedIndex = 0 : End If
            Button10.Enabled = True
        Else : TextBox1.Text = "" : GroupBox4.Enabled = False : ListBox1.Items.Clear() : Button10.Enabled = False : End If

        Dim k As Integer
        Dim toroltek As Integer = 0
        On Error GoTo jön
        ' ListBox1 is sorted, so duplicates sit next to each other. toroltek counts removals and
        ' shifts the index back. For example, with A, A, B: at k=0 the first A is removed and toroltek
        ' becomes 1, so k=1 compares items 0 and 1 (A and B). The bound comes from the starting
        ' count. Any error, including an index past the shrunken list, jumps to jön.
        For k = 0 To ListBox1.Items.Count - 2

            If ListBox1.Items(k - toroltek) = ListBox1.Items(k + 1 - toroltek) Then
                ListBox1.Items.Remove(ListBox1.Items(k - toroltek))
                toroltek = toroltek + 1
            End If

        Next k
        If ListBox1.Items.Count > 0 Then : ListBox1.SelectedIndex = 0 : End If


' Reached either normally or by any error above. idtart is rebuilt from ListBox1, so the stored
' order becomes the list's sorted order without duplicates.
jön:
        Form1.idtart(ListBox2.SelectedIndex + 1) = ""
        For k = 0 To ListBox1.Items.Count - 1

            Form1.idtart(ListBox2.SelectedIndex + 1) = Form1.idtart(ListBox2.SelectedIndex + 1) & ListBox1.Items(k) & "¤"
        Next k
        Form1.feladat(ListBox2.SelectedIndex + 1) = Form1.idtart(ListBox2.SelectedIndex + 1) & ";"


        ' Parsed once more so that ListBox1 and its selection reflect the rewritten idtart.
        If ListBox2.SelectedItem <> "" Then
            ListBox1.Items.Clear()
            Dim s, s2 As String
            s = Form1.idtart(ListBox2.SelectedIndex + 1)
            Do While Len(s) <> 0
                s2 = ""
                Do While s.Substring(0, 1) <> "¤"
                    s2 = s2 & s.Substring(0, 1)
                    s = s.Substring(1)
                Loop
                s = s.Substring(1)
                ListBox1.Items.Add(s2)
            Loop
            TextBox1.Text = ListBox2.SelectedItem
            GroupBox4.Enabled = True
            If ListBox1.Items.Count > 0 Then : ListBox1.SelectedIndex = 0 : End If
            Button10.Enabled = True
        Else : TextBox1.Text = "" : GroupBox4.Enabled = False : ListBox1.Items.Clear() : Button10.Enabled = False : End If
    End Sub

  
End Class
