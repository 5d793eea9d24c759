''' <summary>
''' Edits one entry of Form1's lists: its paths, each stored with a closing "¤" in szink
''' ("FELADAT"), szinkprogram ("PROGRAM") or becsmi ("BECS"), and its name. The entry's slot is
''' Form1.mire. Every change is written back at once, and the main window is redrawn.
''' </summary>
Public Class Form2
    ''' <summary>
    ''' melyik picks which of Form1's three list families visszair writes into. Any value other than
    ''' "FELADAT", "PROGRAM" or "BECS" writes nothing back, but the button states are still
    ''' refreshed.
    ''' </summary>
    Public melyik As String
    ''' <summary>
    ''' nev is stored next to the paths on every write-back, even when only the path list changed.
    ''' </summary>
    Public nev As String

    Private Sub visszair()
        ' Each item gets a trailing "¤": "C:\a" and "D:\b" become "C:\a¤D:\b¤", and an empty list
        ' stores "".
        Dim s As String = ""
        For Each elem As String In ListBox1.Items
            s = s & elem & "¤"
        Next
        Select Case melyik
            Case "FELADAT"
                Form1.szink(Form1.mire) = s
                Form1.TaskNames(Form1.mire) = nev
                Form1.irog1()
            Case "PROGRAM"
                Form1.szinkprogram(Form1.mire) = s
                Form1.PathItems(Form1.mire) = nev
                Form1.irog2()
            Case "BECS"
                Form1.becsmi(Form1.mire) = s
                Form1.becslist(Form1.mire) = nev
                Form1.irog3()
        End Select
        Form1.UpdateButtonStates()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            For Each f As String In OpenFileDialog1.FileNames
                ' Slashes become backslashes so stored paths use one separator.
                ListBox1.Items.Add(f.Replace("/", "\"))
            Next
            visszair()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK And FolderBrowserDialog1.SelectedPath <> "" Then
            ListBox1.Items.Add(FolderBrowserDialog1.SelectedPath.Replace("/", "\"))
            visszair()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If ListBox1.SelectedIndex > -1 Then
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
            ' Selecting the first item keeps a target for the next removal; an emptied list keeps
            ' no selection.
            If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0
            visszair()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' An empty name is ignored and the previous nev stays.
        If TextBox1.Text <> "" Then
            nev = TextBox1.Text
            Me.Text = "Szinkronizálás - " + nev
            visszair()
        End If
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Hide keeps the instance, and with it the list contents, for the next showing.
        Me.Hide()
    End Sub
End Class
