Partial Class Form9
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form9))
        Me.BSlot1 = New System.Windows.Forms.Label
        Me.BSlot2 = New System.Windows.Forms.Label
        Me.BSlot4 = New System.Windows.Forms.Label
        Me.BSlot3 = New System.Windows.Forms.Label
        Me.BSlot8 = New System.Windows.Forms.Label
        Me.BSlot7 = New System.Windows.Forms.Label
        Me.BSlot6 = New System.Windows.Forms.Label
        Me.BSlot5 = New System.Windows.Forms.Label
        Me.BSlot16 = New System.Windows.Forms.Label
        Me.BSlot15 = New System.Windows.Forms.Label
        Me.BSlot14 = New System.Windows.Forms.Label
        Me.BSlot13 = New System.Windows.Forms.Label
        Me.BSlot12 = New System.Windows.Forms.Label
        Me.BSlot11 = New System.Windows.Forms.Label
        Me.BSlot10 = New System.Windows.Forms.Label
        Me.BSlot9 = New System.Windows.Forms.Label
        Me.BSlot25 = New System.Windows.Forms.Label
        Me.BSlot24 = New System.Windows.Forms.Label
        Me.BSlot23 = New System.Windows.Forms.Label
        Me.BSlot22 = New System.Windows.Forms.Label
        Me.BSlot21 = New System.Windows.Forms.Label
        Me.BSlot20 = New System.Windows.Forms.Label
        Me.BSlot19 = New System.Windows.Forms.Label
        Me.BSlot18 = New System.Windows.Forms.Label
        Me.BSlot17 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.VScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.ExtraLabel25 = New System.Windows.Forms.Label
        Me.ExtraLabel24 = New System.Windows.Forms.Label
        Me.ExtraLabel23 = New System.Windows.Forms.Label
        Me.ExtraLabel22 = New System.Windows.Forms.Label
        Me.ExtraLabel21 = New System.Windows.Forms.Label
        Me.ExtraLabel20 = New System.Windows.Forms.Label
        Me.InfoLabel19 = New System.Windows.Forms.Label
        Me.InfoLabel18 = New System.Windows.Forms.Label
        Me.InfoLabel17 = New System.Windows.Forms.Label
        Me.InfoLabel16 = New System.Windows.Forms.Label
        Me.InfoLabel15 = New System.Windows.Forms.Label
        Me.InfoLabel14 = New System.Windows.Forms.Label
        Me.InfoLabel13 = New System.Windows.Forms.Label
        Me.InfoLabel12 = New System.Windows.Forms.Label
        Me.InfoLabel11 = New System.Windows.Forms.Label
        Me.InfoLabel10 = New System.Windows.Forms.Label
        Me.InfoLabel9 = New System.Windows.Forms.Label
        Me.InfoLabel8 = New System.Windows.Forms.Label
        Me.InfoLabel7 = New System.Windows.Forms.Label
        Me.InfoLabel6 = New System.Windows.Forms.Label
        Me.InfoLabel5 = New System.Windows.Forms.Label
        Me.InfoLabel4 = New System.Windows.Forms.Label
        Me.InfoLabel3 = New System.Windows.Forms.Label
        Me.InfoLabel2 = New System.Windows.Forms.Label
        Me.InfoLabel1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PhotoBox25 = New System.Windows.Forms.PictureBox
        Me.PhotoBox24 = New System.Windows.Forms.PictureBox
        Me.PhotoBox23 = New System.Windows.Forms.PictureBox
        Me.PhotoBox22 = New System.Windows.Forms.PictureBox
        Me.PhotoBox21 = New System.Windows.Forms.PictureBox
        Me.PhotoBox20 = New System.Windows.Forms.PictureBox
        Me.PhotoBox19 = New System.Windows.Forms.PictureBox
        Me.PhotoBox18 = New System.Windows.Forms.PictureBox
        Me.PhotoBox17 = New System.Windows.Forms.PictureBox
        Me.PhotoBox16 = New System.Windows.Forms.PictureBox
        Me.PhotoBox15 = New System.Windows.Forms.PictureBox
        Me.PhotoBox14 = New System.Windows.Forms.PictureBox
        Me.PhotoBox13 = New System.Windows.Forms.PictureBox
        Me.PhotoBox12 = New System.Windows.Forms.PictureBox
        Me.PhotoBox11 = New System.Windows.Forms.PictureBox
        Me.PhotoBox10 = New System.Windows.Forms.PictureBox
        Me.PhotoBox9 = New System.Windows.Forms.PictureBox
        Me.PhotoBox8 = New System.Windows.Forms.PictureBox
        Me.PhotoBox7 = New System.Windows.Forms.PictureBox
        Me.PhotoBox6 = New System.Windows.Forms.PictureBox
        Me.PhotoBox5 = New System.Windows.Forms.PictureBox
        Me.PhotoBox4 = New System.Windows.Forms.PictureBox
        Me.PhotoBox3 = New System.Windows.Forms.PictureBox
        Me.SecondPreview = New System.Windows.Forms.PictureBox
        Me.FirstPreview = New System.Windows.Forms.PictureBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.modpan = New System.Windows.Forms.Panel
        Me.modositva = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.SzinkronizálásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÖsszehasonlításToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SzinkronizálásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BalOldalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TallózásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TörlésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JobbOldalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TallózásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TörlésToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BeállításokToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalNyílToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EgyenlőToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JobbNyílToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModeJMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModeBMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KijelöltFájlokTörléseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KijelöltToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.JobbraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÜresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BalraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MegfordítToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BezárásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeállításokToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SecondMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ThirdMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.folyamat = New System.Windows.Forms.ToolStripStatusLabel
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.CompareWorker = New System.ComponentModel.BackgroundWorker
        Me.ProgressTimer = New System.Windows.Forms.Timer(Me.components)
        Me.CopyWorker = New System.ComponentModel.BackgroundWorker
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PhotoBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PhotoBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecondPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.modpan.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BSlot1
        '
        Me.BSlot1.BackColor = System.Drawing.Color.White
        Me.BSlot1.Location = New System.Drawing.Point(21, 10)
        Me.BSlot1.Name = "B1"
        Me.BSlot1.Size = New System.Drawing.Size(454, 19)
        Me.BSlot1.TabIndex = 0
        Me.BSlot1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot2
        '
        Me.BSlot2.Location = New System.Drawing.Point(21, 30)
        Me.BSlot2.Name = "B2"
        Me.BSlot2.Size = New System.Drawing.Size(454, 19)
        Me.BSlot2.TabIndex = 1
        Me.BSlot2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot4
        '
        Me.BSlot4.Location = New System.Drawing.Point(21, 70)
        Me.BSlot4.Name = "B4"
        Me.BSlot4.Size = New System.Drawing.Size(454, 19)
        Me.BSlot4.TabIndex = 3
        Me.BSlot4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot3
        '
        Me.BSlot3.Location = New System.Drawing.Point(21, 50)
        Me.BSlot3.Name = "B3"
        Me.BSlot3.Size = New System.Drawing.Size(454, 19)
        Me.BSlot3.TabIndex = 2
        Me.BSlot3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot8
        '
        Me.BSlot8.Location = New System.Drawing.Point(21, 150)
        Me.BSlot8.Name = "B8"
        Me.BSlot8.Size = New System.Drawing.Size(454, 19)
        Me.BSlot8.TabIndex = 7
        Me.BSlot8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot7
        '
        Me.BSlot7.Location = New System.Drawing.Point(21, 130)
        Me.BSlot7.Name = "B7"
        Me.BSlot7.Size = New System.Drawing.Size(454, 19)
        Me.BSlot7.TabIndex = 6
        Me.BSlot7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot6
        '
        Me.BSlot6.Location = New System.Drawing.Point(21, 110)
        Me.BSlot6.Name = "B6"
        Me.BSlot6.Size = New System.Drawing.Size(454, 19)
        Me.BSlot6.TabIndex = 5
        Me.BSlot6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot5
        '
        Me.BSlot5.Location = New System.Drawing.Point(21, 90)
        Me.BSlot5.Name = "B5"
        Me.BSlot5.Size = New System.Drawing.Size(454, 19)
        Me.BSlot5.TabIndex = 4
        Me.BSlot5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot16
        '
        Me.BSlot16.Location = New System.Drawing.Point(21, 310)
        Me.BSlot16.Name = "B16"
        Me.BSlot16.Size = New System.Drawing.Size(454, 19)
        Me.BSlot16.TabIndex = 15
        Me.BSlot16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot15
        '
        Me.BSlot15.Location = New System.Drawing.Point(21, 290)
        Me.BSlot15.Name = "B15"
        Me.BSlot15.Size = New System.Drawing.Size(454, 19)
        Me.BSlot15.TabIndex = 14
        Me.BSlot15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot14
        '
        Me.BSlot14.Location = New System.Drawing.Point(21, 270)
        Me.BSlot14.Name = "B14"
        Me.BSlot14.Size = New System.Drawing.Size(454, 19)
        Me.BSlot14.TabIndex = 13
        Me.BSlot14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot13
        '
        Me.BSlot13.Location = New System.Drawing.Point(21, 250)
        Me.BSlot13.Name = "B13"
        Me.BSlot13.Size = New System.Drawing.Size(454, 19)
        Me.BSlot13.TabIndex = 12
        Me.BSlot13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot12
        '
        Me.BSlot12.Location = New System.Drawing.Point(21, 230)
        Me.BSlot12.Name = "B12"
        Me.BSlot12.Size = New System.Drawing.Size(454, 19)
        Me.BSlot12.TabIndex = 11
        Me.BSlot12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot11
        '
        Me.BSlot11.Location = New System.Drawing.Point(21, 210)
        Me.BSlot11.Name = "B11"
        Me.BSlot11.Size = New System.Drawing.Size(454, 19)
        Me.BSlot11.TabIndex = 10
        Me.BSlot11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot10
        '
        Me.BSlot10.Location = New System.Drawing.Point(21, 190)
        Me.BSlot10.Name = "B10"
        Me.BSlot10.Size = New System.Drawing.Size(454, 19)
        Me.BSlot10.TabIndex = 9
        Me.BSlot10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot9
        '
        Me.BSlot9.Location = New System.Drawing.Point(21, 170)
        Me.BSlot9.Name = "B9"
        Me.BSlot9.Size = New System.Drawing.Size(454, 19)
        Me.BSlot9.TabIndex = 8
        Me.BSlot9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot25
        '
        Me.BSlot25.Location = New System.Drawing.Point(21, 490)
        Me.BSlot25.Name = "B25"
        Me.BSlot25.Size = New System.Drawing.Size(454, 19)
        Me.BSlot25.TabIndex = 24
        Me.BSlot25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot24
        '
        Me.BSlot24.Location = New System.Drawing.Point(21, 470)
        Me.BSlot24.Name = "B24"
        Me.BSlot24.Size = New System.Drawing.Size(454, 19)
        Me.BSlot24.TabIndex = 23
        Me.BSlot24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot23
        '
        Me.BSlot23.Location = New System.Drawing.Point(21, 450)
        Me.BSlot23.Name = "B23"
        Me.BSlot23.Size = New System.Drawing.Size(454, 19)
        Me.BSlot23.TabIndex = 22
        Me.BSlot23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot22
        '
        Me.BSlot22.Location = New System.Drawing.Point(21, 430)
        Me.BSlot22.Name = "B22"
        Me.BSlot22.Size = New System.Drawing.Size(454, 19)
        Me.BSlot22.TabIndex = 21
        Me.BSlot22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot21
        '
        Me.BSlot21.Location = New System.Drawing.Point(21, 410)
        Me.BSlot21.Name = "B21"
        Me.BSlot21.Size = New System.Drawing.Size(454, 19)
        Me.BSlot21.TabIndex = 20
        Me.BSlot21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot20
        '
        Me.BSlot20.Location = New System.Drawing.Point(21, 390)
        Me.BSlot20.Name = "B20"
        Me.BSlot20.Size = New System.Drawing.Size(454, 19)
        Me.BSlot20.TabIndex = 19
        Me.BSlot20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot19
        '
        Me.BSlot19.Location = New System.Drawing.Point(21, 370)
        Me.BSlot19.Name = "B19"
        Me.BSlot19.Size = New System.Drawing.Size(454, 19)
        Me.BSlot19.TabIndex = 18
        Me.BSlot19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot18
        '
        Me.BSlot18.Location = New System.Drawing.Point(21, 350)
        Me.BSlot18.Name = "B18"
        Me.BSlot18.Size = New System.Drawing.Size(454, 19)
        Me.BSlot18.TabIndex = 17
        Me.BSlot18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BSlot17
        '
        Me.BSlot17.Location = New System.Drawing.Point(21, 330)
        Me.BSlot17.Name = "B17"
        Me.BSlot17.Size = New System.Drawing.Size(454, 19)
        Me.BSlot17.TabIndex = 16
        Me.BSlot17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.VScrollBar1)
        Me.Panel1.Controls.Add(Me.BSlot25)
        Me.Panel1.Controls.Add(Me.BSlot24)
        Me.Panel1.Controls.Add(Me.BSlot23)
        Me.Panel1.Controls.Add(Me.BSlot22)
        Me.Panel1.Controls.Add(Me.BSlot21)
        Me.Panel1.Controls.Add(Me.BSlot20)
        Me.Panel1.Controls.Add(Me.BSlot19)
        Me.Panel1.Controls.Add(Me.BSlot18)
        Me.Panel1.Controls.Add(Me.BSlot17)
        Me.Panel1.Controls.Add(Me.BSlot16)
        Me.Panel1.Controls.Add(Me.BSlot15)
        Me.Panel1.Controls.Add(Me.BSlot14)
        Me.Panel1.Controls.Add(Me.BSlot13)
        Me.Panel1.Controls.Add(Me.BSlot12)
        Me.Panel1.Controls.Add(Me.BSlot11)
        Me.Panel1.Controls.Add(Me.BSlot10)
        Me.Panel1.Controls.Add(Me.BSlot9)
        Me.Panel1.Controls.Add(Me.BSlot8)
        Me.Panel1.Controls.Add(Me.BSlot7)
        Me.Panel1.Controls.Add(Me.BSlot6)
        Me.Panel1.Controls.Add(Me.BSlot5)
        Me.Panel1.Controls.Add(Me.BSlot4)
        Me.Panel1.Controls.Add(Me.BSlot3)
        Me.Panel1.Controls.Add(Me.BSlot2)
        Me.Panel1.Controls.Add(Me.BSlot1)
        Me.Panel1.Location = New System.Drawing.Point(5, 162)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(485, 520)
        Me.Panel1.TabIndex = 26
        Me.ToolTip1.SetToolTip(Me.Panel1, "Baloldalt elhelyezkedő elemek")
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Enabled = False
        Me.VScrollBar1.Location = New System.Drawing.Point(1, 1)
        Me.VScrollBar1.Maximum = 9
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(15, 516)
        Me.VScrollBar1.SmallChange = 5
        Me.VScrollBar1.TabIndex = 25
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.VScrollBar2)
        Me.Panel2.Controls.Add(Me.ExtraLabel25)
        Me.Panel2.Controls.Add(Me.ExtraLabel24)
        Me.Panel2.Controls.Add(Me.ExtraLabel23)
        Me.Panel2.Controls.Add(Me.ExtraLabel22)
        Me.Panel2.Controls.Add(Me.ExtraLabel21)
        Me.Panel2.Controls.Add(Me.ExtraLabel20)
        Me.Panel2.Controls.Add(Me.InfoLabel19)
        Me.Panel2.Controls.Add(Me.InfoLabel18)
        Me.Panel2.Controls.Add(Me.InfoLabel17)
        Me.Panel2.Controls.Add(Me.InfoLabel16)
        Me.Panel2.Controls.Add(Me.InfoLabel15)
        Me.Panel2.Controls.Add(Me.InfoLabel14)
        Me.Panel2.Controls.Add(Me.InfoLabel13)
        Me.Panel2.Controls.Add(Me.InfoLabel12)
        Me.Panel2.Controls.Add(Me.InfoLabel11)
        Me.Panel2.Controls.Add(Me.InfoLabel10)
        Me.Panel2.Controls.Add(Me.InfoLabel9)
        Me.Panel2.Controls.Add(Me.InfoLabel8)
        Me.Panel2.Controls.Add(Me.InfoLabel7)
        Me.Panel2.Controls.Add(Me.InfoLabel6)
        Me.Panel2.Controls.Add(Me.InfoLabel5)
        Me.Panel2.Controls.Add(Me.InfoLabel4)
        Me.Panel2.Controls.Add(Me.InfoLabel3)
        Me.Panel2.Controls.Add(Me.InfoLabel2)
        Me.Panel2.Controls.Add(Me.InfoLabel1)
        Me.Panel2.Location = New System.Drawing.Point(537, 162)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(485, 520)
        Me.Panel2.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.Panel2, "Jobboldalt elhelyezkedő elemek")
        '
        'VScrollBar2
        '
        Me.VScrollBar2.Enabled = False
        Me.VScrollBar2.Location = New System.Drawing.Point(466, 1)
        Me.VScrollBar2.Maximum = 9
        Me.VScrollBar2.Name = "VScrollBar2"
        Me.VScrollBar2.Size = New System.Drawing.Size(15, 516)
        Me.VScrollBar2.SmallChange = 5
        Me.VScrollBar2.TabIndex = 26
        '
        'ExtraLabel25
        '
        Me.ExtraLabel25.Location = New System.Drawing.Point(7, 490)
        Me.ExtraLabel25.Name = "J25"
        Me.ExtraLabel25.Size = New System.Drawing.Size(454, 19)
        Me.ExtraLabel25.TabIndex = 24
        Me.ExtraLabel25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExtraLabel24
        '
        Me.ExtraLabel24.Location = New System.Drawing.Point(7, 470)
        Me.ExtraLabel24.Name = "J24"
        Me.ExtraLabel24.Size = New System.Drawing.Size(454, 19)
        Me.ExtraLabel24.TabIndex = 23
        Me.ExtraLabel24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExtraLabel23
        '
        Me.ExtraLabel23.Location = New System.Drawing.Point(7, 450)
        Me.ExtraLabel23.Name = "J23"
        Me.ExtraLabel23.Size = New System.Drawing.Size(454, 19)
        Me.ExtraLabel23.TabIndex = 22
        Me.ExtraLabel23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExtraLabel22
        '
        Me.ExtraLabel22.Location = New System.Drawing.Point(7, 430)
        Me.ExtraLabel22.Name = "J22"
        Me.ExtraLabel22.Size = New System.Drawing.Size(454, 19)
        Me.ExtraLabel22.TabIndex = 21
        Me.ExtraLabel22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExtraLabel21
        '
        Me.ExtraLabel21.Location = New System.Drawing.Point(7, 410)
        Me.ExtraLabel21.Name = "J21"
        Me.ExtraLabel21.Size = New System.Drawing.Size(454, 19)
        Me.ExtraLabel21.TabIndex = 20
        Me.ExtraLabel21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExtraLabel20
        '
        Me.ExtraLabel20.Location = New System.Drawing.Point(7, 390)
        Me.ExtraLabel20.Name = "J20"
        Me.ExtraLabel20.Size = New System.Drawing.Size(454, 19)
        Me.ExtraLabel20.TabIndex = 19
        Me.ExtraLabel20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel19
        '
        Me.InfoLabel19.Location = New System.Drawing.Point(7, 370)
        Me.InfoLabel19.Name = "J19"
        Me.InfoLabel19.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel19.TabIndex = 18
        Me.InfoLabel19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel18
        '
        Me.InfoLabel18.Location = New System.Drawing.Point(7, 350)
        Me.InfoLabel18.Name = "J18"
        Me.InfoLabel18.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel18.TabIndex = 17
        Me.InfoLabel18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel17
        '
        Me.InfoLabel17.Location = New System.Drawing.Point(7, 330)
        Me.InfoLabel17.Name = "J17"
        Me.InfoLabel17.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel17.TabIndex = 16
        Me.InfoLabel17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel16
        '
        Me.InfoLabel16.Location = New System.Drawing.Point(7, 310)
        Me.InfoLabel16.Name = "J16"
        Me.InfoLabel16.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel16.TabIndex = 15
        Me.InfoLabel16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel15
        '
        Me.InfoLabel15.Location = New System.Drawing.Point(7, 290)
        Me.InfoLabel15.Name = "J15"
        Me.InfoLabel15.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel15.TabIndex = 14
        Me.InfoLabel15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel14
        '
        Me.InfoLabel14.Location = New System.Drawing.Point(7, 270)
        Me.InfoLabel14.Name = "J14"
        Me.InfoLabel14.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel14.TabIndex = 13
        Me.InfoLabel14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel13
        '
        Me.InfoLabel13.Location = New System.Drawing.Point(7, 250)
        Me.InfoLabel13.Name = "J13"
        Me.InfoLabel13.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel13.TabIndex = 12
        Me.InfoLabel13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel12
        '
        Me.InfoLabel12.Location = New System.Drawing.Point(7, 230)
        Me.InfoLabel12.Name = "J12"
        Me.InfoLabel12.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel12.TabIndex = 11
        Me.InfoLabel12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel11
        '
        Me.InfoLabel11.Location = New System.Drawing.Point(7, 210)
        Me.InfoLabel11.Name = "J11"
        Me.InfoLabel11.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel11.TabIndex = 10
        Me.InfoLabel11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel10
        '
        Me.InfoLabel10.Location = New System.Drawing.Point(7, 190)
        Me.InfoLabel10.Name = "J10"
        Me.InfoLabel10.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel10.TabIndex = 9
        Me.InfoLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel9
        '
        Me.InfoLabel9.Location = New System.Drawing.Point(7, 170)
        Me.InfoLabel9.Name = "J9"
        Me.InfoLabel9.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel9.TabIndex = 8
        Me.InfoLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel8
        '
        Me.InfoLabel8.Location = New System.Drawing.Point(7, 150)
        Me.InfoLabel8.Name = "J8"
        Me.InfoLabel8.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel8.TabIndex = 7
        Me.InfoLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel7
        '
        Me.InfoLabel7.Location = New System.Drawing.Point(7, 130)
        Me.InfoLabel7.Name = "J7"
        Me.InfoLabel7.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel7.TabIndex = 6
        Me.InfoLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel6
        '
        Me.InfoLabel6.Location = New System.Drawing.Point(7, 110)
        Me.InfoLabel6.Name = "J6"
        Me.InfoLabel6.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel6.TabIndex = 5
        Me.InfoLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel5
        '
        Me.InfoLabel5.Location = New System.Drawing.Point(7, 90)
        Me.InfoLabel5.Name = "J5"
        Me.InfoLabel5.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel5.TabIndex = 4
        Me.InfoLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel4
        '
        Me.InfoLabel4.Location = New System.Drawing.Point(7, 70)
        Me.InfoLabel4.Name = "J4"
        Me.InfoLabel4.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel4.TabIndex = 3
        Me.InfoLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel3
        '
        Me.InfoLabel3.Location = New System.Drawing.Point(7, 50)
        Me.InfoLabel3.Name = "J3"
        Me.InfoLabel3.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel3.TabIndex = 2
        Me.InfoLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel2
        '
        Me.InfoLabel2.Location = New System.Drawing.Point(7, 30)
        Me.InfoLabel2.Name = "J2"
        Me.InfoLabel2.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel2.TabIndex = 1
        Me.InfoLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoLabel1
        '
        Me.InfoLabel1.Location = New System.Drawing.Point(7, 10)
        Me.InfoLabel1.Name = "J1"
        Me.InfoLabel1.Size = New System.Drawing.Size(454, 19)
        Me.InfoLabel1.TabIndex = 0
        Me.InfoLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.PhotoBox25)
        Me.Panel3.Controls.Add(Me.PhotoBox24)
        Me.Panel3.Controls.Add(Me.PhotoBox23)
        Me.Panel3.Controls.Add(Me.PhotoBox22)
        Me.Panel3.Controls.Add(Me.PhotoBox21)
        Me.Panel3.Controls.Add(Me.PhotoBox20)
        Me.Panel3.Controls.Add(Me.PhotoBox19)
        Me.Panel3.Controls.Add(Me.PhotoBox18)
        Me.Panel3.Controls.Add(Me.PhotoBox17)
        Me.Panel3.Controls.Add(Me.PhotoBox16)
        Me.Panel3.Controls.Add(Me.PhotoBox15)
        Me.Panel3.Controls.Add(Me.PhotoBox14)
        Me.Panel3.Controls.Add(Me.PhotoBox13)
        Me.Panel3.Controls.Add(Me.PhotoBox12)
        Me.Panel3.Controls.Add(Me.PhotoBox11)
        Me.Panel3.Controls.Add(Me.PhotoBox10)
        Me.Panel3.Controls.Add(Me.PhotoBox9)
        Me.Panel3.Controls.Add(Me.PhotoBox8)
        Me.Panel3.Controls.Add(Me.PhotoBox7)
        Me.Panel3.Controls.Add(Me.PhotoBox6)
        Me.Panel3.Controls.Add(Me.PhotoBox5)
        Me.Panel3.Controls.Add(Me.PhotoBox4)
        Me.Panel3.Controls.Add(Me.PhotoBox3)
        Me.Panel3.Controls.Add(Me.SecondPreview)
        Me.Panel3.Controls.Add(Me.FirstPreview)
        Me.Panel3.Location = New System.Drawing.Point(491, 162)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(45, 520)
        Me.Panel3.TabIndex = 28
        '
        'PhotoBox25
        '
        Me.PhotoBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox25.Image = CType(resources.GetObject("P25.Image"), System.Drawing.Image)
        Me.PhotoBox25.Location = New System.Drawing.Point(13, 491)
        Me.PhotoBox25.Name = "P25"
        Me.PhotoBox25.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox25.TabIndex = 24
        Me.PhotoBox25.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox25, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox24
        '
        Me.PhotoBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox24.Image = CType(resources.GetObject("P24.Image"), System.Drawing.Image)
        Me.PhotoBox24.Location = New System.Drawing.Point(13, 471)
        Me.PhotoBox24.Name = "P24"
        Me.PhotoBox24.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox24.TabIndex = 23
        Me.PhotoBox24.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox24, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox23
        '
        Me.PhotoBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox23.Image = CType(resources.GetObject("P23.Image"), System.Drawing.Image)
        Me.PhotoBox23.Location = New System.Drawing.Point(13, 451)
        Me.PhotoBox23.Name = "P23"
        Me.PhotoBox23.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox23.TabIndex = 22
        Me.PhotoBox23.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox23, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox22
        '
        Me.PhotoBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox22.Image = CType(resources.GetObject("P22.Image"), System.Drawing.Image)
        Me.PhotoBox22.Location = New System.Drawing.Point(13, 431)
        Me.PhotoBox22.Name = "P22"
        Me.PhotoBox22.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox22.TabIndex = 21
        Me.PhotoBox22.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox22, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox21
        '
        Me.PhotoBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox21.Image = CType(resources.GetObject("P21.Image"), System.Drawing.Image)
        Me.PhotoBox21.Location = New System.Drawing.Point(13, 411)
        Me.PhotoBox21.Name = "P21"
        Me.PhotoBox21.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox21.TabIndex = 20
        Me.PhotoBox21.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox21, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox20
        '
        Me.PhotoBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox20.Image = CType(resources.GetObject("P20.Image"), System.Drawing.Image)
        Me.PhotoBox20.Location = New System.Drawing.Point(13, 391)
        Me.PhotoBox20.Name = "P20"
        Me.PhotoBox20.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox20.TabIndex = 19
        Me.PhotoBox20.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox20, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox19
        '
        Me.PhotoBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox19.Image = CType(resources.GetObject("P19.Image"), System.Drawing.Image)
        Me.PhotoBox19.Location = New System.Drawing.Point(13, 371)
        Me.PhotoBox19.Name = "P19"
        Me.PhotoBox19.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox19.TabIndex = 18
        Me.PhotoBox19.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox19, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox18
        '
        Me.PhotoBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox18.Image = CType(resources.GetObject("P18.Image"), System.Drawing.Image)
        Me.PhotoBox18.Location = New System.Drawing.Point(13, 351)
        Me.PhotoBox18.Name = "P18"
        Me.PhotoBox18.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox18.TabIndex = 17
        Me.PhotoBox18.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox18, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox17
        '
        Me.PhotoBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox17.Image = CType(resources.GetObject("P17.Image"), System.Drawing.Image)
        Me.PhotoBox17.Location = New System.Drawing.Point(13, 331)
        Me.PhotoBox17.Name = "P17"
        Me.PhotoBox17.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox17.TabIndex = 16
        Me.PhotoBox17.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox17, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox16
        '
        Me.PhotoBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox16.Image = CType(resources.GetObject("P16.Image"), System.Drawing.Image)
        Me.PhotoBox16.Location = New System.Drawing.Point(13, 311)
        Me.PhotoBox16.Name = "P16"
        Me.PhotoBox16.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox16.TabIndex = 15
        Me.PhotoBox16.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox16, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox15
        '
        Me.PhotoBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox15.Image = CType(resources.GetObject("P15.Image"), System.Drawing.Image)
        Me.PhotoBox15.Location = New System.Drawing.Point(13, 291)
        Me.PhotoBox15.Name = "P15"
        Me.PhotoBox15.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox15.TabIndex = 14
        Me.PhotoBox15.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox15, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox14
        '
        Me.PhotoBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox14.Image = CType(resources.GetObject("P14.Image"), System.Drawing.Image)
        Me.PhotoBox14.Location = New System.Drawing.Point(13, 271)
        Me.PhotoBox14.Name = "P14"
        Me.PhotoBox14.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox14.TabIndex = 13
        Me.PhotoBox14.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox14, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox13
        '
        Me.PhotoBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox13.Image = CType(resources.GetObject("P13.Image"), System.Drawing.Image)
        Me.PhotoBox13.Location = New System.Drawing.Point(13, 251)
        Me.PhotoBox13.Name = "P13"
        Me.PhotoBox13.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox13.TabIndex = 12
        Me.PhotoBox13.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox13, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox12
        '
        Me.PhotoBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox12.Image = CType(resources.GetObject("P12.Image"), System.Drawing.Image)
        Me.PhotoBox12.Location = New System.Drawing.Point(13, 231)
        Me.PhotoBox12.Name = "P12"
        Me.PhotoBox12.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox12.TabIndex = 11
        Me.PhotoBox12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox12, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox11
        '
        Me.PhotoBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox11.Image = CType(resources.GetObject("P11.Image"), System.Drawing.Image)
        Me.PhotoBox11.Location = New System.Drawing.Point(13, 211)
        Me.PhotoBox11.Name = "P11"
        Me.PhotoBox11.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox11.TabIndex = 10
        Me.PhotoBox11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox11, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox10
        '
        Me.PhotoBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox10.Image = CType(resources.GetObject("P10.Image"), System.Drawing.Image)
        Me.PhotoBox10.Location = New System.Drawing.Point(13, 191)
        Me.PhotoBox10.Name = "P10"
        Me.PhotoBox10.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox10.TabIndex = 9
        Me.PhotoBox10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox10, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox9
        '
        Me.PhotoBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox9.Image = CType(resources.GetObject("P9.Image"), System.Drawing.Image)
        Me.PhotoBox9.Location = New System.Drawing.Point(13, 171)
        Me.PhotoBox9.Name = "P9"
        Me.PhotoBox9.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox9.TabIndex = 8
        Me.PhotoBox9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox9, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox8
        '
        Me.PhotoBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox8.Image = CType(resources.GetObject("P8.Image"), System.Drawing.Image)
        Me.PhotoBox8.Location = New System.Drawing.Point(13, 151)
        Me.PhotoBox8.Name = "P8"
        Me.PhotoBox8.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox8.TabIndex = 7
        Me.PhotoBox8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox8, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox7
        '
        Me.PhotoBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox7.Image = CType(resources.GetObject("P7.Image"), System.Drawing.Image)
        Me.PhotoBox7.Location = New System.Drawing.Point(13, 131)
        Me.PhotoBox7.Name = "P7"
        Me.PhotoBox7.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox7.TabIndex = 6
        Me.PhotoBox7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox7, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox6
        '
        Me.PhotoBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox6.Image = CType(resources.GetObject("P6.Image"), System.Drawing.Image)
        Me.PhotoBox6.Location = New System.Drawing.Point(13, 111)
        Me.PhotoBox6.Name = "P6"
        Me.PhotoBox6.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox6.TabIndex = 5
        Me.PhotoBox6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox6, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox5
        '
        Me.PhotoBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox5.Image = CType(resources.GetObject("P5.Image"), System.Drawing.Image)
        Me.PhotoBox5.Location = New System.Drawing.Point(13, 91)
        Me.PhotoBox5.Name = "P5"
        Me.PhotoBox5.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox5.TabIndex = 4
        Me.PhotoBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox5, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox4
        '
        Me.PhotoBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox4.Image = CType(resources.GetObject("P4.Image"), System.Drawing.Image)
        Me.PhotoBox4.Location = New System.Drawing.Point(13, 71)
        Me.PhotoBox4.Name = "P4"
        Me.PhotoBox4.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox4.TabIndex = 3
        Me.PhotoBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox4, "Nyíl irányának megváltoztatása")
        '
        'PhotoBox3
        '
        Me.PhotoBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PhotoBox3.Image = CType(resources.GetObject("P3.Image"), System.Drawing.Image)
        Me.PhotoBox3.Location = New System.Drawing.Point(13, 51)
        Me.PhotoBox3.Name = "P3"
        Me.PhotoBox3.Size = New System.Drawing.Size(16, 16)
        Me.PhotoBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PhotoBox3.TabIndex = 2
        Me.PhotoBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PhotoBox3, "Nyíl irányának megváltoztatása")
        '
        'SecondPreview
        '
        Me.SecondPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SecondPreview.Image = CType(resources.GetObject("P2.Image"), System.Drawing.Image)
        Me.SecondPreview.Location = New System.Drawing.Point(13, 31)
        Me.SecondPreview.Name = "P2"
        Me.SecondPreview.Size = New System.Drawing.Size(16, 16)
        Me.SecondPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SecondPreview.TabIndex = 1
        Me.SecondPreview.TabStop = False
        Me.ToolTip1.SetToolTip(Me.SecondPreview, "Nyíl irányának megváltoztatása")
        '
        'FirstPreview
        '
        Me.FirstPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FirstPreview.Image = CType(resources.GetObject("P1.Image"), System.Drawing.Image)
        Me.FirstPreview.Location = New System.Drawing.Point(13, 11)
        Me.FirstPreview.Name = "P1"
        Me.FirstPreview.Size = New System.Drawing.Size(16, 16)
        Me.FirstPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FirstPreview.TabIndex = 0
        Me.FirstPreview.TabStop = False
        Me.ToolTip1.SetToolTip(Me.FirstPreview, "Nyíl irányának megváltoztatása")
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.Location = New System.Drawing.Point(6, 14)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(409, 82)
        Me.ListBox1.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.ListBox1, "Állítsa be a Hozzáad gombra kattintva, hogy melyik mappát kívánja" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "hozzáadni az ö" & _
                "sszehasonlítandók listájához, majd jelöljön ki egyet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "közülük és kattintson " & _
                "az Összehasonlítás gombra!")
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(424, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 29)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "Hozzáad"
        Me.ToolTip1.SetToolTip(Me.Button1, "Összehasonlítandó mappa tallózása")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(7, 13)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 29)
        Me.Button2.TabIndex = 32
        Me.Button2.Text = "Hozzáad"
        Me.ToolTip1.SetToolTip(Me.Button2, "Összehasonlítandó mappa tallózása")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.HorizontalScrollbar = True
        Me.ListBox2.Location = New System.Drawing.Point(88, 14)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(409, 82)
        Me.ListBox2.TabIndex = 31
        Me.ToolTip1.SetToolTip(Me.ListBox2, "Állítsa be a Hozzáad gombra kattintva, hogy melyik mappát kívánja" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "hozzáadni az ö" & _
                "sszehasonlítandók listájához, majd jelöljön ki egyet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "közülük és kattintson " & _
                "az Összehasonlítás gombra!")
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(790, 138)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(107, 21)
        Me.Button3.TabIndex = 33
        Me.Button3.Text = "Összehasonlítás"
        Me.ToolTip1.SetToolTip(Me.Button3, "Kiválasztott mappák összehasonlítása")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(903, 138)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(107, 21)
        Me.Button4.TabIndex = 34
        Me.Button4.Text = "Szinkronizálás"
        Me.ToolTip1.SetToolTip(Me.Button4, "Kilistázott elemek szinkronizálása")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(424, 45)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 29)
        Me.Button5.TabIndex = 42
        Me.Button5.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.Button5, "Kijelölt mappa törlése az összehasonlítandók közül")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(6, 45)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 29)
        Me.Button6.TabIndex = 43
        Me.Button6.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.Button6, "Kijelölt mappa törlése az összehasonlítandók közül")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox3.Location = New System.Drawing.Point(56, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(44, 44)
        Me.PictureBox3.TabIndex = 37
        Me.PictureBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox3, "Az ugyanolyanok látszódjanak/ne látszódjanak")
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox2.Image = Global.Szinkronizalas.My.Resources.Resources.nb
        Me.PictureBox2.Location = New System.Drawing.Point(6, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(44, 44)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 36
        Me.PictureBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox2, "A balra néző nyíl látszódjon/ne látszódjon")
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = Global.Szinkronizalas.My.Resources.Resources.nj
        Me.PictureBox1.Location = New System.Drawing.Point(107, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(44, 44)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "A jobbra néző nyíl látszódjon/ne látszódjon")
        '
        'PictureBox4
        '
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Image = Global.Szinkronizalas.My.Resources.Resources.kuka
        Me.PictureBox4.Location = New System.Drawing.Point(2, 131)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(26, 30)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 38
        Me.PictureBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox4, "Kijelölt fájlok törlése")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(435, 99)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(157, 62)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 26)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(506, 102)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bal oldal"
        '
        'modpan
        '
        Me.modpan.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.modpan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.modpan.Controls.Add(Me.modositva)
        Me.modpan.Location = New System.Drawing.Point(168, 162)
        Me.modpan.Name = "modpan"
        Me.modpan.Size = New System.Drawing.Size(238, 24)
        Me.modpan.TabIndex = 49
        Me.modpan.Visible = False
        '
        'modositva
        '
        Me.modositva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.modositva.Location = New System.Drawing.Point(3, 3)
        Me.modositva.Name = "modositva"
        Me.modositva.Size = New System.Drawing.Size(230, 16)
        Me.modositva.TabIndex = 0
        Me.modositva.Text = "Módosítva: 2008. 08. 9. 16:22:22"
        Me.modositva.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.ListBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(516, 26)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(506, 102)
        Me.GroupBox3.TabIndex = 46
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Jobb oldal"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.ProgressBar1)
        Me.Panel4.Location = New System.Drawing.Point(250, 296)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(523, 116)
        Me.Panel4.TabIndex = 47
        Me.Panel4.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(83, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(353, 61)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Folyamatban... Kérem várjon!"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(24, 38)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(470, 36)
        Me.ProgressBar1.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SzinkronizálásToolStripMenuItem, Me.BalOldalToolStripMenuItem, Me.JobbOldalToolStripMenuItem, Me.BeállításokToolStripMenuItem, Me.BeállításokToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1026, 24)
        Me.MenuStrip1.TabIndex = 48
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SzinkronizálásToolStripMenuItem
        '
        Me.SzinkronizálásToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖsszehasonlításToolStripMenuItem, Me.SzinkronizálásToolStripMenuItem1})
        Me.SzinkronizálásToolStripMenuItem.Name = "SzinkronizálásToolStripMenuItem"
        Me.SzinkronizálásToolStripMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.SzinkronizálásToolStripMenuItem.Text = "Szinkronizálás"
        '
        'ÖsszehasonlításToolStripMenuItem
        '
        Me.ÖsszehasonlításToolStripMenuItem.Name = "ÖsszehasonlításToolStripMenuItem"
        Me.ÖsszehasonlításToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ÖsszehasonlításToolStripMenuItem.Text = "Összehasonlítás"
        '
        'SzinkronizálásToolStripMenuItem1
        '
        Me.SzinkronizálásToolStripMenuItem1.Name = "SzinkronizálásToolStripMenuItem1"
        Me.SzinkronizálásToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.SzinkronizálásToolStripMenuItem1.Text = "Szinkronizálás"
        '
        'BalOldalToolStripMenuItem
        '
        Me.BalOldalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TallózásToolStripMenuItem, Me.TörlésToolStripMenuItem})
        Me.BalOldalToolStripMenuItem.Name = "BalOldalToolStripMenuItem"
        Me.BalOldalToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.BalOldalToolStripMenuItem.Text = "Bal oldal"
        '
        'TallózásToolStripMenuItem
        '
        Me.TallózásToolStripMenuItem.Name = "TallózásToolStripMenuItem"
        Me.TallózásToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.TallózásToolStripMenuItem.Text = "Tallózás"
        '
        'TörlésToolStripMenuItem
        '
        Me.TörlésToolStripMenuItem.Name = "TörlésToolStripMenuItem"
        Me.TörlésToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.TörlésToolStripMenuItem.Text = "Törlés"
        '
        'JobbOldalToolStripMenuItem
        '
        Me.JobbOldalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TallózásToolStripMenuItem1, Me.TörlésToolStripMenuItem1})
        Me.JobbOldalToolStripMenuItem.Name = "JobbOldalToolStripMenuItem"
        Me.JobbOldalToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.JobbOldalToolStripMenuItem.Text = "Jobb oldal"
        '
        'TallózásToolStripMenuItem1
        '
        Me.TallózásToolStripMenuItem1.Name = "TallózásToolStripMenuItem1"
        Me.TallózásToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.TallózásToolStripMenuItem1.Text = "Tallózás"
        '
        'TörlésToolStripMenuItem1
        '
        Me.TörlésToolStripMenuItem1.Name = "TörlésToolStripMenuItem1"
        Me.TörlésToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.TörlésToolStripMenuItem1.Text = "Törlés"
        '
        'BeállításokToolStripMenuItem
        '
        Me.BeállításokToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BalNyílToolStripMenuItem, Me.EgyenlőToolStripMenuItem, Me.JobbNyílToolStripMenuItem, Me.ModeJMenuItem, Me.ModeBMenuItem, Me.KijelöltFájlokTörléseToolStripMenuItem, Me.KijelöltToolStripMenuItem, Me.BezárásToolStripMenuItem})
        Me.BeállításokToolStripMenuItem.Name = "BeállításokToolStripMenuItem"
        Me.BeállításokToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.BeállításokToolStripMenuItem.Text = "Műveletek"
        '
        'BalNyílToolStripMenuItem
        '
        Me.BalNyílToolStripMenuItem.Name = "BalNyílToolStripMenuItem"
        Me.BalNyílToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.BalNyílToolStripMenuItem.Text = "Bal nyíl"
        '
        'EgyenlőToolStripMenuItem
        '
        Me.EgyenlőToolStripMenuItem.Name = "EgyenlőToolStripMenuItem"
        Me.EgyenlőToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EgyenlőToolStripMenuItem.Text = "Egyenlő"
        '
        'JobbNyílToolStripMenuItem
        '
        Me.JobbNyílToolStripMenuItem.Name = "JobbNyílToolStripMenuItem"
        Me.JobbNyílToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.JobbNyílToolStripMenuItem.Text = "Jobb nyíl"
        '
        'ModeJMenuItem
        '
        Me.ModeJMenuItem.Name = "mj"
        Me.ModeJMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ModeJMenuItem.Text = "Mindent jobbra"
        '
        'ModeBMenuItem
        '
        Me.ModeBMenuItem.Name = "mb"
        Me.ModeBMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ModeBMenuItem.Text = "Mindent balra"
        '
        'KijelöltFájlokTörléseToolStripMenuItem
        '
        Me.KijelöltFájlokTörléseToolStripMenuItem.Name = "KijelöltFájlokTörléseToolStripMenuItem"
        Me.KijelöltFájlokTörléseToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.KijelöltFájlokTörléseToolStripMenuItem.Text = "Kijelölt fájlok törlése"
        '
        'KijelöltToolStripMenuItem
        '
        Me.KijelöltToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JobbraToolStripMenuItem, Me.ÜresToolStripMenuItem, Me.BalraToolStripMenuItem, Me.MegfordítToolStripMenuItem})
        Me.KijelöltToolStripMenuItem.Name = "KijelöltToolStripMenuItem"
        Me.KijelöltToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.KijelöltToolStripMenuItem.Text = "Kijelölt"
        '
        'JobbraToolStripMenuItem
        '
        Me.JobbraToolStripMenuItem.Name = "JobbraToolStripMenuItem"
        Me.JobbraToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.JobbraToolStripMenuItem.Text = "Jobbra"
        '
        'ÜresToolStripMenuItem
        '
        Me.ÜresToolStripMenuItem.Name = "ÜresToolStripMenuItem"
        Me.ÜresToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.ÜresToolStripMenuItem.Text = "Üres"
        '
        'BalraToolStripMenuItem
        '
        Me.BalraToolStripMenuItem.Name = "BalraToolStripMenuItem"
        Me.BalraToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.BalraToolStripMenuItem.Text = "Balra"
        '
        'MegfordítToolStripMenuItem
        '
        Me.MegfordítToolStripMenuItem.Name = "MegfordítToolStripMenuItem"
        Me.MegfordítToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.MegfordítToolStripMenuItem.Text = "Megfordít"
        '
        'BezárásToolStripMenuItem
        '
        Me.BezárásToolStripMenuItem.Name = "BezárásToolStripMenuItem"
        Me.BezárásToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.BezárásToolStripMenuItem.Text = "Bezárás"
        '
        'BeállításokToolStripMenuItem1
        '
        Me.BeállításokToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MódosításDátumánakMegjelenítéseToolStripMenuItem})
        Me.BeállításokToolStripMenuItem1.Name = "BeállításokToolStripMenuItem1"
        Me.BeállításokToolStripMenuItem1.Size = New System.Drawing.Size(69, 20)
        Me.BeállításokToolStripMenuItem1.Text = "Beállítások"
        '
        'MódosításDátumánakMegjelenítéseToolStripMenuItem
        '
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirstMenuItem, Me.SecondMenuItem, Me.ThirdMenuItem})
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem.Name = "MódosításDátumánakMegjelenítéseToolStripMenuItem"
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.MódosításDátumánakMegjelenítéseToolStripMenuItem.Text = "Módosítás dátumának megjelenítése"
        '
        'FirstMenuItem
        '
        Me.FirstMenuItem.Name = "ssss"
        Me.FirstMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.FirstMenuItem.Text = "Soha"
        '
        'SecondMenuItem
        '
        Me.SecondMenuItem.Name = "rrrr"
        Me.SecondMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.SecondMenuItem.Text = "Rámutatásnál"
        '
        'ThirdMenuItem
        '
        Me.ThirdMenuItem.Name = "mmmm"
        Me.ThirdMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.ThirdMenuItem.Text = "Mindig"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.folyamat})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 688)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(1026, 22)
        Me.StatusStrip1.TabIndex = 52
        Me.StatusStrip1.Text = "Folyamat"
        '
        'folyamat
        '
        Me.folyamat.Name = "folyamat"
        Me.folyamat.Size = New System.Drawing.Size(0, 17)
        Me.folyamat.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.SelectedPath = "D:\"
        '
        'ProgressTimer
        '
        Me.ProgressTimer.Interval = 1
        '
        'Form9
        '
        Me.AcceptButton = Me.Button3
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1026, 710)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.modpan)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = Global.Szinkronizalas.My.Resources.Resources.PD50
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form9"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Szinkronizálás - Összehasonlítás"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PhotoBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhotoBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecondPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.modpan.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
