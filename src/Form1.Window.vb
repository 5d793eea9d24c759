Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub megjelenit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles megjelenit.Tick
        FadeLevel = FadeLevel + 0.05
        If FadeLevel >= 1 Then
            FadeLevel = 1
            megjelenit.Enabled = False
        End If
        Me.Opacity = FadeLevel
    End Sub

    ''' <summary>
    ''' Fades the window out; at the end it is hidden and lives on in the tray.
    ''' </summary>
    Private Sub eltuntet_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles eltuntet.Tick
        FadeLevel = FadeLevel - 0.05
        If FadeLevel <= 0 Then
            FadeLevel = 0
            eltuntet.Enabled = False
            Me.Hide()
        End If
        Me.Opacity = FadeLevel
    End Sub

    ''' <summary>
    ''' "Automatikus indítás a Windows-zal": the program's start entry for the current user.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Dim kulcs As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        If CheckBox1.Checked Then
            kulcs.SetValue("Szinkronizalas", Application.ExecutablePath)
        Else
            kulcs.DeleteValue("Szinkronizalas", False)
        End If
        kulcs.Close()
        autostart.Checked = CheckBox1.Checked
        autostart1.Checked = CheckBox1.Checked
    End Sub

    ''' <summary>
    ''' "Automatikus bejelentkezés": sajatfelhasznalo.skr gets the login line, or an empty line,
    ''' which makes the start show the login dialog.
    ''' </summary>
    Private Sub AutoLoginMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoLoginMenuItem.Click, ToolStripMenuItem7.Click
        AutoLoginMenuItem.Checked = Not AutoLoginMenuItem.Checked And felhasznalonev <> ""
        ToolStripMenuItem7.Checked = AutoLoginMenuItem.Checked
        If AutoLoginMenuItem.Checked Then
            sajatfelhasznalomentes(honnanindul & "\sajatfelhasznalo.skr")
        Else
            sajatfelhasznaloir("")
        End If
    End Sub

    ''' <summary>
    ''' Writes the line the start logs in with (sajatfelhasznalo.skr); an empty line shows the login
    ''' dialog at the start.
    ''' </summary>
    Public Sub sajatfelhasznaloir(ByVal sor As String)
        Dim fnum As Integer = FreeFile()
        FileOpen(fnum, honnanindul & "\sajatfelhasznalo.skr", OpenMode.Output)
        PrintLine(fnum, sor)
        FileClose(fnum)
    End Sub

    Private Sub ÚjFelhasználóToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÚjFelhasználóToolStripMenuItem.Click, ToolStripMenuItem8.Click
        ujfelhasznalomutat()
    End Sub

    Private Sub Jelmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Jelmod.Click, JelszóMódosításaToolStripMenuItem1.Click
        If felhasznalonev = "" Then
            MsgBox("Nincs bejelentkezve!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        jelszo.TextBox1.Text = ""
        jelszo.TextBox2.Text = ""
        jelszo.TextBox3.Text = ""
        jelszo.ShowDialog()
    End Sub

    Private Sub Panel1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.MouseEnter
        HoverPanel = "p1"
    End Sub

    Private Sub Panel2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel2.MouseEnter
        HoverPanel = "p2"
    End Sub

    Private Sub Panel3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel3.MouseEnter
        HoverPanel = "p3"
    End Sub

    ''' <summary>
    ''' The wheel scrolls the list under the mouse (HoverPanel) one row a notch.
    ''' </summary>
    Private Sub Form1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Select Case HoverPanel
            Case "p1"
                gorget(SyncScrollBar1, e.Delta)
                RefreshElementOptions()
            Case "p2"
                gorget(VerticalScrollBar2, e.Delta)
                irog1()
            Case "p3"
                gorget(ItemScrollBar, e.Delta)
                irog2()
            Case "p7"
                gorget(PanelVerticalScrollBar, e.Delta)
                irog3()
        End Select
    End Sub

    ''' <summary>
    ''' Moves a scroll bar one step against the wheel, within the values a drag can reach.
    ''' </summary>
    Private Sub gorget(ByVal sav As ScrollBar, ByVal delta As Integer)
        If sav.Enabled Then
            sav.Value = Math.Max(sav.Minimum, Math.Min(sav.Value - Math.Sign(delta), sav.Maximum - sav.LargeChange + 1))
        End If
    End Sub

    Private Sub MindigJelezze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MindigJelezzeToolStripMenuItem.Click, ToolStripMenuItem12.Click
        jelez = 1
        jelezmutat()
    End Sub

    Private Sub CsakAkkorJelezze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Click, ToolStripMenuItem13.Click
        jelez = 2
        jelezmutat()
    End Sub

    Private Sub SohaNeJelezze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SohaNeJelezzeToolStripMenuItem.Click, ToolStripMenuItem14.Click
        jelez = 3
        jelezmutat()
    End Sub

    ''' <summary>
    ''' Ticks the "Fájl letöltés" item of jelez on both menus: 1 always, 2 only for automatic
    ''' downloads, 3 never.
    ''' </summary>
    Private Sub jelezmutat()
        MindigJelezzeToolStripMenuItem.Checked = (jelez = 1)
        ToolStripMenuItem12.Checked = (jelez = 1)
        CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Checked = (jelez = 2)
        ToolStripMenuItem13.Checked = (jelez = 2)
        SohaNeJelezzeToolStripMenuItem.Checked = (jelez = 3)
        ToolStripMenuItem14.Checked = (jelez = 3)
    End Sub

    ''' <summary>
    ''' Ticks the "Automatikus fájl letöltése esetén" item of OverwriteMode on both menus: 1 overwrite,
    ''' 2 keep what is at the target.
    ''' </summary>
    Private Sub firesit()
        ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Checked = (OverwriteMode = 1)
        ToolStripMenuItem16.Checked = (OverwriteMode = 1)
        NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Checked = (OverwriteMode = 2)
        ToolStripMenuItem19.Checked = (OverwriteMode = 2)
    End Sub
End Class
