Partial Class frmTransactionEdit
    Inherits frmBase
#Region " Windows Form Designer generated code "

    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents lblBankAccount As System.Windows.Forms.Label
    Friend WithEvents cflxMain As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents ctxtNameAddress As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

    Friend WithEvents lblSumGST As System.Windows.Forms.Label
    Friend WithEvents lblSumGSTAmt As System.Windows.Forms.Label
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents lblTransNo As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents ctxtAmount As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents chkPrint As GARDENIA.AECheckEdit

    Friend WithEvents lblTransDate As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAcctNo As System.Windows.Forms.Label
    Friend WithEvents lblNameAddress As System.Windows.Forms.Label
    Friend WithEvents lblDocType As System.Windows.Forms.Label

#End Region
End Class
