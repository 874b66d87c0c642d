Partial Class frmToolBarEdit
    Inherits MELRAREN.frmBase

    Friend WithEvents lblDrag34 As System.Windows.Forms.Label
    Friend WithEvents lblDrag35 As System.Windows.Forms.Label
    Friend WithEvents lblDrag36 As System.Windows.Forms.Label
    Friend WithEvents lblDrag13 As System.Windows.Forms.Label
    Friend WithEvents lblDrag14 As System.Windows.Forms.Label
    Friend WithEvents lblDrag15 As System.Windows.Forms.Label
    Friend WithEvents lblDrag17 As System.Windows.Forms.Label
    Friend WithEvents lblDrag18 As System.Windows.Forms.Label
    Friend WithEvents lblDrag21 As System.Windows.Forms.Label
    Friend WithEvents lblDrag23 As System.Windows.Forms.Label
    Friend WithEvents lblDrag24 As System.Windows.Forms.Label
    Friend WithEvents lblDrag11 As System.Windows.Forms.Label
    Friend WithEvents lblDrag10 As System.Windows.Forms.Label
    Friend WithEvents lblDrag9 As System.Windows.Forms.Label
    Friend WithEvents lblDrag8 As System.Windows.Forms.Label
    Friend WithEvents lblDrag7 As System.Windows.Forms.Label
    Friend WithEvents lblDrag6 As System.Windows.Forms.Label
    Friend WithEvents lblDrag5 As System.Windows.Forms.Label
    Friend WithEvents lblDrag4 As System.Windows.Forms.Label
    Friend WithEvents lblDrag3 As System.Windows.Forms.Label
    Friend WithEvents lblDrag2 As System.Windows.Forms.Label
    Friend WithEvents lblDrag1 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto15 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto16 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto17 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto18 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto19 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto20 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto21 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto22 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto23 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto24 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto25 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto26 As System.Windows.Forms.Label
    Friend WithEvents lblDropInto27 As System.Windows.Forms.Label

End Class
