''' <summary>
''' Asks what to do with a file that already exists at the target. Form1's copy workers show it,
''' and on their threads "Form1" would be a new, empty instance, so the answer goes to the running
''' Form1 found among the open forms. 1 copies the source over the target, 2 copies the target
''' back, 3 skips the file. form5m tells which question it is: True for a newer target (eredmeny,
''' "always" in mindig), False for an older one (eredmeny1, mindig1).
''' </summary>
Public Class Form5

    ''' <summary>
    ''' The copy workers ask on their own threads; the question is shown with their texts on the
    ''' running Form1's thread, since Mono's drawing library cannot draw from two threads at once.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        Dim fo As Form1 = CType(Application.OpenForms("Form1"), Form1)
        If fo Is Nothing OrElse Not fo.InvokeRequired Then Return MyBase.ShowDialog()
        Return CType(fo.Invoke(Function()
                                   Dim kerdes As Form5 = My.Forms.Form5
                                   kerdes.Label1.Text = Label1.Text
                                   kerdes.Label2.Text = Label2.Text
                                   Return kerdes.ShowDialog()
                               End Function), DialogResult)
    End Function

    Private Sub valasz(ByVal mit As Integer)
        Dim fo As Form1 = CType(Application.OpenForms("Form1"), Form1)
        If fo.form5m Then
            fo.eredmeny = mit
            fo.mindig = CheckBox1.Checked
        Else
            fo.eredmeny1 = mit
            fo.mindig1 = CheckBox1.Checked
        End If
        CheckBox1.Checked = False
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        valasz(1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        valasz(2)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        valasz(3)
    End Sub
End Class
