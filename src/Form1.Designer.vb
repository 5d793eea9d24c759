Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Button5 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.VerticalScrollBar2 = New System.Windows.Forms.VScrollBar
        Me.FtLinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.FtLinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.SzLinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.FlagCheckBox11 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox10 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox9 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox8 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox7 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox6 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox5 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox4 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox3 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox2 = New System.Windows.Forms.CheckBox
        Me.FlagCheckBox1 = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ItemScrollBar = New System.Windows.Forms.VScrollBar
        Me.InfoLinkLabel = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.FdLinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.ELinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.PCheckBox11 = New System.Windows.Forms.CheckBox
        Me.PCheckBox10 = New System.Windows.Forms.CheckBox
        Me.PCheckBox9 = New System.Windows.Forms.CheckBox
        Me.PCheckBox8 = New System.Windows.Forms.CheckBox
        Me.PCheckBox7 = New System.Windows.Forms.CheckBox
        Me.PCheckBox6 = New System.Windows.Forms.CheckBox
        Me.FifthCheckBox = New System.Windows.Forms.CheckBox
        Me.FourthCheckBox = New System.Windows.Forms.CheckBox
        Me.ThirdCheckBox = New System.Windows.Forms.CheckBox
        Me.SecondCheckBox = New System.Windows.Forms.CheckBox
        Me.FirstCheckBox = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DetailLinkLabel14 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel13 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel12 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel11 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel10 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel9 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel8 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel7 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel6 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel5 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.DetailLinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.SyncCheckBox14 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox13 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox12 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox11 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox10 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox9 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox8 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox7 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox6 = New System.Windows.Forms.CheckBox
        Me.C5 = New System.Windows.Forms.CheckBox
        Me.C4 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox3 = New System.Windows.Forms.CheckBox
        Me.SyncCheckBox2 = New System.Windows.Forms.CheckBox
        Me.SyncScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.DetailLinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.C1 = New System.Windows.Forms.CheckBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.Button17 = New System.Windows.Forms.Button
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.PanelVerticalScrollBar = New System.Windows.Forms.VScrollBar
        Me.ActionLinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.ActionLinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.ActionLinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.ActionLinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.StatusLinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.StatusLinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.StatusLinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.StatusLinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.OptionCheckBox4 = New System.Windows.Forms.CheckBox
        Me.OptionCheckBox3 = New System.Windows.Forms.CheckBox
        Me.OptionCheckBox2 = New System.Windows.Forms.CheckBox
        Me.OptionCheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FűToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.BeállításokToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ElrejtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FelülírásMegerősítéseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.autostart1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MódosításokMentéseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.JelszóMódosításaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.VisszaállításAlapállapotbaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.KilépésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.SzinkronizálásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MásolásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SzinkronizálásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.BecsomagolásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.KicsomagolásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KicsomagolásToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FájlKüldésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IdőzítésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FTPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SFTPMentésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KilépésToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MűveletekToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FTPHelyMegjelenítéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FeladatÁtnevezéseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgramMentésÁtnevezéseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.KicsomagolásToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ÉrkezőFájlokKereséseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FrissítésekKereséseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BejelentkezésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KilépésToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.BeállításokToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FelülírásMegerősítéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BecsomagolásToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZipMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HetzMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GzipMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Bzip2MenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TarMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FájlLetöltésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MindigJelezzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SohaNeJelezzeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Jelmod = New System.Windows.Forms.ToolStripMenuItem
        Me.ÚjFelhasználóToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FELTOR = New System.Windows.Forms.ToolStripMenuItem
        Me.VisszaállításAlapállapotbaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoLoginMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.autostart = New System.Windows.Forms.ToolStripMenuItem
        Me.ElrejtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.letoltkapottfile = New System.Windows.Forms.ToolStripMenuItem
        Me.MódosításokMentéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BejelentkezésiAdatokMentéseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BejelentkezésiAdatokTörléseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SúgóToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OlvassElToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NévjegyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.folyamat = New System.Windows.Forms.ToolStripStatusLabel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.SyncWorker1 = New System.ComponentModel.BackgroundWorker
        Me.SyncWorker2 = New System.ComponentModel.BackgroundWorker
        Me.SyncWorker3 = New System.ComponentModel.BackgroundWorker
        Me.SyncWorker4 = New System.ComponentModel.BackgroundWorker
        Me.ProgressTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SyncWorker5 = New System.ComponentModel.BackgroundWorker
        Me.PackWorker = New System.ComponentModel.BackgroundWorker
        Me.SyncWorker7 = New System.ComponentModel.BackgroundWorker
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.LFEL = New System.Windows.Forms.Timer(Me.components)
        Me.BWale = New System.ComponentModel.BackgroundWorker
        Me.AnimationTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SyncWorkerEight = New System.ComponentModel.BackgroundWorker
        Me.megjelenit = New System.Windows.Forms.Timer(Me.components)
        Me.SyncWorkerNine = New System.ComponentModel.BackgroundWorker
        Me.eltuntet = New System.Windows.Forms.Timer(Me.components)
        Me.STARTING = New System.ComponentModel.BackgroundWorker
        Me.START = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Worker10 = New System.ComponentModel.BackgroundWorker
        Me.SegmentWorker = New System.ComponentModel.BackgroundWorker
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button1.Location = New System.Drawing.Point(48, 233)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 28)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Hozzáad"
        Me.ToolTip1.SetToolTip(Me.Button1, "Új feladat hozzáadása" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Az 'Sz' gombra kattintva szerkeszthe" & _
                "ti a feladatot." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Később még módosíthatja a feladat nevét, és a 'T'" & _
                " gombra kattintva törölheti.")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button4.Location = New System.Drawing.Point(8, 22)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(129, 29)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Másolás"
        Me.ToolTip1.SetToolTip(Me.Button4, "A kijelölt feladatok másolása az Ön által megadott célhelyre" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ezt a célhelyet a Másol" & _
                "ás gombra kattintva adhatja meg)")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.SelectedPath = "D:\"
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button5.Location = New System.Drawing.Point(189, 269)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(83, 29)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "Hozzáad"
        Me.ToolTip1.SetToolTip(Me.Button5, "Kiterjsztés hozzáadása")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 274)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(177, 20)
        Me.TextBox1.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Ide írja be az új kiterjesztést, majd kattintson a Hozzáad gombra")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(281, 265)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Feladatok"
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button10.Location = New System.Drawing.Point(143, 233)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(90, 28)
        Me.Button10.TabIndex = 26
        Me.Button10.Text = "Átnevez"
        Me.ToolTip1.SetToolTip(Me.Button10, "Itt is átnevezhet egy feladatot")
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.VerticalScrollBar2)
        Me.Panel2.Controls.Add(Me.FtLinkLabel11)
        Me.Panel2.Controls.Add(Me.FtLinkLabel10)
        Me.Panel2.Controls.Add(Me.FtLinkLabel9)
        Me.Panel2.Controls.Add(Me.FtLinkLabel8)
        Me.Panel2.Controls.Add(Me.FtLinkLabel7)
        Me.Panel2.Controls.Add(Me.FtLinkLabel6)
        Me.Panel2.Controls.Add(Me.FtLinkLabel5)
        Me.Panel2.Controls.Add(Me.FtLinkLabel4)
        Me.Panel2.Controls.Add(Me.FtLinkLabel3)
        Me.Panel2.Controls.Add(Me.FtLinkLabel2)
        Me.Panel2.Controls.Add(Me.FtLinkLabel1)
        Me.Panel2.Controls.Add(Me.SzLinkLabel11)
        Me.Panel2.Controls.Add(Me.SzLinkLabel10)
        Me.Panel2.Controls.Add(Me.SzLinkLabel9)
        Me.Panel2.Controls.Add(Me.SzLinkLabel8)
        Me.Panel2.Controls.Add(Me.SzLinkLabel7)
        Me.Panel2.Controls.Add(Me.SzLinkLabel6)
        Me.Panel2.Controls.Add(Me.SzLinkLabel5)
        Me.Panel2.Controls.Add(Me.SzLinkLabel4)
        Me.Panel2.Controls.Add(Me.SzLinkLabel3)
        Me.Panel2.Controls.Add(Me.SzLinkLabel2)
        Me.Panel2.Controls.Add(Me.SzLinkLabel1)
        Me.Panel2.Controls.Add(Me.FlagCheckBox11)
        Me.Panel2.Controls.Add(Me.FlagCheckBox10)
        Me.Panel2.Controls.Add(Me.FlagCheckBox9)
        Me.Panel2.Controls.Add(Me.FlagCheckBox8)
        Me.Panel2.Controls.Add(Me.FlagCheckBox7)
        Me.Panel2.Controls.Add(Me.FlagCheckBox6)
        Me.Panel2.Controls.Add(Me.FlagCheckBox5)
        Me.Panel2.Controls.Add(Me.FlagCheckBox4)
        Me.Panel2.Controls.Add(Me.FlagCheckBox3)
        Me.Panel2.Controls.Add(Me.FlagCheckBox2)
        Me.Panel2.Controls.Add(Me.FlagCheckBox1)
        Me.Panel2.Location = New System.Drawing.Point(6, 19)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(269, 208)
        Me.Panel2.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.Panel2, "Itt választhatja ki, mely feladatokat kívánja végrehajtani")
        '
        'VerticalScrollBar2
        '
        Me.VerticalScrollBar2.Enabled = False
        Me.VerticalScrollBar2.LargeChange = 15
        Me.VerticalScrollBar2.Location = New System.Drawing.Point(250, 2)
        Me.VerticalScrollBar2.Name = "VS2"
        Me.VerticalScrollBar2.Size = New System.Drawing.Size(15, 202)
        Me.VerticalScrollBar2.TabIndex = 30
        '
        'FtLinkLabel11
        '
        Me.FtLinkLabel11.AutoSize = True
        Me.FtLinkLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel11.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel11.Location = New System.Drawing.Point(232, 186)
        Me.FtLinkLabel11.Name = "FT11"
        Me.FtLinkLabel11.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel11.TabIndex = 32
        Me.FtLinkLabel11.TabStop = True
        Me.FtLinkLabel11.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel11, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel11.Visible = False
        '
        'FtLinkLabel10
        '
        Me.FtLinkLabel10.AutoSize = True
        Me.FtLinkLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel10.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel10.Location = New System.Drawing.Point(232, 168)
        Me.FtLinkLabel10.Name = "FT10"
        Me.FtLinkLabel10.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel10.TabIndex = 31
        Me.FtLinkLabel10.TabStop = True
        Me.FtLinkLabel10.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel10, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel10.Visible = False
        '
        'FtLinkLabel9
        '
        Me.FtLinkLabel9.AutoSize = True
        Me.FtLinkLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel9.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel9.Location = New System.Drawing.Point(232, 150)
        Me.FtLinkLabel9.Name = "FT9"
        Me.FtLinkLabel9.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel9.TabIndex = 30
        Me.FtLinkLabel9.TabStop = True
        Me.FtLinkLabel9.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel9, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel9.Visible = False
        '
        'FtLinkLabel8
        '
        Me.FtLinkLabel8.AutoSize = True
        Me.FtLinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel8.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel8.Location = New System.Drawing.Point(232, 132)
        Me.FtLinkLabel8.Name = "FT8"
        Me.FtLinkLabel8.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel8.TabIndex = 29
        Me.FtLinkLabel8.TabStop = True
        Me.FtLinkLabel8.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel8, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel8.Visible = False
        '
        'FtLinkLabel7
        '
        Me.FtLinkLabel7.AutoSize = True
        Me.FtLinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel7.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel7.Location = New System.Drawing.Point(232, 114)
        Me.FtLinkLabel7.Name = "FT7"
        Me.FtLinkLabel7.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel7.TabIndex = 28
        Me.FtLinkLabel7.TabStop = True
        Me.FtLinkLabel7.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel7, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel7.Visible = False
        '
        'FtLinkLabel6
        '
        Me.FtLinkLabel6.AutoSize = True
        Me.FtLinkLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel6.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel6.Location = New System.Drawing.Point(232, 96)
        Me.FtLinkLabel6.Name = "FT6"
        Me.FtLinkLabel6.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel6.TabIndex = 27
        Me.FtLinkLabel6.TabStop = True
        Me.FtLinkLabel6.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel6, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel6.Visible = False
        '
        'FtLinkLabel5
        '
        Me.FtLinkLabel5.AutoSize = True
        Me.FtLinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel5.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel5.Location = New System.Drawing.Point(232, 78)
        Me.FtLinkLabel5.Name = "FT5"
        Me.FtLinkLabel5.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel5.TabIndex = 26
        Me.FtLinkLabel5.TabStop = True
        Me.FtLinkLabel5.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel5, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel5.Visible = False
        '
        'FtLinkLabel4
        '
        Me.FtLinkLabel4.AutoSize = True
        Me.FtLinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel4.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel4.Location = New System.Drawing.Point(232, 60)
        Me.FtLinkLabel4.Name = "FT4"
        Me.FtLinkLabel4.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel4.TabIndex = 25
        Me.FtLinkLabel4.TabStop = True
        Me.FtLinkLabel4.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel4, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel4.Visible = False
        '
        'FtLinkLabel3
        '
        Me.FtLinkLabel3.AutoSize = True
        Me.FtLinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel3.Location = New System.Drawing.Point(232, 42)
        Me.FtLinkLabel3.Name = "FT3"
        Me.FtLinkLabel3.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel3.TabIndex = 24
        Me.FtLinkLabel3.TabStop = True
        Me.FtLinkLabel3.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel3, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel3.Visible = False
        '
        'FtLinkLabel2
        '
        Me.FtLinkLabel2.AutoSize = True
        Me.FtLinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel2.Location = New System.Drawing.Point(232, 24)
        Me.FtLinkLabel2.Name = "FT2"
        Me.FtLinkLabel2.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel2.TabIndex = 23
        Me.FtLinkLabel2.TabStop = True
        Me.FtLinkLabel2.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel2, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel2.Visible = False
        '
        'FtLinkLabel1
        '
        Me.FtLinkLabel1.AutoSize = True
        Me.FtLinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FtLinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.FtLinkLabel1.Location = New System.Drawing.Point(232, 6)
        Me.FtLinkLabel1.Name = "FT1"
        Me.FtLinkLabel1.Size = New System.Drawing.Size(15, 13)
        Me.FtLinkLabel1.TabIndex = 22
        Me.FtLinkLabel1.TabStop = True
        Me.FtLinkLabel1.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FtLinkLabel1, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FtLinkLabel1.Visible = False
        '
        'SzLinkLabel11
        '
        Me.SzLinkLabel11.AutoSize = True
        Me.SzLinkLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel11.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel11.Location = New System.Drawing.Point(213, 186)
        Me.SzLinkLabel11.Name = "Sz11"
        Me.SzLinkLabel11.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel11.TabIndex = 21
        Me.SzLinkLabel11.TabStop = True
        Me.SzLinkLabel11.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel11, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel11.Visible = False
        '
        'SzLinkLabel10
        '
        Me.SzLinkLabel10.AutoSize = True
        Me.SzLinkLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel10.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel10.Location = New System.Drawing.Point(213, 168)
        Me.SzLinkLabel10.Name = "Sz10"
        Me.SzLinkLabel10.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel10.TabIndex = 20
        Me.SzLinkLabel10.TabStop = True
        Me.SzLinkLabel10.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel10, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel10.Visible = False
        '
        'SzLinkLabel9
        '
        Me.SzLinkLabel9.AutoSize = True
        Me.SzLinkLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel9.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel9.Location = New System.Drawing.Point(213, 150)
        Me.SzLinkLabel9.Name = "Sz9"
        Me.SzLinkLabel9.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel9.TabIndex = 19
        Me.SzLinkLabel9.TabStop = True
        Me.SzLinkLabel9.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel9, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel9.Visible = False
        '
        'SzLinkLabel8
        '
        Me.SzLinkLabel8.AutoSize = True
        Me.SzLinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel8.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel8.Location = New System.Drawing.Point(213, 132)
        Me.SzLinkLabel8.Name = "Sz8"
        Me.SzLinkLabel8.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel8.TabIndex = 18
        Me.SzLinkLabel8.TabStop = True
        Me.SzLinkLabel8.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel8, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel8.Visible = False
        '
        'SzLinkLabel7
        '
        Me.SzLinkLabel7.AutoSize = True
        Me.SzLinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel7.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel7.Location = New System.Drawing.Point(213, 114)
        Me.SzLinkLabel7.Name = "Sz7"
        Me.SzLinkLabel7.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel7.TabIndex = 17
        Me.SzLinkLabel7.TabStop = True
        Me.SzLinkLabel7.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel7, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel7.Visible = False
        '
        'SzLinkLabel6
        '
        Me.SzLinkLabel6.AutoSize = True
        Me.SzLinkLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel6.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel6.Location = New System.Drawing.Point(213, 96)
        Me.SzLinkLabel6.Name = "Sz6"
        Me.SzLinkLabel6.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel6.TabIndex = 16
        Me.SzLinkLabel6.TabStop = True
        Me.SzLinkLabel6.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel6, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel6.Visible = False
        '
        'SzLinkLabel5
        '
        Me.SzLinkLabel5.AutoSize = True
        Me.SzLinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel5.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel5.Location = New System.Drawing.Point(213, 78)
        Me.SzLinkLabel5.Name = "Sz5"
        Me.SzLinkLabel5.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel5.TabIndex = 15
        Me.SzLinkLabel5.TabStop = True
        Me.SzLinkLabel5.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel5, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel5.Visible = False
        '
        'SzLinkLabel4
        '
        Me.SzLinkLabel4.AutoSize = True
        Me.SzLinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel4.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel4.Location = New System.Drawing.Point(213, 60)
        Me.SzLinkLabel4.Name = "Sz4"
        Me.SzLinkLabel4.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel4.TabIndex = 14
        Me.SzLinkLabel4.TabStop = True
        Me.SzLinkLabel4.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel4, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel4.Visible = False
        '
        'SzLinkLabel3
        '
        Me.SzLinkLabel3.AutoSize = True
        Me.SzLinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel3.Location = New System.Drawing.Point(213, 42)
        Me.SzLinkLabel3.Name = "Sz3"
        Me.SzLinkLabel3.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel3.TabIndex = 13
        Me.SzLinkLabel3.TabStop = True
        Me.SzLinkLabel3.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel3, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel3.Visible = False
        '
        'SzLinkLabel2
        '
        Me.SzLinkLabel2.AutoSize = True
        Me.SzLinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel2.Location = New System.Drawing.Point(213, 24)
        Me.SzLinkLabel2.Name = "Sz2"
        Me.SzLinkLabel2.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel2.TabIndex = 12
        Me.SzLinkLabel2.TabStop = True
        Me.SzLinkLabel2.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel2, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel2.Visible = False
        '
        'SzLinkLabel1
        '
        Me.SzLinkLabel1.AutoSize = True
        Me.SzLinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SzLinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.SzLinkLabel1.Location = New System.Drawing.Point(213, 6)
        Me.SzLinkLabel1.Name = "Sz1"
        Me.SzLinkLabel1.Size = New System.Drawing.Size(21, 13)
        Me.SzLinkLabel1.TabIndex = 11
        Me.SzLinkLabel1.TabStop = True
        Me.SzLinkLabel1.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.SzLinkLabel1, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.SzLinkLabel1.Visible = False
        '
        'FlagCheckBox11
        '
        Me.FlagCheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox11.Location = New System.Drawing.Point(3, 183)
        Me.FlagCheckBox11.Name = "F11"
        Me.FlagCheckBox11.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox11.TabIndex = 10
        Me.FlagCheckBox11.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox11, "Feladat neve")
        Me.FlagCheckBox11.UseVisualStyleBackColor = True
        Me.FlagCheckBox11.Visible = False
        '
        'FlagCheckBox10
        '
        Me.FlagCheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox10.Location = New System.Drawing.Point(3, 165)
        Me.FlagCheckBox10.Name = "F10"
        Me.FlagCheckBox10.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox10.TabIndex = 9
        Me.FlagCheckBox10.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox10, "Feladat neve")
        Me.FlagCheckBox10.UseVisualStyleBackColor = True
        Me.FlagCheckBox10.Visible = False
        '
        'FlagCheckBox9
        '
        Me.FlagCheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox9.Location = New System.Drawing.Point(3, 147)
        Me.FlagCheckBox9.Name = "F9"
        Me.FlagCheckBox9.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox9.TabIndex = 8
        Me.FlagCheckBox9.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox9, "Feladat neve")
        Me.FlagCheckBox9.UseVisualStyleBackColor = True
        Me.FlagCheckBox9.Visible = False
        '
        'FlagCheckBox8
        '
        Me.FlagCheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox8.Location = New System.Drawing.Point(3, 129)
        Me.FlagCheckBox8.Name = "F8"
        Me.FlagCheckBox8.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox8.TabIndex = 7
        Me.FlagCheckBox8.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox8, "Feladat neve")
        Me.FlagCheckBox8.UseVisualStyleBackColor = True
        Me.FlagCheckBox8.Visible = False
        '
        'FlagCheckBox7
        '
        Me.FlagCheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox7.Location = New System.Drawing.Point(3, 111)
        Me.FlagCheckBox7.Name = "F7"
        Me.FlagCheckBox7.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox7.TabIndex = 6
        Me.FlagCheckBox7.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox7, "Feladat neve")
        Me.FlagCheckBox7.UseVisualStyleBackColor = True
        Me.FlagCheckBox7.Visible = False
        '
        'FlagCheckBox6
        '
        Me.FlagCheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox6.Location = New System.Drawing.Point(3, 93)
        Me.FlagCheckBox6.Name = "F6"
        Me.FlagCheckBox6.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox6.TabIndex = 5
        Me.FlagCheckBox6.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox6, "Feladat neve")
        Me.FlagCheckBox6.UseVisualStyleBackColor = True
        Me.FlagCheckBox6.Visible = False
        '
        'FlagCheckBox5
        '
        Me.FlagCheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox5.Location = New System.Drawing.Point(3, 75)
        Me.FlagCheckBox5.Name = "F5"
        Me.FlagCheckBox5.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox5.TabIndex = 4
        Me.FlagCheckBox5.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox5, "Feladat neve")
        Me.FlagCheckBox5.UseVisualStyleBackColor = True
        Me.FlagCheckBox5.Visible = False
        '
        'FlagCheckBox4
        '
        Me.FlagCheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox4.Location = New System.Drawing.Point(3, 57)
        Me.FlagCheckBox4.Name = "F4"
        Me.FlagCheckBox4.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox4.TabIndex = 3
        Me.FlagCheckBox4.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox4, "Feladat neve")
        Me.FlagCheckBox4.UseVisualStyleBackColor = True
        Me.FlagCheckBox4.Visible = False
        '
        'FlagCheckBox3
        '
        Me.FlagCheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox3.Location = New System.Drawing.Point(3, 39)
        Me.FlagCheckBox3.Name = "F3"
        Me.FlagCheckBox3.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox3.TabIndex = 2
        Me.FlagCheckBox3.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox3, "Feladat neve")
        Me.FlagCheckBox3.UseVisualStyleBackColor = True
        Me.FlagCheckBox3.Visible = False
        '
        'FlagCheckBox2
        '
        Me.FlagCheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox2.Location = New System.Drawing.Point(3, 21)
        Me.FlagCheckBox2.Name = "F2"
        Me.FlagCheckBox2.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox2.TabIndex = 1
        Me.FlagCheckBox2.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox2, "Feladat neve")
        Me.FlagCheckBox2.UseVisualStyleBackColor = True
        Me.FlagCheckBox2.Visible = False
        '
        'FlagCheckBox1
        '
        Me.FlagCheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FlagCheckBox1.Location = New System.Drawing.Point(3, 3)
        Me.FlagCheckBox1.Name = "F1"
        Me.FlagCheckBox1.Size = New System.Drawing.Size(210, 20)
        Me.FlagCheckBox1.TabIndex = 0
        Me.FlagCheckBox1.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FlagCheckBox1, "Feladat neve")
        Me.FlagCheckBox1.UseVisualStyleBackColor = True
        Me.FlagCheckBox1.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button11)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Panel3)
        Me.GroupBox2.Location = New System.Drawing.Point(299, 27)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(280, 265)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Programok mentései"
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button11.Location = New System.Drawing.Point(143, 233)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(90, 28)
        Me.Button11.TabIndex = 28
        Me.Button11.Text = "Átnevez"
        Me.ToolTip1.SetToolTip(Me.Button11, "Itt is átnevezhet egy program mentést")
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button2.Location = New System.Drawing.Point(47, 233)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(90, 28)
        Me.Button2.TabIndex = 26
        Me.Button2.Text = "Hozzáad"
        Me.ToolTip1.SetToolTip(Me.Button2, "Új program mentés hozzáadása" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Az 'Sz' gombra kattintva szerkesztheti " & _
                "a feladatot." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Később még módosíthatja a feladat nevét, és a 'T' gombra " & _
                "kattintva törölheti.")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.ItemScrollBar)
        Me.Panel3.Controls.Add(Me.InfoLinkLabel)
        Me.Panel3.Controls.Add(Me.FdLinkLabel10)
        Me.Panel3.Controls.Add(Me.FdLinkLabel9)
        Me.Panel3.Controls.Add(Me.FdLinkLabel8)
        Me.Panel3.Controls.Add(Me.FdLinkLabel7)
        Me.Panel3.Controls.Add(Me.FdLinkLabel6)
        Me.Panel3.Controls.Add(Me.FdLinkLabel5)
        Me.Panel3.Controls.Add(Me.FdLinkLabel4)
        Me.Panel3.Controls.Add(Me.FdLinkLabel3)
        Me.Panel3.Controls.Add(Me.FdLinkLabel2)
        Me.Panel3.Controls.Add(Me.FdLinkLabel1)
        Me.Panel3.Controls.Add(Me.ELinkLabel11)
        Me.Panel3.Controls.Add(Me.ELinkLabel10)
        Me.Panel3.Controls.Add(Me.ELinkLabel9)
        Me.Panel3.Controls.Add(Me.ELinkLabel8)
        Me.Panel3.Controls.Add(Me.ELinkLabel7)
        Me.Panel3.Controls.Add(Me.ELinkLabel6)
        Me.Panel3.Controls.Add(Me.ELinkLabel5)
        Me.Panel3.Controls.Add(Me.ELinkLabel4)
        Me.Panel3.Controls.Add(Me.ELinkLabel3)
        Me.Panel3.Controls.Add(Me.ELinkLabel2)
        Me.Panel3.Controls.Add(Me.ELinkLabel1)
        Me.Panel3.Controls.Add(Me.PCheckBox11)
        Me.Panel3.Controls.Add(Me.PCheckBox10)
        Me.Panel3.Controls.Add(Me.PCheckBox9)
        Me.Panel3.Controls.Add(Me.PCheckBox8)
        Me.Panel3.Controls.Add(Me.PCheckBox7)
        Me.Panel3.Controls.Add(Me.PCheckBox6)
        Me.Panel3.Controls.Add(Me.FifthCheckBox)
        Me.Panel3.Controls.Add(Me.FourthCheckBox)
        Me.Panel3.Controls.Add(Me.ThirdCheckBox)
        Me.Panel3.Controls.Add(Me.SecondCheckBox)
        Me.Panel3.Controls.Add(Me.FirstCheckBox)
        Me.Panel3.Location = New System.Drawing.Point(6, 19)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(269, 208)
        Me.Panel3.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.Panel3, "Más programok mentései")
        '
        'ItemScrollBar
        '
        Me.ItemScrollBar.Enabled = False
        Me.ItemScrollBar.LargeChange = 15
        Me.ItemScrollBar.Location = New System.Drawing.Point(250, 2)
        Me.ItemScrollBar.Name = "Vs3"
        Me.ItemScrollBar.Size = New System.Drawing.Size(15, 202)
        Me.ItemScrollBar.TabIndex = 30
        '
        'InfoLinkLabel
        '
        Me.InfoLinkLabel.AutoSize = True
        Me.InfoLinkLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.InfoLinkLabel.LinkColor = System.Drawing.Color.Black
        Me.InfoLinkLabel.Location = New System.Drawing.Point(232, 186)
        Me.InfoLinkLabel.Name = "FD11"
        Me.InfoLinkLabel.Size = New System.Drawing.Size(15, 13)
        Me.InfoLinkLabel.TabIndex = 32
        Me.InfoLinkLabel.TabStop = True
        Me.InfoLinkLabel.Text = "T"
        Me.ToolTip1.SetToolTip(Me.InfoLinkLabel, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.InfoLinkLabel.Visible = False
        '
        'FdLinkLabel10
        '
        Me.FdLinkLabel10.AutoSize = True
        Me.FdLinkLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel10.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel10.Location = New System.Drawing.Point(232, 168)
        Me.FdLinkLabel10.Name = "FD10"
        Me.FdLinkLabel10.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel10.TabIndex = 31
        Me.FdLinkLabel10.TabStop = True
        Me.FdLinkLabel10.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel10, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel10.Visible = False
        '
        'FdLinkLabel9
        '
        Me.FdLinkLabel9.AutoSize = True
        Me.FdLinkLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel9.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel9.Location = New System.Drawing.Point(232, 150)
        Me.FdLinkLabel9.Name = "FD9"
        Me.FdLinkLabel9.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel9.TabIndex = 30
        Me.FdLinkLabel9.TabStop = True
        Me.FdLinkLabel9.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel9, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel9.Visible = False
        '
        'FdLinkLabel8
        '
        Me.FdLinkLabel8.AutoSize = True
        Me.FdLinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel8.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel8.Location = New System.Drawing.Point(232, 132)
        Me.FdLinkLabel8.Name = "FD8"
        Me.FdLinkLabel8.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel8.TabIndex = 29
        Me.FdLinkLabel8.TabStop = True
        Me.FdLinkLabel8.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel8, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel8.Visible = False
        '
        'FdLinkLabel7
        '
        Me.FdLinkLabel7.AutoSize = True
        Me.FdLinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel7.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel7.Location = New System.Drawing.Point(232, 114)
        Me.FdLinkLabel7.Name = "FD7"
        Me.FdLinkLabel7.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel7.TabIndex = 28
        Me.FdLinkLabel7.TabStop = True
        Me.FdLinkLabel7.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel7, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel7.Visible = False
        '
        'FdLinkLabel6
        '
        Me.FdLinkLabel6.AutoSize = True
        Me.FdLinkLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel6.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel6.Location = New System.Drawing.Point(232, 96)
        Me.FdLinkLabel6.Name = "FD6"
        Me.FdLinkLabel6.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel6.TabIndex = 27
        Me.FdLinkLabel6.TabStop = True
        Me.FdLinkLabel6.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel6, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel6.Visible = False
        '
        'FdLinkLabel5
        '
        Me.FdLinkLabel5.AutoSize = True
        Me.FdLinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel5.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel5.Location = New System.Drawing.Point(232, 78)
        Me.FdLinkLabel5.Name = "FD5"
        Me.FdLinkLabel5.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel5.TabIndex = 26
        Me.FdLinkLabel5.TabStop = True
        Me.FdLinkLabel5.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel5, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel5.Visible = False
        '
        'FdLinkLabel4
        '
        Me.FdLinkLabel4.AutoSize = True
        Me.FdLinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel4.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel4.Location = New System.Drawing.Point(232, 60)
        Me.FdLinkLabel4.Name = "FD4"
        Me.FdLinkLabel4.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel4.TabIndex = 25
        Me.FdLinkLabel4.TabStop = True
        Me.FdLinkLabel4.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel4, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel4.Visible = False
        '
        'FdLinkLabel3
        '
        Me.FdLinkLabel3.AutoSize = True
        Me.FdLinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel3.Location = New System.Drawing.Point(232, 42)
        Me.FdLinkLabel3.Name = "FD3"
        Me.FdLinkLabel3.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel3.TabIndex = 24
        Me.FdLinkLabel3.TabStop = True
        Me.FdLinkLabel3.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel3, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel3.Visible = False
        '
        'FdLinkLabel2
        '
        Me.FdLinkLabel2.AutoSize = True
        Me.FdLinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel2.Location = New System.Drawing.Point(232, 24)
        Me.FdLinkLabel2.Name = "FD2"
        Me.FdLinkLabel2.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel2.TabIndex = 23
        Me.FdLinkLabel2.TabStop = True
        Me.FdLinkLabel2.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel2, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel2.Visible = False
        '
        'FdLinkLabel1
        '
        Me.FdLinkLabel1.AutoSize = True
        Me.FdLinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FdLinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.FdLinkLabel1.Location = New System.Drawing.Point(232, 6)
        Me.FdLinkLabel1.Name = "FD1"
        Me.FdLinkLabel1.Size = New System.Drawing.Size(15, 13)
        Me.FdLinkLabel1.TabIndex = 22
        Me.FdLinkLabel1.TabStop = True
        Me.FdLinkLabel1.Text = "T"
        Me.ToolTip1.SetToolTip(Me.FdLinkLabel1, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.FdLinkLabel1.Visible = False
        '
        'ELinkLabel11
        '
        Me.ELinkLabel11.AutoSize = True
        Me.ELinkLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel11.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel11.Location = New System.Drawing.Point(213, 186)
        Me.ELinkLabel11.Name = "E11"
        Me.ELinkLabel11.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel11.TabIndex = 21
        Me.ELinkLabel11.TabStop = True
        Me.ELinkLabel11.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel11, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel11.Visible = False
        '
        'ELinkLabel10
        '
        Me.ELinkLabel10.AutoSize = True
        Me.ELinkLabel10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel10.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel10.Location = New System.Drawing.Point(213, 168)
        Me.ELinkLabel10.Name = "E10"
        Me.ELinkLabel10.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel10.TabIndex = 20
        Me.ELinkLabel10.TabStop = True
        Me.ELinkLabel10.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel10, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel10.Visible = False
        '
        'ELinkLabel9
        '
        Me.ELinkLabel9.AutoSize = True
        Me.ELinkLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel9.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel9.Location = New System.Drawing.Point(213, 150)
        Me.ELinkLabel9.Name = "E9"
        Me.ELinkLabel9.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel9.TabIndex = 19
        Me.ELinkLabel9.TabStop = True
        Me.ELinkLabel9.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel9, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel9.Visible = False
        '
        'ELinkLabel8
        '
        Me.ELinkLabel8.AutoSize = True
        Me.ELinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel8.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel8.Location = New System.Drawing.Point(213, 132)
        Me.ELinkLabel8.Name = "E8"
        Me.ELinkLabel8.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel8.TabIndex = 18
        Me.ELinkLabel8.TabStop = True
        Me.ELinkLabel8.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel8, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel8.Visible = False
        '
        'ELinkLabel7
        '
        Me.ELinkLabel7.AutoSize = True
        Me.ELinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel7.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel7.Location = New System.Drawing.Point(213, 114)
        Me.ELinkLabel7.Name = "E7"
        Me.ELinkLabel7.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel7.TabIndex = 17
        Me.ELinkLabel7.TabStop = True
        Me.ELinkLabel7.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel7, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel7.Visible = False
        '
        'ELinkLabel6
        '
        Me.ELinkLabel6.AutoSize = True
        Me.ELinkLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel6.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel6.Location = New System.Drawing.Point(213, 96)
        Me.ELinkLabel6.Name = "E6"
        Me.ELinkLabel6.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel6.TabIndex = 16
        Me.ELinkLabel6.TabStop = True
        Me.ELinkLabel6.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel6, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel6.Visible = False
        '
        'ELinkLabel5
        '
        Me.ELinkLabel5.AutoSize = True
        Me.ELinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel5.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel5.Location = New System.Drawing.Point(213, 78)
        Me.ELinkLabel5.Name = "E5"
        Me.ELinkLabel5.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel5.TabIndex = 15
        Me.ELinkLabel5.TabStop = True
        Me.ELinkLabel5.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel5, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel5.Visible = False
        '
        'ELinkLabel4
        '
        Me.ELinkLabel4.AutoSize = True
        Me.ELinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel4.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel4.Location = New System.Drawing.Point(213, 60)
        Me.ELinkLabel4.Name = "E4"
        Me.ELinkLabel4.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel4.TabIndex = 14
        Me.ELinkLabel4.TabStop = True
        Me.ELinkLabel4.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel4, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel4.Visible = False
        '
        'ELinkLabel3
        '
        Me.ELinkLabel3.AutoSize = True
        Me.ELinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel3.Location = New System.Drawing.Point(213, 42)
        Me.ELinkLabel3.Name = "E3"
        Me.ELinkLabel3.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel3.TabIndex = 13
        Me.ELinkLabel3.TabStop = True
        Me.ELinkLabel3.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel3, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel3.Visible = False
        '
        'ELinkLabel2
        '
        Me.ELinkLabel2.AutoSize = True
        Me.ELinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel2.Location = New System.Drawing.Point(213, 24)
        Me.ELinkLabel2.Name = "E2"
        Me.ELinkLabel2.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel2.TabIndex = 12
        Me.ELinkLabel2.TabStop = True
        Me.ELinkLabel2.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel2, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot.")
        Me.ELinkLabel2.Visible = False
        '
        'ELinkLabel1
        '
        Me.ELinkLabel1.AutoSize = True
        Me.ELinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ELinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.ELinkLabel1.Location = New System.Drawing.Point(213, 6)
        Me.ELinkLabel1.Name = "E1"
        Me.ELinkLabel1.Size = New System.Drawing.Size(21, 13)
        Me.ELinkLabel1.TabIndex = 11
        Me.ELinkLabel1.TabStop = True
        Me.ELinkLabel1.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.ELinkLabel1, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a feladatot: új fájlt vagy mappát adhat hozzá," & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "módosíthatja a feladat nevét.")
        Me.ELinkLabel1.Visible = False
        '
        'PCheckBox11
        '
        Me.PCheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PCheckBox11.Location = New System.Drawing.Point(3, 183)
        Me.PCheckBox11.Name = "P11"
        Me.PCheckBox11.Size = New System.Drawing.Size(210, 20)
        Me.PCheckBox11.TabIndex = 10
        Me.PCheckBox11.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.PCheckBox11, "Program mentés neve")
        Me.PCheckBox11.UseVisualStyleBackColor = True
        Me.PCheckBox11.Visible = False
        '
        'PCheckBox10
        '
        Me.PCheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PCheckBox10.Location = New System.Drawing.Point(3, 165)
        Me.PCheckBox10.Name = "P10"
        Me.PCheckBox10.Size = New System.Drawing.Size(210, 20)
        Me.PCheckBox10.TabIndex = 9
        Me.PCheckBox10.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.PCheckBox10, "Program mentés neve")
        Me.PCheckBox10.UseVisualStyleBackColor = True
        Me.PCheckBox10.Visible = False
        '
        'PCheckBox9
        '
        Me.PCheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PCheckBox9.Location = New System.Drawing.Point(3, 147)
        Me.PCheckBox9.Name = "P9"
        Me.PCheckBox9.Size = New System.Drawing.Size(210, 20)
        Me.PCheckBox9.TabIndex = 8
        Me.PCheckBox9.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.PCheckBox9, "Program mentés neve")
        Me.PCheckBox9.UseVisualStyleBackColor = True
        Me.PCheckBox9.Visible = False
        '
        'PCheckBox8
        '
        Me.PCheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PCheckBox8.Location = New System.Drawing.Point(3, 129)
        Me.PCheckBox8.Name = "P8"
        Me.PCheckBox8.Size = New System.Drawing.Size(210, 20)
        Me.PCheckBox8.TabIndex = 7
        Me.PCheckBox8.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.PCheckBox8, "Program mentés neve")
        Me.PCheckBox8.UseVisualStyleBackColor = True
        Me.PCheckBox8.Visible = False
        '
        'PCheckBox7
        '
        Me.PCheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PCheckBox7.Location = New System.Drawing.Point(3, 111)
        Me.PCheckBox7.Name = "P7"
        Me.PCheckBox7.Size = New System.Drawing.Size(210, 20)
        Me.PCheckBox7.TabIndex = 6
        Me.PCheckBox7.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.PCheckBox7, "Program mentés neve")
        Me.PCheckBox7.UseVisualStyleBackColor = True
        Me.PCheckBox7.Visible = False
        '
        'PCheckBox6
        '
        Me.PCheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PCheckBox6.Location = New System.Drawing.Point(3, 93)
        Me.PCheckBox6.Name = "P6"
        Me.PCheckBox6.Size = New System.Drawing.Size(210, 20)
        Me.PCheckBox6.TabIndex = 5
        Me.PCheckBox6.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.PCheckBox6, "Program mentés neve")
        Me.PCheckBox6.UseVisualStyleBackColor = True
        Me.PCheckBox6.Visible = False
        '
        'FifthCheckBox
        '
        Me.FifthCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FifthCheckBox.Location = New System.Drawing.Point(3, 75)
        Me.FifthCheckBox.Name = "P5"
        Me.FifthCheckBox.Size = New System.Drawing.Size(210, 20)
        Me.FifthCheckBox.TabIndex = 4
        Me.FifthCheckBox.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FifthCheckBox, "Program mentés neve")
        Me.FifthCheckBox.UseVisualStyleBackColor = True
        Me.FifthCheckBox.Visible = False
        '
        'FourthCheckBox
        '
        Me.FourthCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FourthCheckBox.Location = New System.Drawing.Point(3, 57)
        Me.FourthCheckBox.Name = "P4"
        Me.FourthCheckBox.Size = New System.Drawing.Size(210, 20)
        Me.FourthCheckBox.TabIndex = 3
        Me.FourthCheckBox.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FourthCheckBox, "Program mentés neve")
        Me.FourthCheckBox.UseVisualStyleBackColor = True
        Me.FourthCheckBox.Visible = False
        '
        'ThirdCheckBox
        '
        Me.ThirdCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ThirdCheckBox.Location = New System.Drawing.Point(3, 39)
        Me.ThirdCheckBox.Name = "P3"
        Me.ThirdCheckBox.Size = New System.Drawing.Size(210, 20)
        Me.ThirdCheckBox.TabIndex = 2
        Me.ThirdCheckBox.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.ThirdCheckBox, "Program mentés neve")
        Me.ThirdCheckBox.UseVisualStyleBackColor = True
        Me.ThirdCheckBox.Visible = False
        '
        'SecondCheckBox
        '
        Me.SecondCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.SecondCheckBox.Location = New System.Drawing.Point(3, 21)
        Me.SecondCheckBox.Name = "P2"
        Me.SecondCheckBox.Size = New System.Drawing.Size(210, 20)
        Me.SecondCheckBox.TabIndex = 1
        Me.SecondCheckBox.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.SecondCheckBox, "Program mentés neve")
        Me.SecondCheckBox.UseVisualStyleBackColor = True
        Me.SecondCheckBox.Visible = False
        '
        'FirstCheckBox
        '
        Me.FirstCheckBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FirstCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.FirstCheckBox.Name = "P1"
        Me.FirstCheckBox.Size = New System.Drawing.Size(210, 20)
        Me.FirstCheckBox.TabIndex = 0
        Me.FirstCheckBox.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.FirstCheckBox, "Program mentés neve")
        Me.FirstCheckBox.UseVisualStyleBackColor = True
        Me.FirstCheckBox.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'Button12
        '
        Me.Button12.Enabled = False
        Me.Button12.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button12.Location = New System.Drawing.Point(143, 92)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(129, 29)
        Me.Button12.TabIndex = 1
        Me.Button12.Text = "Időzítés"
        Me.ToolTip1.SetToolTip(Me.Button12, "Beállíthatja, hogy a program szabályos időközönként mentést készítsen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ehhez állítsa be a szűrőket é" & _
                "s az elvégzendő feladatokat," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "majd kattintson az 'Időzítés' gombra!")
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Enabled = False
        Me.Button13.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button13.Location = New System.Drawing.Point(143, 22)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(129, 29)
        Me.Button13.TabIndex = 20
        Me.Button13.Text = "Szinkronizálás"
        Me.ToolTip1.SetToolTip(Me.Button13, "A szinkronizálás ablak megnyitása")
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button3.Location = New System.Drawing.Point(8, 57)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(129, 29)
        Me.Button3.TabIndex = 21
        Me.Button3.Text = "Becsomagolás"
        Me.ToolTip1.SetToolTip(Me.Button3, "A kijelölt feladatok tömörítése az Ön által megadott célhelyre" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ezt a célhelyet a Becsom" & _
                "agolás gombra kattintva adhatja meg)")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(6, 16)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(114, 17)
        Me.CheckBox2.TabIndex = 10
        Me.CheckBox2.Text = "Kiterjesztési szűrés"
        Me.ToolTip1.SetToolTip(Me.CheckBox2, "Kiterjesztési szűrés be/kikapcsolása")
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.DetailLinkLabel14)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel13)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel12)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel11)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel10)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel9)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel8)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel7)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel6)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel5)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel4)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel3)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel2)
        Me.Panel1.Controls.Add(Me.SyncCheckBox14)
        Me.Panel1.Controls.Add(Me.SyncCheckBox13)
        Me.Panel1.Controls.Add(Me.SyncCheckBox12)
        Me.Panel1.Controls.Add(Me.SyncCheckBox11)
        Me.Panel1.Controls.Add(Me.SyncCheckBox10)
        Me.Panel1.Controls.Add(Me.SyncCheckBox9)
        Me.Panel1.Controls.Add(Me.SyncCheckBox8)
        Me.Panel1.Controls.Add(Me.SyncCheckBox7)
        Me.Panel1.Controls.Add(Me.SyncCheckBox6)
        Me.Panel1.Controls.Add(Me.C5)
        Me.Panel1.Controls.Add(Me.C4)
        Me.Panel1.Controls.Add(Me.SyncCheckBox3)
        Me.Panel1.Controls.Add(Me.SyncCheckBox2)
        Me.Panel1.Controls.Add(Me.SyncScrollBar1)
        Me.Panel1.Controls.Add(Me.DetailLinkLabel1)
        Me.Panel1.Controls.Add(Me.C1)
        Me.Panel1.Enabled = False
        Me.Panel1.Location = New System.Drawing.Point(6, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(269, 231)
        Me.Panel1.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.Panel1, "Kiterjesztési szűrők")
        '
        'DetailLinkLabel14
        '
        Me.DetailLinkLabel14.AutoSize = True
        Me.DetailLinkLabel14.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel14.Location = New System.Drawing.Point(210, 212)
        Me.DetailLinkLabel14.Name = "D14"
        Me.DetailLinkLabel14.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel14.TabIndex = 29
        Me.DetailLinkLabel14.TabStop = True
        Me.DetailLinkLabel14.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel14, "Kiterjesztés törlése")
        Me.DetailLinkLabel14.Visible = False
        '
        'DetailLinkLabel13
        '
        Me.DetailLinkLabel13.AutoSize = True
        Me.DetailLinkLabel13.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel13.Location = New System.Drawing.Point(210, 196)
        Me.DetailLinkLabel13.Name = "D13"
        Me.DetailLinkLabel13.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel13.TabIndex = 28
        Me.DetailLinkLabel13.TabStop = True
        Me.DetailLinkLabel13.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel13, "Kiterjesztés törlése")
        Me.DetailLinkLabel13.Visible = False
        '
        'DetailLinkLabel12
        '
        Me.DetailLinkLabel12.AutoSize = True
        Me.DetailLinkLabel12.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel12.Location = New System.Drawing.Point(210, 180)
        Me.DetailLinkLabel12.Name = "D12"
        Me.DetailLinkLabel12.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel12.TabIndex = 27
        Me.DetailLinkLabel12.TabStop = True
        Me.DetailLinkLabel12.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel12, "Kiterjesztés törlése")
        Me.DetailLinkLabel12.Visible = False
        '
        'DetailLinkLabel11
        '
        Me.DetailLinkLabel11.AutoSize = True
        Me.DetailLinkLabel11.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel11.Location = New System.Drawing.Point(210, 164)
        Me.DetailLinkLabel11.Name = "D11"
        Me.DetailLinkLabel11.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel11.TabIndex = 26
        Me.DetailLinkLabel11.TabStop = True
        Me.DetailLinkLabel11.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel11, "Kiterjesztés törlése")
        Me.DetailLinkLabel11.Visible = False
        '
        'DetailLinkLabel10
        '
        Me.DetailLinkLabel10.AutoSize = True
        Me.DetailLinkLabel10.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel10.Location = New System.Drawing.Point(210, 148)
        Me.DetailLinkLabel10.Name = "D10"
        Me.DetailLinkLabel10.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel10.TabIndex = 25
        Me.DetailLinkLabel10.TabStop = True
        Me.DetailLinkLabel10.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel10, "Kiterjesztés törlése")
        Me.DetailLinkLabel10.Visible = False
        '
        'DetailLinkLabel9
        '
        Me.DetailLinkLabel9.AutoSize = True
        Me.DetailLinkLabel9.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel9.Location = New System.Drawing.Point(210, 132)
        Me.DetailLinkLabel9.Name = "D9"
        Me.DetailLinkLabel9.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel9.TabIndex = 24
        Me.DetailLinkLabel9.TabStop = True
        Me.DetailLinkLabel9.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel9, "Kiterjesztés törlése")
        Me.DetailLinkLabel9.Visible = False
        '
        'DetailLinkLabel8
        '
        Me.DetailLinkLabel8.AutoSize = True
        Me.DetailLinkLabel8.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel8.Location = New System.Drawing.Point(210, 116)
        Me.DetailLinkLabel8.Name = "D8"
        Me.DetailLinkLabel8.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel8.TabIndex = 23
        Me.DetailLinkLabel8.TabStop = True
        Me.DetailLinkLabel8.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel8, "Kiterjesztés törlése")
        Me.DetailLinkLabel8.Visible = False
        '
        'DetailLinkLabel7
        '
        Me.DetailLinkLabel7.AutoSize = True
        Me.DetailLinkLabel7.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel7.Location = New System.Drawing.Point(210, 100)
        Me.DetailLinkLabel7.Name = "D7"
        Me.DetailLinkLabel7.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel7.TabIndex = 22
        Me.DetailLinkLabel7.TabStop = True
        Me.DetailLinkLabel7.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel7, "Kiterjesztés törlése")
        Me.DetailLinkLabel7.Visible = False
        '
        'DetailLinkLabel6
        '
        Me.DetailLinkLabel6.AutoSize = True
        Me.DetailLinkLabel6.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel6.Location = New System.Drawing.Point(210, 84)
        Me.DetailLinkLabel6.Name = "D6"
        Me.DetailLinkLabel6.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel6.TabIndex = 21
        Me.DetailLinkLabel6.TabStop = True
        Me.DetailLinkLabel6.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel6, "Kiterjesztés törlése")
        Me.DetailLinkLabel6.Visible = False
        '
        'DetailLinkLabel5
        '
        Me.DetailLinkLabel5.AutoSize = True
        Me.DetailLinkLabel5.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel5.Location = New System.Drawing.Point(210, 68)
        Me.DetailLinkLabel5.Name = "D5"
        Me.DetailLinkLabel5.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel5.TabIndex = 20
        Me.DetailLinkLabel5.TabStop = True
        Me.DetailLinkLabel5.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel5, "Kiterjesztés törlése")
        Me.DetailLinkLabel5.Visible = False
        '
        'DetailLinkLabel4
        '
        Me.DetailLinkLabel4.AutoSize = True
        Me.DetailLinkLabel4.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel4.Location = New System.Drawing.Point(210, 52)
        Me.DetailLinkLabel4.Name = "D4"
        Me.DetailLinkLabel4.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel4.TabIndex = 19
        Me.DetailLinkLabel4.TabStop = True
        Me.DetailLinkLabel4.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel4, "Kiterjesztés törlése")
        Me.DetailLinkLabel4.Visible = False
        '
        'DetailLinkLabel3
        '
        Me.DetailLinkLabel3.AutoSize = True
        Me.DetailLinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel3.Location = New System.Drawing.Point(210, 36)
        Me.DetailLinkLabel3.Name = "D3"
        Me.DetailLinkLabel3.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel3.TabIndex = 18
        Me.DetailLinkLabel3.TabStop = True
        Me.DetailLinkLabel3.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel3, "Kiterjesztés törlése")
        Me.DetailLinkLabel3.Visible = False
        '
        'DetailLinkLabel2
        '
        Me.DetailLinkLabel2.AutoSize = True
        Me.DetailLinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel2.Location = New System.Drawing.Point(210, 20)
        Me.DetailLinkLabel2.Name = "D2"
        Me.DetailLinkLabel2.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel2.TabIndex = 17
        Me.DetailLinkLabel2.TabStop = True
        Me.DetailLinkLabel2.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel2, "Kiterjesztés törlése")
        Me.DetailLinkLabel2.Visible = False
        '
        'SyncCheckBox14
        '
        Me.SyncCheckBox14.Location = New System.Drawing.Point(3, 211)
        Me.SyncCheckBox14.Name = "C14"
        Me.SyncCheckBox14.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox14.TabIndex = 15
        Me.SyncCheckBox14.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox14, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox14.UseVisualStyleBackColor = True
        Me.SyncCheckBox14.Visible = False
        '
        'SyncCheckBox13
        '
        Me.SyncCheckBox13.Location = New System.Drawing.Point(3, 195)
        Me.SyncCheckBox13.Name = "C13"
        Me.SyncCheckBox13.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox13.TabIndex = 14
        Me.SyncCheckBox13.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox13, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox13.UseVisualStyleBackColor = True
        Me.SyncCheckBox13.Visible = False
        '
        'SyncCheckBox12
        '
        Me.SyncCheckBox12.Location = New System.Drawing.Point(3, 179)
        Me.SyncCheckBox12.Name = "C12"
        Me.SyncCheckBox12.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox12.TabIndex = 13
        Me.SyncCheckBox12.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox12, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox12.UseVisualStyleBackColor = True
        Me.SyncCheckBox12.Visible = False
        '
        'SyncCheckBox11
        '
        Me.SyncCheckBox11.Location = New System.Drawing.Point(3, 163)
        Me.SyncCheckBox11.Name = "C11"
        Me.SyncCheckBox11.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox11.TabIndex = 12
        Me.SyncCheckBox11.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox11, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox11.UseVisualStyleBackColor = True
        Me.SyncCheckBox11.Visible = False
        '
        'SyncCheckBox10
        '
        Me.SyncCheckBox10.Location = New System.Drawing.Point(3, 147)
        Me.SyncCheckBox10.Name = "C10"
        Me.SyncCheckBox10.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox10.TabIndex = 11
        Me.SyncCheckBox10.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox10, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox10.UseVisualStyleBackColor = True
        Me.SyncCheckBox10.Visible = False
        '
        'SyncCheckBox9
        '
        Me.SyncCheckBox9.Location = New System.Drawing.Point(3, 131)
        Me.SyncCheckBox9.Name = "C9"
        Me.SyncCheckBox9.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox9.TabIndex = 10
        Me.SyncCheckBox9.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox9, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox9.UseVisualStyleBackColor = True
        Me.SyncCheckBox9.Visible = False
        '
        'SyncCheckBox8
        '
        Me.SyncCheckBox8.Location = New System.Drawing.Point(3, 115)
        Me.SyncCheckBox8.Name = "C8"
        Me.SyncCheckBox8.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox8.TabIndex = 9
        Me.SyncCheckBox8.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox8, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox8.UseVisualStyleBackColor = True
        Me.SyncCheckBox8.Visible = False
        '
        'SyncCheckBox7
        '
        Me.SyncCheckBox7.Location = New System.Drawing.Point(3, 99)
        Me.SyncCheckBox7.Name = "C7"
        Me.SyncCheckBox7.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox7.TabIndex = 8
        Me.SyncCheckBox7.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox7, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox7.UseVisualStyleBackColor = True
        Me.SyncCheckBox7.Visible = False
        '
        'SyncCheckBox6
        '
        Me.SyncCheckBox6.Location = New System.Drawing.Point(3, 83)
        Me.SyncCheckBox6.Name = "C6"
        Me.SyncCheckBox6.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox6.TabIndex = 7
        Me.SyncCheckBox6.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox6, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox6.UseVisualStyleBackColor = True
        Me.SyncCheckBox6.Visible = False
        '
        'C5
        '
        Me.C5.Location = New System.Drawing.Point(3, 67)
        Me.C5.Name = "C5"
        Me.C5.Size = New System.Drawing.Size(205, 17)
        Me.C5.TabIndex = 6
        Me.C5.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.C5, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.C5.UseVisualStyleBackColor = True
        Me.C5.Visible = False
        '
        'C4
        '
        Me.C4.Location = New System.Drawing.Point(3, 51)
        Me.C4.Name = "C4"
        Me.C4.Size = New System.Drawing.Size(205, 17)
        Me.C4.TabIndex = 5
        Me.C4.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.C4, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.C4.UseVisualStyleBackColor = True
        Me.C4.Visible = False
        '
        'SyncCheckBox3
        '
        Me.SyncCheckBox3.Location = New System.Drawing.Point(3, 35)
        Me.SyncCheckBox3.Name = "C3"
        Me.SyncCheckBox3.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox3.TabIndex = 4
        Me.SyncCheckBox3.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox3, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox3.UseVisualStyleBackColor = True
        Me.SyncCheckBox3.Visible = False
        '
        'SyncCheckBox2
        '
        Me.SyncCheckBox2.Location = New System.Drawing.Point(3, 19)
        Me.SyncCheckBox2.Name = "C2"
        Me.SyncCheckBox2.Size = New System.Drawing.Size(205, 17)
        Me.SyncCheckBox2.TabIndex = 3
        Me.SyncCheckBox2.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.SyncCheckBox2, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.SyncCheckBox2.UseVisualStyleBackColor = True
        Me.SyncCheckBox2.Visible = False
        '
        'SyncScrollBar1
        '
        Me.SyncScrollBar1.LargeChange = 15
        Me.SyncScrollBar1.Location = New System.Drawing.Point(249, 2)
        Me.SyncScrollBar1.Name = "VS1"
        Me.SyncScrollBar1.Size = New System.Drawing.Size(15, 228)
        Me.SyncScrollBar1.TabIndex = 2
        '
        'DetailLinkLabel1
        '
        Me.DetailLinkLabel1.AutoSize = True
        Me.DetailLinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.DetailLinkLabel1.Location = New System.Drawing.Point(210, 4)
        Me.DetailLinkLabel1.Name = "D1"
        Me.DetailLinkLabel1.Size = New System.Drawing.Size(36, 13)
        Me.DetailLinkLabel1.TabIndex = 1
        Me.DetailLinkLabel1.TabStop = True
        Me.DetailLinkLabel1.Text = "Törlés"
        Me.ToolTip1.SetToolTip(Me.DetailLinkLabel1, "Kiterjesztés törlése")
        Me.DetailLinkLabel1.Visible = False
        '
        'C1
        '
        Me.C1.Location = New System.Drawing.Point(3, 3)
        Me.C1.Name = "C1"
        Me.C1.Size = New System.Drawing.Size(205, 17)
        Me.C1.TabIndex = 0
        Me.C1.Text = "----------------------------------------------------"
        Me.ToolTip1.SetToolTip(Me.C1, "Kiterjesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kiterjesztés be/kikapcsolása")
        Me.C1.UseVisualStyleBackColor = True
        Me.C1.Visible = False
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button6.Location = New System.Drawing.Point(8, 92)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(129, 29)
        Me.Button6.TabIndex = 22
        Me.Button6.Text = "Fájl küldés"
        Me.ToolTip1.SetToolTip(Me.Button6, "Fájlokat vagy mappákat küldhet ismerősének")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(204, 5)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(61, 28)
        Me.Button8.TabIndex = 2
        Me.Button8.Text = "Vissza"
        Me.ToolTip1.SetToolTip(Me.Button8, "Mégsem")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Enabled = False
        Me.Button9.Location = New System.Drawing.Point(137, 5)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(61, 28)
        Me.Button9.TabIndex = 1
        Me.Button9.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.Button9, "Hozzáadás")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(11, 10)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(120, 20)
        Me.TextBox5.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TextBox5, "Írja be ide a kicsomagolás nevét")
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button16.Location = New System.Drawing.Point(143, 100)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(90, 28)
        Me.Button16.TabIndex = 26
        Me.Button16.Text = "Átnevez"
        Me.ToolTip1.SetToolTip(Me.Button16, "Új feladat hozzáadása")
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button17.Location = New System.Drawing.Point(48, 100)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(90, 28)
        Me.Button17.TabIndex = 1
        Me.Button17.Text = "Hozzáad"
        Me.ToolTip1.SetToolTip(Me.Button17, "Új feladat hozzáadása")
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.PanelVerticalScrollBar)
        Me.Panel7.Controls.Add(Me.ActionLinkLabel4)
        Me.Panel7.Controls.Add(Me.ActionLinkLabel3)
        Me.Panel7.Controls.Add(Me.ActionLinkLabel2)
        Me.Panel7.Controls.Add(Me.ActionLinkLabel1)
        Me.Panel7.Controls.Add(Me.StatusLinkLabel4)
        Me.Panel7.Controls.Add(Me.StatusLinkLabel3)
        Me.Panel7.Controls.Add(Me.StatusLinkLabel2)
        Me.Panel7.Controls.Add(Me.StatusLinkLabel1)
        Me.Panel7.Controls.Add(Me.OptionCheckBox4)
        Me.Panel7.Controls.Add(Me.OptionCheckBox3)
        Me.Panel7.Controls.Add(Me.OptionCheckBox2)
        Me.Panel7.Controls.Add(Me.OptionCheckBox1)
        Me.Panel7.Location = New System.Drawing.Point(6, 19)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(269, 79)
        Me.Panel7.TabIndex = 25
        Me.ToolTip1.SetToolTip(Me.Panel7, "Itt választhatja ki, mely feladatokat kívánja végrehajtani")
        '
        'PanelVerticalScrollBar
        '
        Me.PanelVerticalScrollBar.Enabled = False
        Me.PanelVerticalScrollBar.LargeChange = 15
        Me.PanelVerticalScrollBar.Location = New System.Drawing.Point(250, 2)
        Me.PanelVerticalScrollBar.Maximum = 20
        Me.PanelVerticalScrollBar.Name = "VS4"
        Me.PanelVerticalScrollBar.Size = New System.Drawing.Size(15, 71)
        Me.PanelVerticalScrollBar.TabIndex = 30
        '
        'ActionLinkLabel4
        '
        Me.ActionLinkLabel4.AutoSize = True
        Me.ActionLinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ActionLinkLabel4.LinkColor = System.Drawing.Color.Black
        Me.ActionLinkLabel4.Location = New System.Drawing.Point(232, 60)
        Me.ActionLinkLabel4.Name = "BTO4"
        Me.ActionLinkLabel4.Size = New System.Drawing.Size(15, 13)
        Me.ActionLinkLabel4.TabIndex = 25
        Me.ActionLinkLabel4.TabStop = True
        Me.ActionLinkLabel4.Text = "T"
        Me.ToolTip1.SetToolTip(Me.ActionLinkLabel4, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.ActionLinkLabel4.Visible = False
        '
        'ActionLinkLabel3
        '
        Me.ActionLinkLabel3.AutoSize = True
        Me.ActionLinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ActionLinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.ActionLinkLabel3.Location = New System.Drawing.Point(232, 42)
        Me.ActionLinkLabel3.Name = "BTO3"
        Me.ActionLinkLabel3.Size = New System.Drawing.Size(15, 13)
        Me.ActionLinkLabel3.TabIndex = 24
        Me.ActionLinkLabel3.TabStop = True
        Me.ActionLinkLabel3.Text = "T"
        Me.ToolTip1.SetToolTip(Me.ActionLinkLabel3, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.ActionLinkLabel3.Visible = False
        '
        'ActionLinkLabel2
        '
        Me.ActionLinkLabel2.AutoSize = True
        Me.ActionLinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ActionLinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.ActionLinkLabel2.Location = New System.Drawing.Point(232, 24)
        Me.ActionLinkLabel2.Name = "BTO2"
        Me.ActionLinkLabel2.Size = New System.Drawing.Size(15, 13)
        Me.ActionLinkLabel2.TabIndex = 23
        Me.ActionLinkLabel2.TabStop = True
        Me.ActionLinkLabel2.Text = "T"
        Me.ToolTip1.SetToolTip(Me.ActionLinkLabel2, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.ActionLinkLabel2.Visible = False
        '
        'ActionLinkLabel1
        '
        Me.ActionLinkLabel1.AutoSize = True
        Me.ActionLinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ActionLinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.ActionLinkLabel1.Location = New System.Drawing.Point(232, 6)
        Me.ActionLinkLabel1.Name = "BTO1"
        Me.ActionLinkLabel1.Size = New System.Drawing.Size(15, 13)
        Me.ActionLinkLabel1.TabIndex = 22
        Me.ActionLinkLabel1.TabStop = True
        Me.ActionLinkLabel1.Text = "T"
        Me.ToolTip1.SetToolTip(Me.ActionLinkLabel1, "Törlés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt törölheti a feladatot.")
        Me.ActionLinkLabel1.Visible = False
        '
        'StatusLinkLabel4
        '
        Me.StatusLinkLabel4.AutoSize = True
        Me.StatusLinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusLinkLabel4.LinkColor = System.Drawing.Color.Black
        Me.StatusLinkLabel4.Location = New System.Drawing.Point(213, 60)
        Me.StatusLinkLabel4.Name = "BS4"
        Me.StatusLinkLabel4.Size = New System.Drawing.Size(21, 13)
        Me.StatusLinkLabel4.TabIndex = 14
        Me.StatusLinkLabel4.TabStop = True
        Me.StatusLinkLabel4.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.StatusLinkLabel4, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a kicsomagolási feladatot.")
        Me.StatusLinkLabel4.Visible = False
        '
        'StatusLinkLabel3
        '
        Me.StatusLinkLabel3.AutoSize = True
        Me.StatusLinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusLinkLabel3.LinkColor = System.Drawing.Color.Black
        Me.StatusLinkLabel3.Location = New System.Drawing.Point(213, 42)
        Me.StatusLinkLabel3.Name = "BS3"
        Me.StatusLinkLabel3.Size = New System.Drawing.Size(21, 13)
        Me.StatusLinkLabel3.TabIndex = 13
        Me.StatusLinkLabel3.TabStop = True
        Me.StatusLinkLabel3.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.StatusLinkLabel3, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a kicsomagolási feladatot.")
        Me.StatusLinkLabel3.Visible = False
        '
        'StatusLinkLabel2
        '
        Me.StatusLinkLabel2.AutoSize = True
        Me.StatusLinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusLinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.StatusLinkLabel2.Location = New System.Drawing.Point(213, 24)
        Me.StatusLinkLabel2.Name = "BS2"
        Me.StatusLinkLabel2.Size = New System.Drawing.Size(21, 13)
        Me.StatusLinkLabel2.TabIndex = 12
        Me.StatusLinkLabel2.TabStop = True
        Me.StatusLinkLabel2.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.StatusLinkLabel2, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a kicsomagolási feladatot.")
        Me.StatusLinkLabel2.Visible = False
        '
        'StatusLinkLabel1
        '
        Me.StatusLinkLabel1.AutoSize = True
        Me.StatusLinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StatusLinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.StatusLinkLabel1.Location = New System.Drawing.Point(213, 6)
        Me.StatusLinkLabel1.Name = "BS1"
        Me.StatusLinkLabel1.Size = New System.Drawing.Size(21, 13)
        Me.StatusLinkLabel1.TabIndex = 11
        Me.StatusLinkLabel1.TabStop = True
        Me.StatusLinkLabel1.Text = "Sz"
        Me.ToolTip1.SetToolTip(Me.StatusLinkLabel1, "Szerkesztés" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Itt szerkesztheti a kicsomagolási feladatot.")
        Me.StatusLinkLabel1.Visible = False
        '
        'OptionCheckBox4
        '
        Me.OptionCheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.OptionCheckBox4.Location = New System.Drawing.Point(3, 57)
        Me.OptionCheckBox4.Name = "B4"
        Me.OptionCheckBox4.Size = New System.Drawing.Size(210, 20)
        Me.OptionCheckBox4.TabIndex = 3
        Me.OptionCheckBox4.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.OptionCheckBox4, "Kicsomagolási feladat neve")
        Me.OptionCheckBox4.UseVisualStyleBackColor = True
        Me.OptionCheckBox4.Visible = False
        '
        'OptionCheckBox3
        '
        Me.OptionCheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.OptionCheckBox3.Location = New System.Drawing.Point(3, 39)
        Me.OptionCheckBox3.Name = "B3"
        Me.OptionCheckBox3.Size = New System.Drawing.Size(210, 20)
        Me.OptionCheckBox3.TabIndex = 2
        Me.OptionCheckBox3.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.OptionCheckBox3, "Kicsomagolási feladat neve")
        Me.OptionCheckBox3.UseVisualStyleBackColor = True
        Me.OptionCheckBox3.Visible = False
        '
        'OptionCheckBox2
        '
        Me.OptionCheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.OptionCheckBox2.Location = New System.Drawing.Point(3, 21)
        Me.OptionCheckBox2.Name = "B2"
        Me.OptionCheckBox2.Size = New System.Drawing.Size(210, 20)
        Me.OptionCheckBox2.TabIndex = 1
        Me.OptionCheckBox2.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.OptionCheckBox2, "Kicsomagolási feladat neve")
        Me.OptionCheckBox2.UseVisualStyleBackColor = True
        Me.OptionCheckBox2.Visible = False
        '
        'OptionCheckBox1
        '
        Me.OptionCheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.OptionCheckBox1.Location = New System.Drawing.Point(3, 3)
        Me.OptionCheckBox1.Name = "B1"
        Me.OptionCheckBox1.Size = New System.Drawing.Size(210, 20)
        Me.OptionCheckBox1.TabIndex = 0
        Me.OptionCheckBox1.Text = "-------------------------"
        Me.ToolTip1.SetToolTip(Me.OptionCheckBox1, "Kicsomagolási feladat neve")
        Me.OptionCheckBox1.UseVisualStyleBackColor = True
        Me.OptionCheckBox1.Visible = False
        '
        'Button15
        '
        Me.Button15.Enabled = False
        Me.Button15.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button15.Location = New System.Drawing.Point(143, 57)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(129, 29)
        Me.Button15.TabIndex = 26
        Me.Button15.Text = "Kicsomagolás"
        Me.ToolTip1.SetToolTip(Me.Button15, "A kijelölt kicsomagolási feladatok kitömörítése az Ön által megadott célhelyre" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ezt a célhe" & _
                "lyet a Kicsomagolás gombra kattintva adhatja meg)")
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Enabled = False
        Me.Button7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button7.Location = New System.Drawing.Point(8, 127)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(129, 29)
        Me.Button7.TabIndex = 25
        Me.Button7.Text = "FTP mentés"
        Me.ToolTip1.SetToolTip(Me.Button7, "A 'Beállítások' menüpontban megadott FTP-helyre másolja a program a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kijelölt feladatokat a beállított" & _
                " szűrővel")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Enabled = False
        Me.Button14.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Button14.Location = New System.Drawing.Point(143, 127)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(129, 29)
        Me.Button14.TabIndex = 24
        Me.Button14.Text = "SFTP mentés"
        Me.ToolTip1.SetToolTip(Me.Button14, "A 'Beállítások' menüpontban megadott SFTP-helyre másolja a program a" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "kijelölt feladatokat a beállított" & _
                " szűrővel")
        Me.Button14.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button15)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.Button14)
        Me.GroupBox3.Controls.Add(Me.Button12)
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.Button13)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(299, 298)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(280, 163)
        Me.GroupBox3.TabIndex = 24
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Szinkronizálás"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(10, 127)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(191, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "Automatikus indítás a Windows-zal"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Text = "NotifyIcon1"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FűToolStripMenuItem, Me.ToolStripMenuItem9, Me.BeállításokToolStripMenuItem1, Me.KilépésToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 92)
        '
        'FűToolStripMenuItem
        '
        Me.FűToolStripMenuItem.Name = "FűToolStripMenuItem"
        Me.FűToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.FűToolStripMenuItem.Text = "Főablak megjelenítése"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem17, Me.ToolStripMenuItem22, Me.ToolStripMenuItem18})
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(180, 22)
        Me.ToolStripMenuItem9.Text = "Műveletek"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(237, 22)
        Me.ToolStripMenuItem17.Text = "Frissítések keresése az interneten"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(237, 22)
        Me.ToolStripMenuItem22.Text = "Kapott fájlok keresése"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(237, 22)
        Me.ToolStripMenuItem18.Text = "Bejelentkezés más felhasználóval"
        '
        'BeállításokToolStripMenuItem1
        '
        Me.BeállításokToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ElrejtToolStripMenuItem1, Me.FelülírásMegerősítéseToolStripMenuItem1, Me.ToolStripMenuItem1, Me.autostart1, Me.MódosításokMentéseToolStripMenuItem1, Me.ToolStripMenuItem7, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem15, Me.JelszóMódosításaToolStripMenuItem1, Me.ToolStripMenuItem8, Me.ToolStripMenuItem20, Me.VisszaállításAlapállapotbaToolStripMenuItem1, Me.ToolStripMenuItem21})
        Me.BeállításokToolStripMenuItem1.Name = "BeállításokToolStripMenuItem1"
        Me.BeállításokToolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.BeállításokToolStripMenuItem1.Text = "Beállítások"
        '
        'ElrejtToolStripMenuItem1
        '
        Me.ElrejtToolStripMenuItem1.Name = "hi1"
        Me.ElrejtToolStripMenuItem1.Size = New System.Drawing.Size(256, 22)
        Me.ElrejtToolStripMenuItem1.Text = "Elrejt"
        '
        'FelülírásMegerősítéseToolStripMenuItem1
        '
        Me.FelülírásMegerősítéseToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem1, Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem1})
        Me.FelülírásMegerősítéseToolStripMenuItem1.Name = "FelülírásMegerősítéseToolStripMenuItem1"
        Me.FelülírásMegerősítéseToolStripMenuItem1.Size = New System.Drawing.Size(256, 22)
        Me.FelülírásMegerősítéseToolStripMenuItem1.Text = "Felülírás megerősítése"
        '
        'HaACélhelyenÚjabbFájlVanToolStripMenuItem1
        '
        Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem1.Name = "hcu"
        Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem1.Text = "Ha a célhelyen újabb fájl van"
        '
        'HaACélhelyenRégebbiFájlVanToolStripMenuItem1
        '
        Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem1.Name = "hcr"
        Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem1.Size = New System.Drawing.Size(222, 22)
        Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem1.Text = "Ha a célhelyen régebbi fájl van"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem1.Text = "Becsomagolás"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Checked = True
        Me.ToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(99, 22)
        Me.ToolStripMenuItem2.Text = "zip"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(99, 22)
        Me.ToolStripMenuItem3.Text = "7z"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(99, 22)
        Me.ToolStripMenuItem4.Text = "gzip"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(99, 22)
        Me.ToolStripMenuItem5.Text = "bzip2"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(99, 22)
        Me.ToolStripMenuItem6.Text = "tar"
        '
        'autostart1
        '
        Me.autostart1.Name = "aind"
        Me.autostart1.Size = New System.Drawing.Size(256, 22)
        Me.autostart1.Text = "Automatikus indítás a Windows-zal"
        '
        'MódosításokMentéseToolStripMenuItem1
        '
        Me.MódosításokMentéseToolStripMenuItem1.Name = "modm"
        Me.MódosításokMentéseToolStripMenuItem1.Size = New System.Drawing.Size(256, 22)
        Me.MódosításokMentéseToolStripMenuItem1.Text = "Módosítások mentése"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem7.Text = "Automatikus bejelentkezés"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem10.Text = "Automatikusan letöltendő fájlok listája"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem12, Me.ToolStripMenuItem13, Me.ToolStripMenuItem14})
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem11.Text = "Fájl letöltés"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(286, 22)
        Me.ToolStripMenuItem12.Text = "Mindig jelezze"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(286, 22)
        Me.ToolStripMenuItem13.Text = "Csak akkor jelezze, ha automatikusan tölti le"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(286, 22)
        Me.ToolStripMenuItem14.Text = "Soha ne jelezze"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem16, Me.ToolStripMenuItem19})
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem15.Text = "Automatikus fájl letöltése esetén"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(212, 22)
        Me.ToolStripMenuItem16.Text = "Írja felül a célhelyen lévőt"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(212, 22)
        Me.ToolStripMenuItem19.Text = "Ne írja felül a célhelyen lévőt"
        '
        'JelszóMódosításaToolStripMenuItem1
        '
        Me.JelszóMódosításaToolStripMenuItem1.Name = "JelszóMódosításaToolStripMenuItem1"
        Me.JelszóMódosításaToolStripMenuItem1.Size = New System.Drawing.Size(256, 22)
        Me.JelszóMódosításaToolStripMenuItem1.Text = "Jelszó módosítása"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem8.Text = "Új felhasználó"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem20.Text = "Felhasználó törlése"
        '
        'VisszaállításAlapállapotbaToolStripMenuItem1
        '
        Me.VisszaállításAlapállapotbaToolStripMenuItem1.Name = "val"
        Me.VisszaállításAlapállapotbaToolStripMenuItem1.Size = New System.Drawing.Size(256, 22)
        Me.VisszaállításAlapállapotbaToolStripMenuItem1.Text = "Visszaállítás alapállapotba"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(256, 22)
        Me.ToolStripMenuItem21.Text = "Beállítások"
        '
        'KilépésToolStripMenuItem
        '
        Me.KilépésToolStripMenuItem.Name = "KilépésToolStripMenuItem"
        Me.KilépésToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.KilépésToolStripMenuItem.Text = "Kilépés"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SzinkronizálásToolStripMenuItem, Me.MűveletekToolStripMenuItem, Me.BeállításokToolStripMenuItem, Me.SúgóToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(590, 24)
        Me.MenuStrip1.TabIndex = 26
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SzinkronizálásToolStripMenuItem
        '
        Me.SzinkronizálásToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MásolásToolStripMenuItem, Me.SzinkronizálásToolStripMenuItem1, Me.BecsomagolásToolStripMenuItem1, Me.KicsomagolásToolStripMenuItem, Me.KicsomagolásToolStripMenuItem1, Me.FájlKüldésToolStripMenuItem, Me.IdőzítésToolStripMenuItem, Me.FTPToolStripMenuItem, Me.SFTPMentésToolStripMenuItem, Me.KilépésToolStripMenuItem1})
        Me.SzinkronizálásToolStripMenuItem.Name = "SzinkronizálásToolStripMenuItem"
        Me.SzinkronizálásToolStripMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.SzinkronizálásToolStripMenuItem.Text = "Szinkronizálás"
        '
        'MásolásToolStripMenuItem
        '
        Me.MásolásToolStripMenuItem.Name = "MásolásToolStripMenuItem"
        Me.MásolásToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.MásolásToolStripMenuItem.Text = "Másolás"
        '
        'SzinkronizálásToolStripMenuItem1
        '
        Me.SzinkronizálásToolStripMenuItem1.Name = "SzinkronizálásToolStripMenuItem1"
        Me.SzinkronizálásToolStripMenuItem1.Size = New System.Drawing.Size(141, 22)
        Me.SzinkronizálásToolStripMenuItem1.Text = "Szinkronizálás"
        '
        'BecsomagolásToolStripMenuItem1
        '
        Me.BecsomagolásToolStripMenuItem1.Name = "BecsomagolásToolStripMenuItem1"
        Me.BecsomagolásToolStripMenuItem1.Size = New System.Drawing.Size(141, 22)
        Me.BecsomagolásToolStripMenuItem1.Text = "Becsomagolás"
        '
        'KicsomagolásToolStripMenuItem
        '
        Me.KicsomagolásToolStripMenuItem.Name = "KicsomagolásToolStripMenuItem"
        Me.KicsomagolásToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.KicsomagolásToolStripMenuItem.Text = "Kicsomagolás"
        '
        'KicsomagolásToolStripMenuItem1
        '
        Me.KicsomagolásToolStripMenuItem1.Name = "KicsomagolásToolStripMenuItem1"
        Me.KicsomagolásToolStripMenuItem1.Size = New System.Drawing.Size(141, 22)
        Me.KicsomagolásToolStripMenuItem1.Text = "Kicsomagolás"
        '
        'FájlKüldésToolStripMenuItem
        '
        Me.FájlKüldésToolStripMenuItem.Name = "FájlKüldésToolStripMenuItem"
        Me.FájlKüldésToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.FájlKüldésToolStripMenuItem.Text = "Fájl küldés"
        '
        'IdőzítésToolStripMenuItem
        '
        Me.IdőzítésToolStripMenuItem.Name = "IdőzítésToolStripMenuItem"
        Me.IdőzítésToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.IdőzítésToolStripMenuItem.Text = "Időzítés"
        '
        'FTPToolStripMenuItem
        '
        Me.FTPToolStripMenuItem.Name = "FTPToolStripMenuItem"
        Me.FTPToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.FTPToolStripMenuItem.Text = "FTP mentés"
        '
        'SFTPMentésToolStripMenuItem
        '
        Me.SFTPMentésToolStripMenuItem.Name = "SFTPMentésToolStripMenuItem"
        Me.SFTPMentésToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.SFTPMentésToolStripMenuItem.Text = "SFTP mentés"
        '
        'KilépésToolStripMenuItem1
        '
        Me.KilépésToolStripMenuItem1.Name = "KilépésToolStripMenuItem1"
        Me.KilépésToolStripMenuItem1.Size = New System.Drawing.Size(141, 22)
        Me.KilépésToolStripMenuItem1.Text = "Kilépés"
        '
        'MűveletekToolStripMenuItem
        '
        Me.MűveletekToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FTPHelyMegjelenítéseToolStripMenuItem, Me.FeladatÁtnevezéseToolStripMenuItem1, Me.ProgramMentésÁtnevezéseToolStripMenuItem1, Me.KicsomagolásToolStripMenuItem2, Me.ÉrkezőFájlokKereséseToolStripMenuItem, Me.FrissítésekKereséseToolStripMenuItem, Me.BejelentkezésToolStripMenuItem, Me.KilépésToolStripMenuItem2})
        Me.MűveletekToolStripMenuItem.Name = "MűveletekToolStripMenuItem"
        Me.MűveletekToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.MűveletekToolStripMenuItem.Text = "Műveletek"
        '
        'FTPHelyMegjelenítéseToolStripMenuItem
        '
        Me.FTPHelyMegjelenítéseToolStripMenuItem.Enabled = False
        Me.FTPHelyMegjelenítéseToolStripMenuItem.Name = "FTPHelyMegjelenítéseToolStripMenuItem"
        Me.FTPHelyMegjelenítéseToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.FTPHelyMegjelenítéseToolStripMenuItem.Text = "FTP hely megjelenítése"
        '
        'FeladatÁtnevezéseToolStripMenuItem1
        '
        Me.FeladatÁtnevezéseToolStripMenuItem1.Name = "FeladatÁtnevezéseToolStripMenuItem1"
        Me.FeladatÁtnevezéseToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.FeladatÁtnevezéseToolStripMenuItem1.Text = "Feladat átnevezése"
        '
        'ProgramMentésÁtnevezéseToolStripMenuItem1
        '
        Me.ProgramMentésÁtnevezéseToolStripMenuItem1.Name = "ProgramMentésÁtnevezéseToolStripMenuItem1"
        Me.ProgramMentésÁtnevezéseToolStripMenuItem1.Size = New System.Drawing.Size(211, 22)
        Me.ProgramMentésÁtnevezéseToolStripMenuItem1.Text = "Program mentés átnevezése"
        '
        'KicsomagolásToolStripMenuItem2
        '
        Me.KicsomagolásToolStripMenuItem2.Name = "KicsomagolásToolStripMenuItem2"
        Me.KicsomagolásToolStripMenuItem2.Size = New System.Drawing.Size(211, 22)
        Me.KicsomagolásToolStripMenuItem2.Text = "Kicsomagolás átnevezése"
        '
        'ÉrkezőFájlokKereséseToolStripMenuItem
        '
        Me.ÉrkezőFájlokKereséseToolStripMenuItem.Name = "ÉrkezőFájlokKereséseToolStripMenuItem"
        Me.ÉrkezőFájlokKereséseToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ÉrkezőFájlokKereséseToolStripMenuItem.Text = "Érkező fájlok keresése"
        '
        'FrissítésekKereséseToolStripMenuItem
        '
        Me.FrissítésekKereséseToolStripMenuItem.Name = "FrissítésekKereséseToolStripMenuItem"
        Me.FrissítésekKereséseToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.FrissítésekKereséseToolStripMenuItem.Text = "Frissítések keresése "
        '
        'BejelentkezésToolStripMenuItem
        '
        Me.BejelentkezésToolStripMenuItem.Name = "BejelentkezésToolStripMenuItem"
        Me.BejelentkezésToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.BejelentkezésToolStripMenuItem.Text = "Bejelentkezés"
        '
        'KilépésToolStripMenuItem2
        '
        Me.KilépésToolStripMenuItem2.Name = "KilépésToolStripMenuItem2"
        Me.KilépésToolStripMenuItem2.Size = New System.Drawing.Size(211, 22)
        Me.KilépésToolStripMenuItem2.Text = "Kilépés"
        '
        'BeállításokToolStripMenuItem
        '
        Me.BeállításokToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FelülírásMegerősítéseToolStripMenuItem, Me.BecsomagolásToolStripMenuItem, Me.FájlLetöltésToolStripMenuItem, Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem, Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem, Me.Jelmod, Me.ÚjFelhasználóToolStripMenuItem, Me.FELTOR, Me.VisszaállításAlapállapotbaToolStripMenuItem, Me.AutoLoginMenuItem, Me.autostart, Me.ElrejtToolStripMenuItem, Me.letoltkapottfile, Me.MódosításokMentéseToolStripMenuItem, Me.BejelentkezésiAdatokMentéseToolStripMenuItem, Me.BejelentkezésiAdatokTörléseToolStripMenuItem})
        Me.BeállításokToolStripMenuItem.Name = "BeállításokToolStripMenuItem"
        Me.BeállításokToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.BeállításokToolStripMenuItem.Text = "Beállítások"
        '
        'FelülírásMegerősítéseToolStripMenuItem
        '
        Me.FelülírásMegerősítéseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem, Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem})
        Me.FelülírásMegerősítéseToolStripMenuItem.Name = "FelülírásMegerősítéseToolStripMenuItem"
        Me.FelülírásMegerősítéseToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.FelülírásMegerősítéseToolStripMenuItem.Text = "Felülírás megerősítése"
        '
        'HaACélhelyenÚjabbFájlVanToolStripMenuItem
        '
        Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem.Name = "uf"
        Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.HaACélhelyenÚjabbFájlVanToolStripMenuItem.Text = "Ha a célhelyen újabb fájl van"
        '
        'HaACélhelyenRégebbiFájlVanToolStripMenuItem
        '
        Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem.Name = "rf"
        Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.HaACélhelyenRégebbiFájlVanToolStripMenuItem.Text = "Ha a célhelyen régebbi fájl van"
        '
        'BecsomagolásToolStripMenuItem
        '
        Me.BecsomagolásToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZipMenuItem, Me.HetzMenuItem, Me.GzipMenuItem, Me.Bzip2MenuItem, Me.TarMenuItem})
        Me.BecsomagolásToolStripMenuItem.Name = "BecsomagolásToolStripMenuItem"
        Me.BecsomagolásToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.BecsomagolásToolStripMenuItem.Text = "Becsomagolás kiterjesztése"
        '
        'ZipMenuItem
        '
        Me.ZipMenuItem.Checked = True
        Me.ZipMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZipMenuItem.Name = "zip"
        Me.ZipMenuItem.Size = New System.Drawing.Size(99, 22)
        Me.ZipMenuItem.Text = "zip"
        '
        'HetzMenuItem
        '
        Me.HetzMenuItem.Name = "hetz"
        Me.HetzMenuItem.Size = New System.Drawing.Size(99, 22)
        Me.HetzMenuItem.Text = "7z"
        '
        'GzipMenuItem
        '
        Me.GzipMenuItem.Name = "gzip"
        Me.GzipMenuItem.Size = New System.Drawing.Size(99, 22)
        Me.GzipMenuItem.Text = "gzip"
        '
        'Bzip2MenuItem
        '
        Me.Bzip2MenuItem.Name = "bzip2"
        Me.Bzip2MenuItem.Size = New System.Drawing.Size(99, 22)
        Me.Bzip2MenuItem.Text = "bzip2"
        '
        'TarMenuItem
        '
        Me.TarMenuItem.Name = "tar"
        Me.TarMenuItem.Size = New System.Drawing.Size(99, 22)
        Me.TarMenuItem.Text = "tar"
        '
        'FájlLetöltésToolStripMenuItem
        '
        Me.FájlLetöltésToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MindigJelezzeToolStripMenuItem, Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem, Me.SohaNeJelezzeToolStripMenuItem})
        Me.FájlLetöltésToolStripMenuItem.Name = "FájlLetöltésToolStripMenuItem"
        Me.FájlLetöltésToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.FájlLetöltésToolStripMenuItem.Text = "Fájl letöltés"
        '
        'MindigJelezzeToolStripMenuItem
        '
        Me.MindigJelezzeToolStripMenuItem.Name = "MindigJelezzeToolStripMenuItem"
        Me.MindigJelezzeToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.MindigJelezzeToolStripMenuItem.Text = "Mindig jelezze"
        '
        'CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem
        '
        Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Name = "CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem"
        Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.CsakAkkorJelezzeHaAutomatikusanTöltiLeToolStripMenuItem.Text = "Csak akkor jelezze, ha automatikusan tölti le"
        '
        'SohaNeJelezzeToolStripMenuItem
        '
        Me.SohaNeJelezzeToolStripMenuItem.Name = "SohaNeJelezzeToolStripMenuItem"
        Me.SohaNeJelezzeToolStripMenuItem.Size = New System.Drawing.Size(286, 22)
        Me.SohaNeJelezzeToolStripMenuItem.Text = "Soha ne jelezze"
        '
        'AutomatikusanLetöltendőFájlokListájaToolStripMenuItem
        '
        Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.Name = "AutomatikusanLetöltendőFájlokListájaToolStripMenuItem"
        Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.AutomatikusanLetöltendőFájlokListájaToolStripMenuItem.Text = "Automatikusan letöltendő fájlok listája"
        '
        'AutomatikusFájlLetöltéseEseténToolStripMenuItem
        '
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem, Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem})
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem.Name = "AutomatikusFájlLetöltéseEseténToolStripMenuItem"
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.AutomatikusFájlLetöltéseEseténToolStripMenuItem.Text = "Automatikus fájl letöltése esetén"
        '
        'ÍrjaFelülACélhelyenLévőtToolStripMenuItem
        '
        Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Name = "ÍrjaFelülACélhelyenLévőtToolStripMenuItem"
        Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ÍrjaFelülACélhelyenLévőtToolStripMenuItem.Text = "Írja felül a célhelyen lévőt"
        '
        'NeÍrjaFelülACélhelyenLévőtToolStripMenuItem
        '
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Name = "NeÍrjaFelülACélhelyenLévőtToolStripMenuItem"
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.NeÍrjaFelülACélhelyenLévőtToolStripMenuItem.Text = "Ne írja felül a célhelyen lévőt"
        '
        'Jelmod
        '
        Me.Jelmod.Name = "Jelmod"
        Me.Jelmod.Size = New System.Drawing.Size(256, 22)
        Me.Jelmod.Text = "Jelszó módosítása"
        '
        'ÚjFelhasználóToolStripMenuItem
        '
        Me.ÚjFelhasználóToolStripMenuItem.Name = "ÚjFelhasználóToolStripMenuItem"
        Me.ÚjFelhasználóToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ÚjFelhasználóToolStripMenuItem.Text = "Új felhasználó"
        '
        'FELTOR
        '
        Me.FELTOR.Name = "FELTOR"
        Me.FELTOR.Size = New System.Drawing.Size(256, 22)
        Me.FELTOR.Text = "Felhasználó törlése"
        '
        'VisszaállításAlapállapotbaToolStripMenuItem
        '
        Me.VisszaállításAlapállapotbaToolStripMenuItem.Name = "VisszaállításAlapállapotbaToolStripMenuItem"
        Me.VisszaállításAlapállapotbaToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.VisszaállításAlapállapotbaToolStripMenuItem.Text = "Visszaállítás alapállapotba"
        '
        'AutoLoginMenuItem
        '
        Me.AutoLoginMenuItem.Name = "aubej"
        Me.AutoLoginMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.AutoLoginMenuItem.Text = "Automatikus bejelentkezés"
        '
        'autostart
        '
        Me.autostart.Name = "autostart"
        Me.autostart.Size = New System.Drawing.Size(256, 22)
        Me.autostart.Text = "Automatikus indítás a Windows-zal"
        '
        'ElrejtToolStripMenuItem
        '
        Me.ElrejtToolStripMenuItem.Name = "hi"
        Me.ElrejtToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.ElrejtToolStripMenuItem.Text = "Elrejt"
        '
        'letoltkapottfile
        '
        Me.letoltkapottfile.Name = "letoltkapottfile"
        Me.letoltkapottfile.Size = New System.Drawing.Size(256, 22)
        Me.letoltkapottfile.Text = "Beállítások"
        '
        'MódosításokMentéseToolStripMenuItem
        '
        Me.MódosításokMentéseToolStripMenuItem.Name = "MódosításokMentéseToolStripMenuItem"
        Me.MódosításokMentéseToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.MódosításokMentéseToolStripMenuItem.Text = "Módosítások mentése"
        '
        'BejelentkezésiAdatokMentéseToolStripMenuItem
        '
        Me.BejelentkezésiAdatokMentéseToolStripMenuItem.Name = "BejelentkezésiAdatokMentéseToolStripMenuItem"
        Me.BejelentkezésiAdatokMentéseToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.BejelentkezésiAdatokMentéseToolStripMenuItem.Text = "Bejelentkezési adatok mentése"
        '
        'BejelentkezésiAdatokTörléseToolStripMenuItem
        '
        Me.BejelentkezésiAdatokTörléseToolStripMenuItem.Name = "BejelentkezésiAdatokTörléseToolStripMenuItem"
        Me.BejelentkezésiAdatokTörléseToolStripMenuItem.Size = New System.Drawing.Size(256, 22)
        Me.BejelentkezésiAdatokTörléseToolStripMenuItem.Text = "Bejelentkezési adatok törlése"
        '
        'SúgóToolStripMenuItem
        '
        Me.SúgóToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OlvassElToolStripMenuItem, Me.NévjegyToolStripMenuItem})
        Me.SúgóToolStripMenuItem.Name = "SúgóToolStripMenuItem"
        Me.SúgóToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.SúgóToolStripMenuItem.Text = "Súgó"
        '
        'OlvassElToolStripMenuItem
        '
        Me.OlvassElToolStripMenuItem.Name = "OlvassElToolStripMenuItem"
        Me.OlvassElToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.OlvassElToolStripMenuItem.Text = "Olvass El"
        '
        'NévjegyToolStripMenuItem
        '
        Me.NévjegyToolStripMenuItem.Name = "NévjegyToolStripMenuItem"
        Me.NévjegyToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.NévjegyToolStripMenuItem.Text = "Névjegy"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox2)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Controls.Add(Me.Button5)
        Me.GroupBox5.Controls.Add(Me.TextBox1)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 298)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(281, 303)
        Me.GroupBox5.TabIndex = 27
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Kiterjesztési szűrés"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(142, 277)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(306, 72)
        Me.Panel4.TabIndex = 28
        Me.Panel4.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label1.Location = New System.Drawing.Point(35, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(235, 51)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Parancsok kiadása..." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kérem várjon"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.ProgressBar2)
        Me.Panel5.Controls.Add(Me.ProgressBar1)
        Me.Panel5.Location = New System.Drawing.Point(52, 219)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(486, 189)
        Me.Panel5.TabIndex = 29
        Me.Panel5.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(459, 19)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Részfeladat"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(459, 24)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Teljes művelet"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(459, 52)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Feladat: "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(15, 95)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(456, 21)
        Me.ProgressBar2.TabIndex = 4
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(15, 32)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(456, 40)
        Me.ProgressBar1.TabIndex = 3
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.folyamat})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 606)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(590, 22)
        Me.StatusStrip1.TabIndex = 30
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'folyamat
        '
        Me.folyamat.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.folyamat.Name = "folyamat"
        Me.folyamat.Size = New System.Drawing.Size(0, 17)
        Me.folyamat.TextDirection = System.Windows.Forms.ToolStripTextDirection.Horizontal
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Button8)
        Me.Panel6.Controls.Add(Me.Button9)
        Me.Panel6.Controls.Add(Me.TextBox5)
        Me.Panel6.Location = New System.Drawing.Point(158, 292)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(275, 43)
        Me.Panel6.TabIndex = 26
        Me.Panel6.Visible = False
        '
        'ProgressTimer
        '
        Me.ProgressTimer.Interval = 1
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'LFEL
        '
        Me.LFEL.Interval = 5
        '
        'AnimationTimer
        '
        Me.AnimationTimer.Interval = 5000
        '
        'megjelenit
        '
        Me.megjelenit.Interval = 1
        '
        'eltuntet
        '
        Me.eltuntet.Interval = 1
        '
        'START
        '
        Me.START.Enabled = True
        Me.START.Interval = 1
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button16)
        Me.GroupBox4.Controls.Add(Me.Button17)
        Me.GroupBox4.Controls.Add(Me.Panel7)
        Me.GroupBox4.Location = New System.Drawing.Point(299, 467)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(281, 133)
        Me.GroupBox4.TabIndex = 27
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Kicsomagolás"
        '
        'Form1
        '
        Me.AcceptButton = Me.Button4
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 628)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = My.Resources.Resources.PD50
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Opacity = 0
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Szinkronizálás"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
