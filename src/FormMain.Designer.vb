Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents cb01 As System.Windows.Forms.Label
    Friend WithEvents cb05 As System.Windows.Forms.Label
    Friend WithEvents cb04 As System.Windows.Forms.Label
    Friend WithEvents cb03 As System.Windows.Forms.Label
    Friend WithEvents cb02 As System.Windows.Forms.Label
    Friend WithEvents cb06 As System.Windows.Forms.Label
    Friend WithEvents cb48 As System.Windows.Forms.Label
    Friend WithEvents cb47 As System.Windows.Forms.Label
    Friend WithEvents cb46 As System.Windows.Forms.Label
    Friend WithEvents cb45 As System.Windows.Forms.Label
    Friend WithEvents cb44 As System.Windows.Forms.Label
    Friend WithEvents cb43 As System.Windows.Forms.Label
    Friend WithEvents cb42 As System.Windows.Forms.Label
    Friend WithEvents cb41 As System.Windows.Forms.Label
    Friend WithEvents cb40 As System.Windows.Forms.Label
    Friend WithEvents cb39 As System.Windows.Forms.Label
    Friend WithEvents cb38 As System.Windows.Forms.Label
    Friend WithEvents cb37 As System.Windows.Forms.Label
    Friend WithEvents cb36 As System.Windows.Forms.Label
    Friend WithEvents cb35 As System.Windows.Forms.Label
    Friend WithEvents cb34 As System.Windows.Forms.Label
    Friend WithEvents cb33 As System.Windows.Forms.Label
    Friend WithEvents cb32 As System.Windows.Forms.Label
    Friend WithEvents cb31 As System.Windows.Forms.Label
    Friend WithEvents cb30 As System.Windows.Forms.Label
    Friend WithEvents cb29 As System.Windows.Forms.Label
    Friend WithEvents cb28 As System.Windows.Forms.Label
    Friend WithEvents cb27 As System.Windows.Forms.Label
    Friend WithEvents cb26 As System.Windows.Forms.Label
    Friend WithEvents cb25 As System.Windows.Forms.Label
    Friend WithEvents cb24 As System.Windows.Forms.Label
    Friend WithEvents cb23 As System.Windows.Forms.Label
    Friend WithEvents cb22 As System.Windows.Forms.Label
    Friend WithEvents cb21 As System.Windows.Forms.Label
    Friend WithEvents cb20 As System.Windows.Forms.Label
End Class
