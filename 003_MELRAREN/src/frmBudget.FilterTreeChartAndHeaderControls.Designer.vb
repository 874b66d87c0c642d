Imports C1.Win.C1FlexGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTreeList

Partial Class frmBudget
    Inherits frmBaseDevX
#Region " Windows Form Designer generated code "

    Friend WithEvents treIncome As DevExpress.XtraTreeList.TreeList
    Friend WithEvents treExpense As DevExpress.XtraTreeList.TreeList
    Friend WithEvents cboEnterprises As CheckedComboBoxEdit
    Friend WithEvents lblEnterprises As LabelControl
    Friend WithEvents ckbMonth1 As CheckButton
    Friend WithEvents ckbMonth2 As CheckButton
    Friend WithEvents ckbMonth3 As CheckButton
    Friend WithEvents ckbMonth4 As CheckButton
    Friend WithEvents ckbMonth5 As CheckButton
    Friend WithEvents ckbMonth6 As CheckButton
    Friend WithEvents ckbMonth7 As CheckButton
    Friend WithEvents ckbMonth8 As CheckButton
    Friend WithEvents ckbMonth9 As CheckButton
    Friend WithEvents ckbMonth10 As CheckButton
    Friend WithEvents ckbMonth11 As CheckButton
    Friend WithEvents ckbMonth12 As CheckButton
    Friend WithEvents ckbQuarter1 As CheckButton
    Friend WithEvents ckbQuarter2 As CheckButton
    Friend WithEvents ckbQuarter3 As CheckButton
    Friend WithEvents ckbQuarter4 As CheckButton
    Friend WithEvents ckbEditBudgetIncome As CheckButton
    Friend WithEvents ckbEditBudgetExpense As CheckButton
    Friend WithEvents cboAccountingMethod As LookUpEdit
    Friend WithEvents lblAccountingMethod As LabelControl
    Friend WithEvents pnlFilter As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlIncome As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlExpense As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlCharts As DevExpress.XtraEditors.PanelControl

    Friend WithEvents chtExpense As DevExpress.XtraCharts.ChartControl
    Friend WithEvents chtIncome As DevExpress.XtraCharts.ChartControl

    Friend WithEvents flwFilterRight As FlowLayoutPanel
    Friend WithEvents flwFilterLeft As FlowLayoutPanel
    Friend WithEvents lblFiscalYear As LabelControl
    Friend WithEvents cboFiscalYear As LookUpEdit
    Friend WithEvents cboShowColumn As LookUpEdit
    Friend WithEvents lblShowColumn As LabelControl

    Friend WithEvents lblIncomeHeader As LabelControl
    Friend WithEvents lblExpenseHeader As LabelControl

    Friend WithEvents flwIncomeHeader As FlowLayoutPanel
    Friend WithEvents lblIncomeHeaderDash As LabelControl
    Friend WithEvents lblIncomeHeaderActual As LabelControl
    Friend WithEvents lblIncomeHeaderOf As LabelControl
    Friend WithEvents lblIncomeHeaderBudget As LabelControl
    Friend WithEvents flwExpenseHeader As FlowLayoutPanel
    Friend WithEvents lblExpenseHeaderDash As LabelControl
    Friend WithEvents lblExpenseHeaderActual As LabelControl
    Friend WithEvents lblExpenseHeaderOf As LabelControl
    Friend WithEvents lblExpenseHeaderBudget As LabelControl
    Friend WithEvents flwNet As FlowLayoutPanel
    Friend WithEvents lblNet As LabelControl
    Friend WithEvents lblNetDash As LabelControl
    Friend WithEvents lblNetActual As LabelControl
    Friend WithEvents lblNetOf As LabelControl
#End Region

End Class
