Partial Class Form9
    Inherits System.Windows.Forms.Form

    Friend WithEvents BSlot1 As System.Windows.Forms.Label
    Friend WithEvents BSlot2 As System.Windows.Forms.Label
    Friend WithEvents BSlot4 As System.Windows.Forms.Label
    Friend WithEvents BSlot3 As System.Windows.Forms.Label
    Friend WithEvents BSlot8 As System.Windows.Forms.Label
    Friend WithEvents BSlot7 As System.Windows.Forms.Label
    Friend WithEvents BSlot6 As System.Windows.Forms.Label
    Friend WithEvents BSlot5 As System.Windows.Forms.Label
    Friend WithEvents BSlot16 As System.Windows.Forms.Label
    Friend WithEvents BSlot15 As System.Windows.Forms.Label
    Friend WithEvents BSlot14 As System.Windows.Forms.Label
    Friend WithEvents BSlot13 As System.Windows.Forms.Label
    Friend WithEvents BSlot12 As System.Windows.Forms.Label
    Friend WithEvents BSlot11 As System.Windows.Forms.Label
    Friend WithEvents BSlot10 As System.Windows.Forms.Label
    Friend WithEvents BSlot9 As System.Windows.Forms.Label
    Friend WithEvents BSlot25 As System.Windows.Forms.Label
    Friend WithEvents BSlot24 As System.Windows.Forms.Label
    Friend WithEvents BSlot23 As System.Windows.Forms.Label
    Friend WithEvents BSlot22 As System.Windows.Forms.Label
    Friend WithEvents BSlot21 As System.Windows.Forms.Label
    Friend WithEvents BSlot20 As System.Windows.Forms.Label
    Friend WithEvents BSlot19 As System.Windows.Forms.Label
    Friend WithEvents BSlot18 As System.Windows.Forms.Label
    Friend WithEvents BSlot17 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ExtraLabel25 As System.Windows.Forms.Label
    Friend WithEvents ExtraLabel24 As System.Windows.Forms.Label
    Friend WithEvents ExtraLabel23 As System.Windows.Forms.Label
    Friend WithEvents ExtraLabel22 As System.Windows.Forms.Label
    Friend WithEvents ExtraLabel21 As System.Windows.Forms.Label
    Friend WithEvents ExtraLabel20 As System.Windows.Forms.Label
End Class
