Partial Class frmBenchmarking
    Inherits MELRAREN.frmBase

    Friend WithEvents lblFocusOnColor As Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tbpEM As System.Windows.Forms.TabPage
    Friend WithEvents tbpPUC As System.Windows.Forms.TabPage
    Friend WithEvents tbpASP As System.Windows.Forms.TabPage
    Friend WithEvents lblMenuPUC As System.Windows.Forms.Label
    Friend WithEvents lblMenuASP As System.Windows.Forms.Label
    Friend WithEvents lblMenuEM As System.Windows.Forms.Label
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents imgGraphics As System.Windows.Forms.ImageList
    Friend WithEvents pnlSteps As System.Windows.Forms.Panel
End Class
