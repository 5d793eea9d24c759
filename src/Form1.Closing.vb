' Saves settings on close, then either cancels the close and starts the eltuntet timer or ends the
' program, depending on the ElrejtToolStripMenuItem check. fajlkuld.ListBox1 round-trips through
' fajlkuldment as a count, then the items, each ended by "<>".
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        SaveConfig(honnanindul & "\szinkronizal.skr")


        If ElrejtToolStripMenuItem.Checked = True Then
            If Me.Visible = True Then
                ' The close is cancelled only while the form is visible, and opacity resets to 1
                ' before eltuntet runs.
                e.Cancel = True
                FadeLevel = 1
                Me.Opacity = FadeLevel
                eltuntet.Enabled = True
                Me.Update()
            Else
                NotifyIcon1.Visible = False
                Me.Update()
            End If
        Else
            ' Without the hide option, the tray icon is hidden and the program ends.
            NotifyIcon1.Visible = False
            Me.Update()
            End
        End If
    End Sub

    Sub fajlkuldmentesit()
        Dim i As Integer
        Dim RemoveItemsCount As Integer = 0
        fajlkuldment = ""
        On Error GoTo hiba

        ' Only adjacent duplicates are removed, and RemoveItemsCount shifts the indexes. For
        ' example, A,A,B becomes A,B and is saved as "2<>A<>B<>".
        For i = 0 To fajlkuld.ListBox1.Items.Count - 2

            If fajlkuld.ListBox1.Items(i - RemoveItemsCount) = fajlkuld.ListBox1.Items(i + 1 - RemoveItemsCount) Then
                fajlkuld.ListBox1.Items.Remove(fajlkuld.ListBox1.Items(i - RemoveItemsCount))
                RemoveItemsCount += 1
            End If
        Next
' Errors jump here, so the list is still saved as it stands.
hiba:

        fajlkuldment = fajlkuld.ListBox1.Items.Count & "<>"

        For i = 0 To fajlkuld.ListBox1.Items.Count - 1
            fajlkuldment = fajlkuldment & fajlkuld.ListBox1.Items(i) & "<>"
        Next
    End Sub

    Private Sub fajlkuldmutat()
        Dim z As Double
        RecipientListText = fajlkuldment
        Dim a As Double = CDbl(ReadPlkToken())
        fajlkuld.ListBox1.Items.Clear()
        ' Reads as many item tokens as the leading count, matching the fajlkuldmentesit format.
        For z = 0 To a - 1
            fajlkuld.ListBox1.Items.Add(ReadPlkToken())
        Next

    End Sub
    Sub beallitmutat()
        Dim z As Double
        RecipientListText = fajlkuldment
        Dim a As Double = CDbl(ReadPlkToken())
        fajlkuld.ListBox1.Items.Clear()
        For z = 0 To a - 1
            fajlkuld.ListBox1.Items.Add(ReadPlkToken())
        Next

    End Sub
End Class
