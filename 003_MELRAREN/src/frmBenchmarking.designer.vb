Partial Class frmBenchmarking
    Inherits MELRAREN.frmBase

    Friend WithEvents flxResultsASP As MELRAREN.agxFlexGridBenchmarking
    Friend WithEvents flxResultsEM As MELRAREN.agxFlexGridBenchmarking
    Friend WithEvents btnCriteria As GARDENIA.AEButton
    Friend WithEvents flxResultsFR As MELRAREN.agxFlexGridBenchmarking
    Friend WithEvents flxResultsCOP As MELRAREN.agxFlexGridBenchmarking
    Friend WithEvents cboCommodityCOP As GARDENIA.AEDropDownString
    Friend WithEvents ctxtQuantityCOP As MELRAREN.agxTextBoxNumeric
    Friend WithEvents cboYearPUC As AEDropDownFiscal
    Friend WithEvents cboYearEM As AEDropDownFiscal
    Friend WithEvents cboYearCOP As GARDENIA.AEDropDownInteger
    Friend WithEvents chkShowFiveYearFR As GARDENIA.AECheckEdit
    Friend WithEvents lblFromASP As System.Windows.Forms.Label
    Friend WithEvents lblToASP As System.Windows.Forms.Label
    Friend WithEvents chkShowChartEM As GARDENIA.AECheckEdit
    Friend WithEvents lblQuantityLabelCOP As System.Windows.Forms.Label
    Friend WithEvents lblQuantityCOP As System.Windows.Forms.Label
    Friend WithEvents lnkTransactionsCOP As System.Windows.Forms.LinkLabel
    Friend WithEvents lblCommodityCOP As System.Windows.Forms.Label
    Friend WithEvents lnkExpensesCOP As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkCommoditiesCOP As System.Windows.Forms.LinkLabel
    Friend WithEvents lblExpenseAccountsCOP As System.Windows.Forms.Label
    Friend WithEvents chkShowFiveYearCOP As GARDENIA.AECheckEdit
    Friend WithEvents lblProductionPeriodCOP As System.Windows.Forms.Label
    Friend WithEvents pnlCriteriaCOP As System.Windows.Forms.Panel
    Friend WithEvents chtResultsCOP As C1.Win.C1Chart.C1Chart
    Friend WithEvents tbpCOP As System.Windows.Forms.TabPage
    Friend WithEvents lblMenuCOP As System.Windows.Forms.Label
    Friend WithEvents optMethodCashEM As System.Windows.Forms.RadioButton
    Friend WithEvents optMethodAccrualEM As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblAccountingMethodEM As System.Windows.Forms.Label
    Friend WithEvents chtResultsFR As C1.Win.C1Chart.C1Chart
    Friend WithEvents chtResultsEM As C1.Win.C1Chart.C1Chart
    Friend WithEvents lblRatioLabelFR As System.Windows.Forms.Label
    Friend WithEvents lblEquals3FR As System.Windows.Forms.Label
    Friend WithEvents lblLine2FR As System.Windows.Forms.Label
    Friend WithEvents lblLine1FR As System.Windows.Forms.Label
    Friend WithEvents lblOptionsFR As System.Windows.Forms.Label
    Friend WithEvents chkShowFiveYearEM As GARDENIA.AECheckEdit
    Friend WithEvents lblOptionsEM As System.Windows.Forms.Label
    Friend WithEvents chkShowFiveYearASP As GARDENIA.AECheckEdit
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents chkShowFiveYearPUC As GARDENIA.AECheckEdit
    Friend WithEvents lblOptionsPUC As System.Windows.Forms.Label
    Friend WithEvents pnlRatio As System.Windows.Forms.Panel
    Friend WithEvents pnlCriteriaFR As System.Windows.Forms.Panel
    Friend WithEvents pnlCriteriaEM As System.Windows.Forms.Panel
    Friend WithEvents pnlCriteriaASP As System.Windows.Forms.Panel
    Friend WithEvents pnlCriteriaPUC As System.Windows.Forms.Panel

End Class
