Partial Class frmPayrollWizard
    Inherits frmBase

    Friend WithEvents imgGraphics As System.Windows.Forms.ImageList
    Friend WithEvents lblAgExpert As System.Windows.Forms.Label
    Friend WithEvents pnlSteps As System.Windows.Forms.Panel
End Class
