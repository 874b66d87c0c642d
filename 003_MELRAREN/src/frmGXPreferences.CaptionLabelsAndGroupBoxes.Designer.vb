Partial Class frmGXPreferences
    Inherits MELRAREN.frmBase

    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblNextInvoiceNumber As System.Windows.Forms.Label
    Friend WithEvents lblInvoicePrinterName As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblPrefPSTPaybContactIDLabel As System.Windows.Forms.Label
    Friend WithEvents lblPrefGSTPaybContactIDLabel As System.Windows.Forms.Label
    Friend WithEvents lblPrefGSTRecvContactIDLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpReference As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents grpGSTPSTOverride As System.Windows.Forms.GroupBox
    Friend WithEvents grpBackupReminder As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
