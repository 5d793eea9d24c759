Public Class felhasznalok

    Dim i As Double
    ''' <summary>
    ''' Where the chosen names go: 1 the recipients of a sending (fajlkuld), 2 the senders of an
    ''' automatically downloaded file, 3 the senders of a place whose files are all received
    ''' (AutoDownloadListForm); other values make Button1 do nothing.
    ''' </summary>
    Public hova As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If hova = 1 Then 'fájlküldés
            For i = 0 To ListBox1.SelectedItems.Count - 1
                fajlkuld.ListBox1.Items.Add(ListBox1.SelectedItems(i))
            Next

            If fajlkuld.ListBox1.Items.Count > 0 Then
                ' Nothing equals an empty string here, so the first entry is selected when none
                ' is.
                If fajlkuld.ListBox1.SelectedItem = "" Then
                    fajlkuld.ListBox1.SelectedIndex = 0
                End If
            End If

            ' Any runtime error from here jumps to hiba1, so the list is still saved and the
            ' dialog hidden.
            On Error GoTo hiba1

            ' Only neighbouring equal entries are removed; duplicates separated by other entries
            ' stay.
            For i = 0 To fajlkuld.ListBox1.Items.Count - 2
                If fajlkuld.ListBox1.Items(i) = fajlkuld.ListBox1.Items(i + 1) Then
                    fajlkuld.ListBox1.Items.RemoveAt(i)
                End If
            Next

hiba1:

            Form1.fajlkuldmentesit()
            ' Closed, not hidden: under Mono a modal window ended by Hide leaves the others disabled.
            Close()
        End If

        If hova = 2 Then 'automatikusan letöltött fájl feladói
            For i = 0 To ListBox1.SelectedItems.Count - 1
                AutoDownloadListForm.ListBox2.Items.Add(ListBox1.SelectedItems(i))
            Next
            Close()
        End If

        If hova = 3 Then 'a helyek feladói
            For i = 0 To ListBox1.SelectedItems.Count - 1
                AutoDownloadListForm.ListBox4.Items.Add(ListBox1.SelectedItems(i))
            Next
            Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If My.Computer.Network.IsAvailable = True Then 'ha van net
            ' Cleared only when online, so without a connection the current list stays.
            ListBox1.Items.Clear()
            If Form1.FtpHost = "" Then 'ha nincs saját kiszolgáló
                fajlkuld.kozpontilista()
            ElseIf Form1.Protocol = "FTP" Then
                fajlkuld.sajatftplista()
            Else
                fajlkuld.sftplista()
            End If
        Else 'ha nincs net
            MsgBox("Csatlakozzon az internethez!", MsgBoxStyle.Critical)
            Exit Sub
        End If
    End Sub

    Private Sub felhasznalok_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
