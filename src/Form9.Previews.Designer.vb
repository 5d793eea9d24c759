Partial Class Form9
    Inherits System.Windows.Forms.Form

    Friend WithEvents InfoLabel19 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel18 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel17 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel16 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel15 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel14 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel13 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel12 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel11 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel10 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel9 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel8 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel7 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel6 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel5 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel4 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel3 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel2 As System.Windows.Forms.Label
    Friend WithEvents InfoLabel1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PhotoBox25 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox24 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox22 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PhotoBox3 As System.Windows.Forms.PictureBox
End Class
