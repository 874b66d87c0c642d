Partial Class rptIncomeExpenseEnterprise
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports WYSIWYG Designer
    'It can be modified using the WYSIWYG Designer.  Do not modify using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter4 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtHeaderBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHeader5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHeader4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHeader3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHeader2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtHeader1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblGroupTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcctBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblGroupFooter As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotal1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalIncome5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalIncome4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalIncome3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalIncome2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalIncome1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotalIncome As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTotalExpense2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalExpense4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalExpense1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalExpense5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotalExpenses As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTotalExpense3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalIncomeBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalExpenseBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblNetBeforeAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblInventoryAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtInventoryAdj1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInventoryAdjBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInventoryAdj5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInventoryAdj4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInventoryAdj3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInventoryAdj2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBeforeAdj1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBeforeAdjBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBeforeAdj5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBeforeAdj4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBeforeAdj3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBeforeAdj2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblMessage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNetIncome As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtNet1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNet5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNet4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNet3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNet2 As GrapeCity.ActiveReports.SectionReportModel.TextBox


    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptIncomeExpenseEnterprise))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtAcctBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtTotalIncome5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalIncome4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalIncome3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalIncome2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalIncome1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalIncome = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalExpense2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalExpense4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalExpense1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalExpense5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalExpenses = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalExpense3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalIncomeBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalExpenseBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNetBeforeAdj = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInventoryAdj = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtInventoryAdj1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInventoryAdjBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInventoryAdj5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInventoryAdj4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInventoryAdj3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInventoryAdj2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBeforeAdj1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBeforeAdjBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBeforeAdj5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBeforeAdj4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBeforeAdj3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBeforeAdj2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblMessage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNetIncome = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNet1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNet5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNet4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNet3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNet2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtHeaderBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHeader5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHeader4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHeader3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHeader2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHeader1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblGroupTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter4 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtTotal2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblGroupFooter = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me.txtAcctBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalIncome5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalIncome4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalIncome3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalIncome2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalIncome1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalExpense2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalExpense4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalExpense1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalExpense5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalExpenses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalExpense3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalIncomeBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalExpenseBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetBeforeAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInventoryAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInventoryAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInventoryAdjBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInventoryAdj5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInventoryAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInventoryAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInventoryAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdjBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeaderBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeader5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeader4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeader3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeader2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeader1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtAcctBal, Me.txtCol5, Me.txtCol4, Me.txtCol3, Me.txtCol2, Me.txtCol1, Me.txtDescription})
        Me.Detail.Height = 0.2!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtAcctBal
        '
        Me.txtAcctBal.CanGrow = False
        Me.txtAcctBal.DataField = "AcctBal"
        Me.txtAcctBal.Height = 0.1890227!
        Me.txtAcctBal.Left = 8.833333!
        Me.txtAcctBal.Name = "txtAcctBal"
        Me.txtAcctBal.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtAcctBal.Text = "AcctBal"
        Me.txtAcctBal.Top = 0.0!
        Me.txtAcctBal.Width = 1.166667!
        '
        'txtCol5
        '
        Me.txtCol5.CanGrow = False
        Me.txtCol5.DataField = "Col5"
        Me.txtCol5.Height = 0.1890227!
        Me.txtCol5.Left = 7.645833!
        Me.txtCol5.Name = "txtCol5"
        Me.txtCol5.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtCol5.Text = "Col5"
        Me.txtCol5.Top = 0.0!
        Me.txtCol5.Width = 1.083333!
        '
        'txtCol4
        '
        Me.txtCol4.CanGrow = False
        Me.txtCol4.DataField = "Col4"
        Me.txtCol4.Height = 0.1890227!
        Me.txtCol4.Left = 6.5!
        Me.txtCol4.Name = "txtCol4"
        Me.txtCol4.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtCol4.Text = "Col4"
        Me.txtCol4.Top = 0.0!
        Me.txtCol4.Width = 1.09375!
        '
        'txtCol3
        '
        Me.txtCol3.CanGrow = False
        Me.txtCol3.DataField = "Col3"
        Me.txtCol3.Height = 0.1890227!
        Me.txtCol3.Left = 5.333333!
        Me.txtCol3.Name = "txtCol3"
        Me.txtCol3.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtCol3.Text = "Col3"
        Me.txtCol3.Top = 0.0!
        Me.txtCol3.Width = 1.083333!
        '
        'txtCol2
        '
        Me.txtCol2.CanGrow = False
        Me.txtCol2.DataField = "Col2"
        Me.txtCol2.Height = 0.1890227!
        Me.txtCol2.Left = 4.166667!
        Me.txtCol2.Name = "txtCol2"
        Me.txtCol2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtCol2.Text = "Col2"
        Me.txtCol2.Top = 0.0!
        Me.txtCol2.Width = 1.083333!
        '
        'txtCol1
        '
        Me.txtCol1.CanGrow = False
        Me.txtCol1.DataField = "Col1"
        Me.txtCol1.Height = 0.1890227!
        Me.txtCol1.Left = 3.0!
        Me.txtCol1.Name = "txtCol1"
        Me.txtCol1.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtCol1.Text = "Col1"
        Me.txtCol1.Top = 0.0!
        Me.txtCol1.Width = 1.083333!
        '
        'txtDescription
        '
        Me.txtDescription.CanGrow = False
        Me.txtDescription.Height = 0.1890227!
        Me.txtDescription.Left = 0.25!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 2.625!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.042!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalIncome5, Me.txtTotalIncome4, Me.txtTotalIncome3, Me.txtTotalIncome2, Me.txtTotalIncome1, Me.lblTotalIncome, Me.txtTotalExpense2, Me.txtTotalExpense4, Me.txtTotalExpense1, Me.txtTotalExpense5, Me.lblTotalExpenses, Me.txtTotalExpense3, Me.txtTotalIncomeBal, Me.txtTotalExpenseBal, Me.lblNetBeforeAdj, Me.lblInventoryAdj, Me.txtInventoryAdj1, Me.txtInventoryAdjBal, Me.txtInventoryAdj5, Me.txtInventoryAdj4, Me.txtInventoryAdj3, Me.txtInventoryAdj2, Me.txtNetBeforeAdj1, Me.txtNetBeforeAdjBal, Me.txtNetBeforeAdj5, Me.txtNetBeforeAdj4, Me.txtNetBeforeAdj3, Me.txtNetBeforeAdj2, Me.lblMessage, Me.lblNetIncome, Me.txtNet1, Me.txtNetBal, Me.txtNet5, Me.txtNet4, Me.txtNet3, Me.txtNet2})
        Me.ReportFooter.Height = 1.663889!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'txtTotalIncome5
        '
        Me.txtTotalIncome5.CanGrow = False
        Me.txtTotalIncome5.Height = 0.1666667!
        Me.txtTotalIncome5.Left = 7.645833!
        Me.txtTotalIncome5.Name = "txtTotalIncome5"
        Me.txtTotalIncome5.OutputFormat = resources.GetString("txtTotalIncome5.OutputFormat")
        Me.txtTotalIncome5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalIncome5.Text = "TotalIncome5"
        Me.txtTotalIncome5.Top = 0.08333334!
        Me.txtTotalIncome5.Width = 1.083333!
        '
        'txtTotalIncome4
        '
        Me.txtTotalIncome4.CanGrow = False
        Me.txtTotalIncome4.Height = 0.1666667!
        Me.txtTotalIncome4.Left = 6.5!
        Me.txtTotalIncome4.Name = "txtTotalIncome4"
        Me.txtTotalIncome4.OutputFormat = resources.GetString("txtTotalIncome4.OutputFormat")
        Me.txtTotalIncome4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalIncome4.Text = "TotalIncome4"
        Me.txtTotalIncome4.Top = 0.08333334!
        Me.txtTotalIncome4.Width = 1.083333!
        '
        'txtTotalIncome3
        '
        Me.txtTotalIncome3.CanGrow = False
        Me.txtTotalIncome3.Height = 0.1666667!
        Me.txtTotalIncome3.Left = 5.333333!
        Me.txtTotalIncome3.Name = "txtTotalIncome3"
        Me.txtTotalIncome3.OutputFormat = resources.GetString("txtTotalIncome3.OutputFormat")
        Me.txtTotalIncome3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: top; ddo-char-set: 0"
        Me.txtTotalIncome3.Text = "TotalIncome3"
        Me.txtTotalIncome3.Top = 0.08333334!
        Me.txtTotalIncome3.Width = 1.083333!
        '
        'txtTotalIncome2
        '
        Me.txtTotalIncome2.CanGrow = False
        Me.txtTotalIncome2.Height = 0.1666667!
        Me.txtTotalIncome2.Left = 4.166667!
        Me.txtTotalIncome2.Name = "txtTotalIncome2"
        Me.txtTotalIncome2.OutputFormat = resources.GetString("txtTotalIncome2.OutputFormat")
        Me.txtTotalIncome2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalIncome2.Text = "TotalIncome2"
        Me.txtTotalIncome2.Top = 0.08333334!
        Me.txtTotalIncome2.Width = 1.083333!
        '
        'txtTotalIncome1
        '
        Me.txtTotalIncome1.CanGrow = False
        Me.txtTotalIncome1.Height = 0.1666667!
        Me.txtTotalIncome1.Left = 3.0!
        Me.txtTotalIncome1.Name = "txtTotalIncome1"
        Me.txtTotalIncome1.OutputFormat = resources.GetString("txtTotalIncome1.OutputFormat")
        Me.txtTotalIncome1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalIncome1.Text = "TotalIncome1"
        Me.txtTotalIncome1.Top = 0.08333334!
        Me.txtTotalIncome1.Width = 1.083333!
        '
        'lblTotalIncome
        '
        Me.lblTotalIncome.Height = 0.1666667!
        Me.lblTotalIncome.HyperLink = Nothing
        Me.lblTotalIncome.Left = 0.0!
        Me.lblTotalIncome.Name = "lblTotalIncome"
        Me.lblTotalIncome.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblTotalIncome.Text = "Total Income"
        Me.lblTotalIncome.Top = 0.08333334!
        Me.lblTotalIncome.Width = 2.5!
        '
        'txtTotalExpense2
        '
        Me.txtTotalExpense2.CanGrow = False
        Me.txtTotalExpense2.Height = 0.1666667!
        Me.txtTotalExpense2.Left = 4.083333!
        Me.txtTotalExpense2.Name = "txtTotalExpense2"
        Me.txtTotalExpense2.OutputFormat = resources.GetString("txtTotalExpense2.OutputFormat")
        Me.txtTotalExpense2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalExpense2.Text = "TotalExpense2"
        Me.txtTotalExpense2.Top = 0.25!
        Me.txtTotalExpense2.Width = 1.166667!
        '
        'txtTotalExpense4
        '
        Me.txtTotalExpense4.CanGrow = False
        Me.txtTotalExpense4.Height = 0.1666667!
        Me.txtTotalExpense4.Left = 6.416667!
        Me.txtTotalExpense4.Name = "txtTotalExpense4"
        Me.txtTotalExpense4.OutputFormat = resources.GetString("txtTotalExpense4.OutputFormat")
        Me.txtTotalExpense4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalExpense4.Text = "TotalExpense4"
        Me.txtTotalExpense4.Top = 0.25!
        Me.txtTotalExpense4.Width = 1.166667!
        '
        'txtTotalExpense1
        '
        Me.txtTotalExpense1.CanGrow = False
        Me.txtTotalExpense1.Height = 0.1666667!
        Me.txtTotalExpense1.Left = 3.0!
        Me.txtTotalExpense1.Name = "txtTotalExpense1"
        Me.txtTotalExpense1.OutputFormat = resources.GetString("txtTotalExpense1.OutputFormat")
        Me.txtTotalExpense1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalExpense1.Text = "TotalExpense1"
        Me.txtTotalExpense1.Top = 0.25!
        Me.txtTotalExpense1.Width = 1.083333!
        '
        'txtTotalExpense5
        '
        Me.txtTotalExpense5.CanGrow = False
        Me.txtTotalExpense5.Height = 0.1666667!
        Me.txtTotalExpense5.Left = 7.5625!
        Me.txtTotalExpense5.Name = "txtTotalExpense5"
        Me.txtTotalExpense5.OutputFormat = resources.GetString("txtTotalExpense5.OutputFormat")
        Me.txtTotalExpense5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalExpense5.Text = "TotalExpense5"
        Me.txtTotalExpense5.Top = 0.25!
        Me.txtTotalExpense5.Width = 1.166667!
        '
        'lblTotalExpenses
        '
        Me.lblTotalExpenses.Height = 0.1666667!
        Me.lblTotalExpenses.HyperLink = Nothing
        Me.lblTotalExpenses.Left = 0.0!
        Me.lblTotalExpenses.Name = "lblTotalExpenses"
        Me.lblTotalExpenses.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblTotalExpenses.Text = "Total Expenses"
        Me.lblTotalExpenses.Top = 0.25!
        Me.lblTotalExpenses.Width = 2.5!
        '
        'txtTotalExpense3
        '
        Me.txtTotalExpense3.CanGrow = False
        Me.txtTotalExpense3.Height = 0.1666667!
        Me.txtTotalExpense3.Left = 5.25!
        Me.txtTotalExpense3.Name = "txtTotalExpense3"
        Me.txtTotalExpense3.OutputFormat = resources.GetString("txtTotalExpense3.OutputFormat")
        Me.txtTotalExpense3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalExpense3.Text = "TotalExpense3"
        Me.txtTotalExpense3.Top = 0.25!
        Me.txtTotalExpense3.Width = 1.166667!
        '
        'txtTotalIncomeBal
        '
        Me.txtTotalIncomeBal.CanGrow = False
        Me.txtTotalIncomeBal.Height = 0.1666667!
        Me.txtTotalIncomeBal.Left = 8.729167!
        Me.txtTotalIncomeBal.Name = "txtTotalIncomeBal"
        Me.txtTotalIncomeBal.OutputFormat = resources.GetString("txtTotalIncomeBal.OutputFormat")
        Me.txtTotalIncomeBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalIncomeBal.Text = "TotalIncomeBal"
        Me.txtTotalIncomeBal.Top = 0.08333334!
        Me.txtTotalIncomeBal.Width = 1.270833!
        '
        'txtTotalExpenseBal
        '
        Me.txtTotalExpenseBal.CanGrow = False
        Me.txtTotalExpenseBal.Height = 0.1666667!
        Me.txtTotalExpenseBal.Left = 8.708333!
        Me.txtTotalExpenseBal.Name = "txtTotalExpenseBal"
        Me.txtTotalExpenseBal.OutputFormat = resources.GetString("txtTotalExpenseBal.OutputFormat")
        Me.txtTotalExpenseBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalExpenseBal.Text = "TotalExpenseBal"
        Me.txtTotalExpenseBal.Top = 0.25!
        Me.txtTotalExpenseBal.Width = 1.291667!
        '
        'lblNetBeforeAdj
        '
        Me.lblNetBeforeAdj.Height = 0.1666667!
        Me.lblNetBeforeAdj.HyperLink = Nothing
        Me.lblNetBeforeAdj.Left = 0.0!
        Me.lblNetBeforeAdj.Name = "lblNetBeforeAdj"
        Me.lblNetBeforeAdj.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblNetBeforeAdj.Text = "Net Income Before Adjustments"
        Me.lblNetBeforeAdj.Top = 0.5277778!
        Me.lblNetBeforeAdj.Width = 2.5!
        '
        'lblInventoryAdj
        '
        Me.lblInventoryAdj.Height = 0.1666667!
        Me.lblInventoryAdj.HyperLink = Nothing
        Me.lblInventoryAdj.Left = 0.0!
        Me.lblInventoryAdj.Name = "lblInventoryAdj"
        Me.lblInventoryAdj.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblInventoryAdj.Text = "Inventory Adjustments"
        Me.lblInventoryAdj.Top = 0.6944444!
        Me.lblInventoryAdj.Width = 2.5!
        '
        'txtInventoryAdj1
        '
        Me.txtInventoryAdj1.CanGrow = False
        Me.txtInventoryAdj1.Height = 0.1666667!
        Me.txtInventoryAdj1.Left = 3.0!
        Me.txtInventoryAdj1.Name = "txtInventoryAdj1"
        Me.txtInventoryAdj1.OutputFormat = resources.GetString("txtInventoryAdj1.OutputFormat")
        Me.txtInventoryAdj1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtInventoryAdj1.Text = "InventoryAdj1"
        Me.txtInventoryAdj1.Top = 0.7048611!
        Me.txtInventoryAdj1.Width = 1.083333!
        '
        'txtInventoryAdjBal
        '
        Me.txtInventoryAdjBal.CanGrow = False
        Me.txtInventoryAdjBal.Height = 0.1666667!
        Me.txtInventoryAdjBal.Left = 8.729167!
        Me.txtInventoryAdjBal.Name = "txtInventoryAdjBal"
        Me.txtInventoryAdjBal.OutputFormat = resources.GetString("txtInventoryAdjBal.OutputFormat")
        Me.txtInventoryAdjBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtInventoryAdjBal.Text = "InventoryAdjBal"
        Me.txtInventoryAdjBal.Top = 0.6944444!
        Me.txtInventoryAdjBal.Width = 1.270833!
        '
        'txtInventoryAdj5
        '
        Me.txtInventoryAdj5.CanGrow = False
        Me.txtInventoryAdj5.Height = 0.1666667!
        Me.txtInventoryAdj5.Left = 7.583333!
        Me.txtInventoryAdj5.Name = "txtInventoryAdj5"
        Me.txtInventoryAdj5.OutputFormat = resources.GetString("txtInventoryAdj5.OutputFormat")
        Me.txtInventoryAdj5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtInventoryAdj5.Text = "InventoryAdj5"
        Me.txtInventoryAdj5.Top = 0.6944444!
        Me.txtInventoryAdj5.Width = 1.145833!
        '
        'txtInventoryAdj4
        '
        Me.txtInventoryAdj4.CanGrow = False
        Me.txtInventoryAdj4.Height = 0.1666667!
        Me.txtInventoryAdj4.Left = 6.416667!
        Me.txtInventoryAdj4.Name = "txtInventoryAdj4"
        Me.txtInventoryAdj4.OutputFormat = resources.GetString("txtInventoryAdj4.OutputFormat")
        Me.txtInventoryAdj4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtInventoryAdj4.Text = "InventoryAdj4"
        Me.txtInventoryAdj4.Top = 0.6944444!
        Me.txtInventoryAdj4.Width = 1.166667!
        '
        'txtInventoryAdj3
        '
        Me.txtInventoryAdj3.CanGrow = False
        Me.txtInventoryAdj3.Height = 0.1666667!
        Me.txtInventoryAdj3.Left = 5.25!
        Me.txtInventoryAdj3.Name = "txtInventoryAdj3"
        Me.txtInventoryAdj3.OutputFormat = resources.GetString("txtInventoryAdj3.OutputFormat")
        Me.txtInventoryAdj3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtInventoryAdj3.Text = "InventoryAdj3"
        Me.txtInventoryAdj3.Top = 0.6944444!
        Me.txtInventoryAdj3.Width = 1.166667!
        '
        'txtInventoryAdj2
        '
        Me.txtInventoryAdj2.CanGrow = False
        Me.txtInventoryAdj2.Height = 0.1666667!
        Me.txtInventoryAdj2.Left = 4.083333!
        Me.txtInventoryAdj2.Name = "txtInventoryAdj2"
        Me.txtInventoryAdj2.OutputFormat = resources.GetString("txtInventoryAdj2.OutputFormat")
        Me.txtInventoryAdj2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtInventoryAdj2.Text = "InventoryAdj2"
        Me.txtInventoryAdj2.Top = 0.6944444!
        Me.txtInventoryAdj2.Width = 1.166667!
        '
        'txtNetBeforeAdj1
        '
        Me.txtNetBeforeAdj1.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNetBeforeAdj1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj1.CanGrow = False
        Me.txtNetBeforeAdj1.Height = 0.1666667!
        Me.txtNetBeforeAdj1.Left = 3.0!
        Me.txtNetBeforeAdj1.Name = "txtNetBeforeAdj1"
        Me.txtNetBeforeAdj1.OutputFormat = resources.GetString("txtNetBeforeAdj1.OutputFormat")
        Me.txtNetBeforeAdj1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtNetBeforeAdj1.Text = "NetBeforeAdj1"
        Me.txtNetBeforeAdj1.Top = 0.5277778!
        Me.txtNetBeforeAdj1.Width = 1.083333!
        '
        'txtNetBeforeAdjBal
        '
        Me.txtNetBeforeAdjBal.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNetBeforeAdjBal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdjBal.CanGrow = False
        Me.txtNetBeforeAdjBal.Height = 0.1666667!
        Me.txtNetBeforeAdjBal.Left = 8.697917!
        Me.txtNetBeforeAdjBal.Name = "txtNetBeforeAdjBal"
        Me.txtNetBeforeAdjBal.OutputFormat = resources.GetString("txtNetBeforeAdjBal.OutputFormat")
        Me.txtNetBeforeAdjBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtNetBeforeAdjBal.Text = "NetBeforeAdjBal"
        Me.txtNetBeforeAdjBal.Top = 0.5277778!
        Me.txtNetBeforeAdjBal.Width = 1.302083!
        '
        'txtNetBeforeAdj5
        '
        Me.txtNetBeforeAdj5.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNetBeforeAdj5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj5.CanGrow = False
        Me.txtNetBeforeAdj5.Height = 0.1666667!
        Me.txtNetBeforeAdj5.Left = 7.583333!
        Me.txtNetBeforeAdj5.Name = "txtNetBeforeAdj5"
        Me.txtNetBeforeAdj5.OutputFormat = resources.GetString("txtNetBeforeAdj5.OutputFormat")
        Me.txtNetBeforeAdj5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtNetBeforeAdj5.Text = "NetBeforeAdj5"
        Me.txtNetBeforeAdj5.Top = 0.5277778!
        Me.txtNetBeforeAdj5.Width = 1.145833!
        '
        'txtNetBeforeAdj4
        '
        Me.txtNetBeforeAdj4.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNetBeforeAdj4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj4.CanGrow = False
        Me.txtNetBeforeAdj4.Height = 0.1666667!
        Me.txtNetBeforeAdj4.Left = 6.416667!
        Me.txtNetBeforeAdj4.Name = "txtNetBeforeAdj4"
        Me.txtNetBeforeAdj4.OutputFormat = resources.GetString("txtNetBeforeAdj4.OutputFormat")
        Me.txtNetBeforeAdj4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtNetBeforeAdj4.Text = "NetBeforeAdj4"
        Me.txtNetBeforeAdj4.Top = 0.5277778!
        Me.txtNetBeforeAdj4.Width = 1.166667!
        '
        'txtNetBeforeAdj3
        '
        Me.txtNetBeforeAdj3.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNetBeforeAdj3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj3.CanGrow = False
        Me.txtNetBeforeAdj3.Height = 0.1666667!
        Me.txtNetBeforeAdj3.Left = 5.25!
        Me.txtNetBeforeAdj3.Name = "txtNetBeforeAdj3"
        Me.txtNetBeforeAdj3.OutputFormat = resources.GetString("txtNetBeforeAdj3.OutputFormat")
        Me.txtNetBeforeAdj3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtNetBeforeAdj3.Text = "NetBeforeAdj3"
        Me.txtNetBeforeAdj3.Top = 0.5277778!
        Me.txtNetBeforeAdj3.Width = 1.166667!
        '
        'txtNetBeforeAdj2
        '
        Me.txtNetBeforeAdj2.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNetBeforeAdj2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj2.CanGrow = False
        Me.txtNetBeforeAdj2.Height = 0.1666667!
        Me.txtNetBeforeAdj2.Left = 4.083333!
        Me.txtNetBeforeAdj2.Name = "txtNetBeforeAdj2"
        Me.txtNetBeforeAdj2.OutputFormat = resources.GetString("txtNetBeforeAdj2.OutputFormat")
        Me.txtNetBeforeAdj2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtNetBeforeAdj2.Text = "NetBeforeAdj2"
        Me.txtNetBeforeAdj2.Top = 0.5277778!
        Me.txtNetBeforeAdj2.Width = 1.166667!
        '
        'lblMessage
        '
        Me.lblMessage.Height = 0.3243061!
        Me.lblMessage.HyperLink = Nothing
        Me.lblMessage.Left = 0.0!
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; ddo-char-set: 0"
        Me.lblMessage.Text = "Note that if all enterprises have not been selected for this report, the sum of t" &
    "he enterprise amounts may not equal the Account Balance amount on a given line."
        Me.lblMessage.Top = 1.300694!
        Me.lblMessage.Width = 10.0!
        '
        'lblNetIncome
        '
        Me.lblNetIncome.Height = 0.1666667!
        Me.lblNetIncome.HyperLink = Nothing
        Me.lblNetIncome.Left = 0.0!
        Me.lblNetIncome.Name = "lblNetIncome"
        Me.lblNetIncome.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblNetIncome.Text = "NET INCOME (LOSS)"
        Me.lblNetIncome.Top = 0.9673611!
        Me.lblNetIncome.Width = 2.5!
        '
        'txtNet1
        '
        Me.txtNet1.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNet1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet1.CanGrow = False
        Me.txtNet1.Height = 0.1666667!
        Me.txtNet1.Left = 3.0!
        Me.txtNet1.Name = "txtNet1"
        Me.txtNet1.OutputFormat = resources.GetString("txtNet1.OutputFormat")
        Me.txtNet1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 0"
        Me.txtNet1.Text = "Net1"
        Me.txtNet1.Top = 0.9673611!
        Me.txtNet1.Width = 1.083333!
        '
        'txtNetBal
        '
        Me.txtNetBal.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNetBal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBal.CanGrow = False
        Me.txtNetBal.Height = 0.1666667!
        Me.txtNetBal.Left = 8.729167!
        Me.txtNetBal.Name = "txtNetBal"
        Me.txtNetBal.OutputFormat = resources.GetString("txtNetBal.OutputFormat")
        Me.txtNetBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtNetBal.Text = "NetBal"
        Me.txtNetBal.Top = 0.9673611!
        Me.txtNetBal.Width = 1.270833!
        '
        'txtNet5
        '
        Me.txtNet5.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNet5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet5.CanGrow = False
        Me.txtNet5.Height = 0.1666667!
        Me.txtNet5.Left = 7.583333!
        Me.txtNet5.Name = "txtNet5"
        Me.txtNet5.OutputFormat = resources.GetString("txtNet5.OutputFormat")
        Me.txtNet5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 0"
        Me.txtNet5.Text = "Net5"
        Me.txtNet5.Top = 0.9673611!
        Me.txtNet5.Width = 1.145833!
        '
        'txtNet4
        '
        Me.txtNet4.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNet4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet4.CanGrow = False
        Me.txtNet4.Height = 0.1666667!
        Me.txtNet4.Left = 6.416667!
        Me.txtNet4.Name = "txtNet4"
        Me.txtNet4.OutputFormat = resources.GetString("txtNet4.OutputFormat")
        Me.txtNet4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 0"
        Me.txtNet4.Text = "Net4"
        Me.txtNet4.Top = 0.9673611!
        Me.txtNet4.Width = 1.166667!
        '
        'txtNet3
        '
        Me.txtNet3.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNet3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet3.CanGrow = False
        Me.txtNet3.Height = 0.1666667!
        Me.txtNet3.Left = 5.25!
        Me.txtNet3.Name = "txtNet3"
        Me.txtNet3.OutputFormat = resources.GetString("txtNet3.OutputFormat")
        Me.txtNet3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 0"
        Me.txtNet3.Text = "Net3"
        Me.txtNet3.Top = 0.9673611!
        Me.txtNet3.Width = 1.166667!
        '
        'txtNet2
        '
        Me.txtNet2.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtNet2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet2.CanGrow = False
        Me.txtNet2.Height = 0.1666667!
        Me.txtNet2.Left = 4.083333!
        Me.txtNet2.Name = "txtNet2"
        Me.txtNet2.OutputFormat = resources.GetString("txtNet2.OutputFormat")
        Me.txtNet2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 0"
        Me.txtNet2.Text = "Net2"
        Me.txtNet2.Top = 0.9673611!
        Me.txtNet2.Width = 1.166667!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.Line1, Me.txtHeaderBal, Me.txtHeader5, Me.txtHeader4, Me.txtHeader3, Me.txtHeader2, Me.txtHeader1})
        Me.PageHeader.Height = 0.50625!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.0!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.15!
        Me.lblDescription.Width = 1.25!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.3333333!
        Me.Line1.Width = 9.999306!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 9.999306!
        Me.Line1.Y1 = 0.3333333!
        Me.Line1.Y2 = 0.3333333!
        '
        'txtHeaderBal
        '
        Me.txtHeaderBal.CanGrow = False
        Me.txtHeaderBal.Height = 0.2!
        Me.txtHeaderBal.Left = 8.750001!
        Me.txtHeaderBal.Name = "txtHeaderBal"
        Me.txtHeaderBal.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtHeaderBal.Text = "Account Balance"
        Me.txtHeaderBal.Top = 0.15!
        Me.txtHeaderBal.Width = 1.25!
        '
        'txtHeader5
        '
        Me.txtHeader5.CanGrow = False
        Me.txtHeader5.Height = 0.2!
        Me.txtHeader5.Left = 7.65!
        Me.txtHeader5.Name = "txtHeader5"
        Me.txtHeader5.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtHeader5.Text = "Header5"
        Me.txtHeader5.Top = 0.15!
        Me.txtHeader5.Width = 1.1!
        '
        'txtHeader4
        '
        Me.txtHeader4.CanGrow = False
        Me.txtHeader4.Height = 0.2!
        Me.txtHeader4.Left = 6.5!
        Me.txtHeader4.Name = "txtHeader4"
        Me.txtHeader4.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtHeader4.Text = "Header4"
        Me.txtHeader4.Top = 0.15!
        Me.txtHeader4.Width = 1.1!
        '
        'txtHeader3
        '
        Me.txtHeader3.CanGrow = False
        Me.txtHeader3.Height = 0.2!
        Me.txtHeader3.Left = 5.35!
        Me.txtHeader3.Name = "txtHeader3"
        Me.txtHeader3.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtHeader3.Text = "Header3"
        Me.txtHeader3.Top = 0.15!
        Me.txtHeader3.Width = 1.1!
        '
        'txtHeader2
        '
        Me.txtHeader2.CanGrow = False
        Me.txtHeader2.Height = 0.2!
        Me.txtHeader2.Left = 4.15!
        Me.txtHeader2.Name = "txtHeader2"
        Me.txtHeader2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtHeader2.Text = "Header2"
        Me.txtHeader2.Top = 0.15!
        Me.txtHeader2.Width = 1.1!
        '
        'txtHeader1
        '
        Me.txtHeader1.CanGrow = False
        Me.txtHeader1.Height = 0.2!
        Me.txtHeader1.Left = 3.0!
        Me.txtHeader1.Name = "txtHeader1"
        Me.txtHeader1.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtHeader1.Text = "Header1"
        Me.txtHeader1.Top = 0.15!
        Me.txtHeader1.Width = 1.1!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupTitle})
        Me.GroupHeader2.DataField = "categoryID"
        Me.GroupHeader2.Height = 0.2076389!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'lblGroupTitle
        '
        Me.lblGroupTitle.CanGrow = False
        Me.lblGroupTitle.Height = 0.1909722!
        Me.lblGroupTitle.Left = 0.0!
        Me.lblGroupTitle.Name = "lblGroupTitle"
        Me.lblGroupTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblGroupTitle.Text = "GroupTitle"
        Me.lblGroupTitle.Top = 0.0!
        Me.lblGroupTitle.Width = 2.875!
        '
        'GroupFooter4
        '
        Me.GroupFooter4.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotal2, Me.txtTotal3, Me.txtTotal4, Me.txtTotal5, Me.lblGroupFooter, Me.txtTotal1, Me.txtTotalBal})
        Me.GroupFooter4.Height = 0.2291667!
        Me.GroupFooter4.Name = "GroupFooter4"
        '
        'txtTotal2
        '
        Me.txtTotal2.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotal2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal2.CanGrow = False
        Me.txtTotal2.DataField = "Col2"
        Me.txtTotal2.Height = 0.1666667!
        Me.txtTotal2.Left = 4.083333!
        Me.txtTotal2.Name = "txtTotal2"
        Me.txtTotal2.OutputFormat = resources.GetString("txtTotal2.OutputFormat")
        Me.txtTotal2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotal2.SummaryGroup = "GroupHeader2"
        Me.txtTotal2.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtTotal2.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtTotal2.Text = "Total2"
        Me.txtTotal2.Top = 0.02777778!
        Me.txtTotal2.Width = 1.166667!
        '
        'txtTotal3
        '
        Me.txtTotal3.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotal3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal3.CanGrow = False
        Me.txtTotal3.DataField = "Col3"
        Me.txtTotal3.Height = 0.1666667!
        Me.txtTotal3.Left = 5.25!
        Me.txtTotal3.Name = "txtTotal3"
        Me.txtTotal3.OutputFormat = resources.GetString("txtTotal3.OutputFormat")
        Me.txtTotal3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotal3.SummaryGroup = "GroupHeader2"
        Me.txtTotal3.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtTotal3.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtTotal3.Text = "Total3"
        Me.txtTotal3.Top = 0.02777778!
        Me.txtTotal3.Width = 1.166667!
        '
        'txtTotal4
        '
        Me.txtTotal4.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotal4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal4.CanGrow = False
        Me.txtTotal4.DataField = "Col4"
        Me.txtTotal4.Height = 0.1666667!
        Me.txtTotal4.Left = 6.416667!
        Me.txtTotal4.Name = "txtTotal4"
        Me.txtTotal4.OutputFormat = resources.GetString("txtTotal4.OutputFormat")
        Me.txtTotal4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotal4.SummaryGroup = "GroupHeader2"
        Me.txtTotal4.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtTotal4.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtTotal4.Text = "Total4"
        Me.txtTotal4.Top = 0.02777778!
        Me.txtTotal4.Width = 1.166667!
        '
        'txtTotal5
        '
        Me.txtTotal5.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotal5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal5.CanGrow = False
        Me.txtTotal5.DataField = "Col5"
        Me.txtTotal5.Height = 0.1666667!
        Me.txtTotal5.Left = 7.583333!
        Me.txtTotal5.Name = "txtTotal5"
        Me.txtTotal5.OutputFormat = resources.GetString("txtTotal5.OutputFormat")
        Me.txtTotal5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotal5.SummaryGroup = "GroupHeader2"
        Me.txtTotal5.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtTotal5.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtTotal5.Text = "Total5"
        Me.txtTotal5.Top = 0.02777778!
        Me.txtTotal5.Width = 1.166667!
        '
        'lblGroupFooter
        '
        Me.lblGroupFooter.CanGrow = False
        Me.lblGroupFooter.Height = 0.1909722!
        Me.lblGroupFooter.Left = 0.0!
        Me.lblGroupFooter.Name = "lblGroupFooter"
        Me.lblGroupFooter.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblGroupFooter.Text = "GroupFooter"
        Me.lblGroupFooter.Top = 0.02777778!
        Me.lblGroupFooter.Width = 2.875!
        '
        'txtTotal1
        '
        Me.txtTotal1.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotal1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal1.CanGrow = False
        Me.txtTotal1.DataField = "Col1"
        Me.txtTotal1.Height = 0.1666667!
        Me.txtTotal1.Left = 3.0!
        Me.txtTotal1.Name = "txtTotal1"
        Me.txtTotal1.OutputFormat = resources.GetString("txtTotal1.OutputFormat")
        Me.txtTotal1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotal1.SummaryGroup = "GroupHeader2"
        Me.txtTotal1.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtTotal1.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtTotal1.Text = "Total1"
        Me.txtTotal1.Top = 0.02777778!
        Me.txtTotal1.Width = 1.083333!
        '
        'txtTotalBal
        '
        Me.txtTotalBal.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtTotalBal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalBal.CanGrow = False
        Me.txtTotalBal.DataField = "AcctBal"
        Me.txtTotalBal.Height = 0.1666667!
        Me.txtTotalBal.Left = 8.75!
        Me.txtTotalBal.Name = "txtTotalBal"
        Me.txtTotalBal.OutputFormat = resources.GetString("txtTotalBal.OutputFormat")
        Me.txtTotalBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtTotalBal.SummaryGroup = "GroupHeader2"
        Me.txtTotalBal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtTotalBal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtTotalBal.Text = "TotalBal"
        Me.txtTotalBal.Top = 0.02777778!
        Me.txtTotalBal.Width = 1.25!
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0.0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 10.0!
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.224!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.0!
        Me.txtReportDate.Name = "txtReportDate"
        Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
        Me.txtReportDate.Text = "Date"
        Me.txtReportDate.Top = 0.19!
        Me.txtReportDate.Width = 1.0!
        '
        'rtfFooter
        '
        Me.rtfFooter.AutoReplaceFields = True
        Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfFooter.Height = 0.1800001!
        Me.rtfFooter.Left = 0.0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = -1.97906E-09!
        Me.rtfFooter.Width = 2.224!
        '
        'rptIncomeExpenseEnterprise
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter4)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size:" &
            " 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 1" &
            "4pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size:" &
            " 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size:" &
            " 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading4", "Normal"))
        CType(Me.txtAcctBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalIncome5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalIncome4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalIncome3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalIncome2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalIncome1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalExpense2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalExpense4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalExpense1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalExpense5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalExpenses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalExpense3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalIncomeBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalExpenseBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetBeforeAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInventoryAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInventoryAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInventoryAdjBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInventoryAdj5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInventoryAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInventoryAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInventoryAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdjBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeaderBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeader5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeader4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeader3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeader2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeader1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupFooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
End Class
