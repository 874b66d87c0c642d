<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptIncomeExpense5Year
    '[ActiveReports Designer generated code]
		Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
		Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
		Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
		Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
		Private WithEvents GroupFooter4 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
		Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
		Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
		Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
		Private lblCol1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private lblCol2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private lblCol3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private lblCol4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private lblCol5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private lblGroupTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtCol2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtCol1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtCol3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtCol4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtCol5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtTotal2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtTotal3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtTotal4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtTotal5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private lblGroupFooterStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Private txtTotal1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Private txtNetBeforeAdj2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBeforeAdj4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBeforeAdj1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetBeforeAdj5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblNetIncome As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtNetBeforeAdj3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDepExp5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblDepExpStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetAfterDep5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblNetAfterDepStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtOptInvAdj2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtOptInvAdj4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtOptInvAdj1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtOptInvAdj5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblOptInvAdjStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtOptInvAdj3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMandInvAdj1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMandInvAdj2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMandInvAdj3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMandInvAdj4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMandInvAdj5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblMandInvAdjStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNet5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNet4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNet3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNet2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNet1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblWarningMsg1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptIncomeExpense5Year))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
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
        Me.txtNetBeforeAdj2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBeforeAdj4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBeforeAdj1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetBeforeAdj5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNetIncome = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNetBeforeAdj3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDepExp5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDepExpStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetAfterDep5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNetAfterDepStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOptInvAdj2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOptInvAdj4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOptInvAdj1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOptInvAdj5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOptInvAdjStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOptInvAdj3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMandInvAdj1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMandInvAdj2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMandInvAdj3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMandInvAdj4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMandInvAdj5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblMandInvAdjStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNet5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNet4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNet3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNet2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNet1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblWarningMsg1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCol3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCol4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCol5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblGroupTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter4 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtTotal1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblGroupFooterStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol5, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtNetBeforeAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepExp5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDepExpStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetAfterDep5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetAfterDepStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptInvAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptInvAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptInvAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptInvAdj5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOptInvAdjStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptInvAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMandInvAdj1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMandInvAdj2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMandInvAdj3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMandInvAdj4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMandInvAdj5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMandInvAdjStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWarningMsg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupFooterStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCol2, Me.txtCol1, Me.txtCol3, Me.txtCol4, Me.txtCol5, Me.txtDescription})
        Me.Detail.Height = 0.2!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtCol2
        '
        Me.txtCol2.CanGrow = False
        Me.txtCol2.DataField = "Col2"
        Me.txtCol2.Height = 0.2!
        Me.txtCol2.Left = 5.7!
        Me.txtCol2.Name = "txtCol2"
        Me.txtCol2.OutputFormat = resources.GetString("txtCol2.OutputFormat")
        Me.txtCol2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtCol2.Text = "Col2"
        Me.txtCol2.Top = 0!
        Me.txtCol2.Width = 0.9000001!
        '
        'txtCol1
        '
        Me.txtCol1.CanGrow = False
        Me.txtCol1.DataField = "Col1"
        Me.txtCol1.Height = 0.2!
        Me.txtCol1.Left = 6.6!
        Me.txtCol1.Name = "txtCol1"
        Me.txtCol1.OutputFormat = resources.GetString("txtCol1.OutputFormat")
        Me.txtCol1.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtCol1.Text = "Col1"
        Me.txtCol1.Top = 0!
        Me.txtCol1.Width = 0.9000001!
        '
        'txtCol3
        '
        Me.txtCol3.CanGrow = False
        Me.txtCol3.DataField = "Col3"
        Me.txtCol3.Height = 0.2!
        Me.txtCol3.Left = 4.8!
        Me.txtCol3.Name = "txtCol3"
        Me.txtCol3.OutputFormat = resources.GetString("txtCol3.OutputFormat")
        Me.txtCol3.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtCol3.Text = "Col3"
        Me.txtCol3.Top = 0!
        Me.txtCol3.Width = 0.9000001!
        '
        'txtCol4
        '
        Me.txtCol4.CanGrow = False
        Me.txtCol4.DataField = "Col4"
        Me.txtCol4.Height = 0.2!
        Me.txtCol4.Left = 3.9!
        Me.txtCol4.Name = "txtCol4"
        Me.txtCol4.OutputFormat = resources.GetString("txtCol4.OutputFormat")
        Me.txtCol4.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtCol4.Text = "Col4"
        Me.txtCol4.Top = 0!
        Me.txtCol4.Width = 0.9000001!
        '
        'txtCol5
        '
        Me.txtCol5.CanGrow = False
        Me.txtCol5.DataField = "Col5"
        Me.txtCol5.Height = 0.2!
        Me.txtCol5.Left = 3.0!
        Me.txtCol5.Name = "txtCol5"
        Me.txtCol5.OutputFormat = resources.GetString("txtCol5.OutputFormat")
        Me.txtCol5.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtCol5.Text = "Col5"
        Me.txtCol5.Top = 0!
        Me.txtCol5.Width = 0.8999999!
        '
        'txtDescription
        '
        Me.txtDescription.CanGrow = False
        Me.txtDescription.DataField = "'= If [@SubNo] <> 0 Then" & vbCrLf & "    ""    "" + [tmpIncExp.Description]" & vbCrLf & "Else" & vbCrLf & "    [tmpIncExp.Description]"
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 0.25!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 2.75!
        '
        'ReportHeader
        '
        Me.ReportHeader.CanShrink = True
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.116666!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 7.501!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalIncome5, Me.txtTotalIncome4, Me.txtTotalIncome3, Me.txtTotalIncome2, Me.txtTotalIncome1, Me.lblTotalIncome, Me.txtTotalExpense2, Me.txtTotalExpense4, Me.txtTotalExpense1, Me.txtTotalExpense5, Me.lblTotalExpenses, Me.txtTotalExpense3, Me.txtNetBeforeAdj2, Me.txtNetBeforeAdj4, Me.txtNetBeforeAdj1, Me.txtNetBeforeAdj5, Me.lblNetIncome, Me.txtNetBeforeAdj3, Me.txtDepExp5, Me.lblDepExpStr, Me.txtNetAfterDep5, Me.lblNetAfterDepStr, Me.txtOptInvAdj2, Me.txtOptInvAdj4, Me.txtOptInvAdj1, Me.txtOptInvAdj5, Me.lblOptInvAdjStr, Me.txtOptInvAdj3, Me.txtMandInvAdj1, Me.txtMandInvAdj2, Me.txtMandInvAdj3, Me.txtMandInvAdj4, Me.txtMandInvAdj5, Me.lblMandInvAdjStr, Me.txtNet5, Me.txtNet4, Me.txtNet3, Me.txtNet2, Me.txtNet1, Me.Text7, Me.lblWarningMsg1})
        Me.ReportFooter.Height = 2.408333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'txtTotalIncome5
        '
        Me.txtTotalIncome5.CanGrow = False
        Me.txtTotalIncome5.Height = 0.2!
        Me.txtTotalIncome5.Left = 3.0!
        Me.txtTotalIncome5.Name = "txtTotalIncome5"
        Me.txtTotalIncome5.OutputFormat = resources.GetString("txtTotalIncome5.OutputFormat")
        Me.txtTotalIncome5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalIncome5.Text = "TotalIncome5"
        Me.txtTotalIncome5.Top = 0!
        Me.txtTotalIncome5.Width = 0.8999999!
        '
        'txtTotalIncome4
        '
        Me.txtTotalIncome4.CanGrow = False
        Me.txtTotalIncome4.Height = 0.2!
        Me.txtTotalIncome4.Left = 3.9!
        Me.txtTotalIncome4.Name = "txtTotalIncome4"
        Me.txtTotalIncome4.OutputFormat = resources.GetString("txtTotalIncome4.OutputFormat")
        Me.txtTotalIncome4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalIncome4.Text = "TotalIncome4"
        Me.txtTotalIncome4.Top = 0!
        Me.txtTotalIncome4.Width = 0.9000001!
        '
        'txtTotalIncome3
        '
        Me.txtTotalIncome3.CanGrow = False
        Me.txtTotalIncome3.Height = 0.2!
        Me.txtTotalIncome3.Left = 4.8!
        Me.txtTotalIncome3.Name = "txtTotalIncome3"
        Me.txtTotalIncome3.OutputFormat = resources.GetString("txtTotalIncome3.OutputFormat")
        Me.txtTotalIncome3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalIncome3.Text = "TotalIncome3"
        Me.txtTotalIncome3.Top = 0!
        Me.txtTotalIncome3.Width = 0.9000001!
        '
        'txtTotalIncome2
        '
        Me.txtTotalIncome2.CanGrow = False
        Me.txtTotalIncome2.Height = 0.2!
        Me.txtTotalIncome2.Left = 5.7!
        Me.txtTotalIncome2.Name = "txtTotalIncome2"
        Me.txtTotalIncome2.OutputFormat = resources.GetString("txtTotalIncome2.OutputFormat")
        Me.txtTotalIncome2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalIncome2.Text = "TotalIncome2"
        Me.txtTotalIncome2.Top = 0!
        Me.txtTotalIncome2.Width = 0.9000001!
        '
        'txtTotalIncome1
        '
        Me.txtTotalIncome1.CanGrow = False
        Me.txtTotalIncome1.Height = 0.2!
        Me.txtTotalIncome1.Left = 6.6!
        Me.txtTotalIncome1.Name = "txtTotalIncome1"
        Me.txtTotalIncome1.OutputFormat = resources.GetString("txtTotalIncome1.OutputFormat")
        Me.txtTotalIncome1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalIncome1.Text = "Totalncome1"
        Me.txtTotalIncome1.Top = 0!
        Me.txtTotalIncome1.Width = 0.9000001!
        '
        'lblTotalIncome
        '
        Me.lblTotalIncome.Height = 0.2!
        Me.lblTotalIncome.HyperLink = Nothing
        Me.lblTotalIncome.Left = 0!
        Me.lblTotalIncome.Name = "lblTotalIncome"
        Me.lblTotalIncome.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblTotalIncome.Text = "Total Income"
        Me.lblTotalIncome.Top = 0!
        Me.lblTotalIncome.Width = 3.0!
        '
        'txtTotalExpense2
        '
        Me.txtTotalExpense2.CanGrow = False
        Me.txtTotalExpense2.Height = 0.2!
        Me.txtTotalExpense2.Left = 5.7!
        Me.txtTotalExpense2.Name = "txtTotalExpense2"
        Me.txtTotalExpense2.OutputFormat = resources.GetString("txtTotalExpense2.OutputFormat")
        Me.txtTotalExpense2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalExpense2.Text = "TotalExpense2"
        Me.txtTotalExpense2.Top = 0.2!
        Me.txtTotalExpense2.Width = 0.9000001!
        '
        'txtTotalExpense4
        '
        Me.txtTotalExpense4.CanGrow = False
        Me.txtTotalExpense4.Height = 0.2!
        Me.txtTotalExpense4.Left = 3.9!
        Me.txtTotalExpense4.Name = "txtTotalExpense4"
        Me.txtTotalExpense4.OutputFormat = resources.GetString("txtTotalExpense4.OutputFormat")
        Me.txtTotalExpense4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalExpense4.Text = "TotalExpense4"
        Me.txtTotalExpense4.Top = 0.2!
        Me.txtTotalExpense4.Width = 0.9000001!
        '
        'txtTotalExpense1
        '
        Me.txtTotalExpense1.CanGrow = False
        Me.txtTotalExpense1.Height = 0.2!
        Me.txtTotalExpense1.Left = 6.6!
        Me.txtTotalExpense1.Name = "txtTotalExpense1"
        Me.txtTotalExpense1.OutputFormat = resources.GetString("txtTotalExpense1.OutputFormat")
        Me.txtTotalExpense1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalExpense1.Text = "TotalExpense1"
        Me.txtTotalExpense1.Top = 0.2!
        Me.txtTotalExpense1.Width = 0.9000001!
        '
        'txtTotalExpense5
        '
        Me.txtTotalExpense5.CanGrow = False
        Me.txtTotalExpense5.Height = 0.2!
        Me.txtTotalExpense5.Left = 3.0!
        Me.txtTotalExpense5.Name = "txtTotalExpense5"
        Me.txtTotalExpense5.OutputFormat = resources.GetString("txtTotalExpense5.OutputFormat")
        Me.txtTotalExpense5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalExpense5.Text = "TotalExpense5"
        Me.txtTotalExpense5.Top = 0.2!
        Me.txtTotalExpense5.Width = 0.8999999!
        '
        'lblTotalExpenses
        '
        Me.lblTotalExpenses.Height = 0.2!
        Me.lblTotalExpenses.HyperLink = Nothing
        Me.lblTotalExpenses.Left = 0!
        Me.lblTotalExpenses.Name = "lblTotalExpenses"
        Me.lblTotalExpenses.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblTotalExpenses.Text = "Total Expenses"
        Me.lblTotalExpenses.Top = 0.2!
        Me.lblTotalExpenses.Width = 3.0!
        '
        'txtTotalExpense3
        '
        Me.txtTotalExpense3.CanGrow = False
        Me.txtTotalExpense3.Height = 0.2!
        Me.txtTotalExpense3.Left = 4.8!
        Me.txtTotalExpense3.Name = "txtTotalExpense3"
        Me.txtTotalExpense3.OutputFormat = resources.GetString("txtTotalExpense3.OutputFormat")
        Me.txtTotalExpense3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotalExpense3.Text = "TotalExpense3"
        Me.txtTotalExpense3.Top = 0.2!
        Me.txtTotalExpense3.Width = 0.9000001!
        '
        'txtNetBeforeAdj2
        '
        Me.txtNetBeforeAdj2.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtNetBeforeAdj2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj2.CanGrow = False
        Me.txtNetBeforeAdj2.Height = 0.2!
        Me.txtNetBeforeAdj2.Left = 5.7!
        Me.txtNetBeforeAdj2.Name = "txtNetBeforeAdj2"
        Me.txtNetBeforeAdj2.OutputFormat = resources.GetString("txtNetBeforeAdj2.OutputFormat")
        Me.txtNetBeforeAdj2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNetBeforeAdj2.Text = "NetBeforeAdj2"
        Me.txtNetBeforeAdj2.Top = 0.4!
        Me.txtNetBeforeAdj2.Width = 0.9000001!
        '
        'txtNetBeforeAdj4
        '
        Me.txtNetBeforeAdj4.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtNetBeforeAdj4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj4.CanGrow = False
        Me.txtNetBeforeAdj4.Height = 0.2!
        Me.txtNetBeforeAdj4.Left = 3.9!
        Me.txtNetBeforeAdj4.Name = "txtNetBeforeAdj4"
        Me.txtNetBeforeAdj4.OutputFormat = resources.GetString("txtNetBeforeAdj4.OutputFormat")
        Me.txtNetBeforeAdj4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNetBeforeAdj4.Text = "NetBeforeAdj4"
        Me.txtNetBeforeAdj4.Top = 0.4!
        Me.txtNetBeforeAdj4.Width = 0.9000001!
        '
        'txtNetBeforeAdj1
        '
        Me.txtNetBeforeAdj1.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtNetBeforeAdj1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj1.CanGrow = False
        Me.txtNetBeforeAdj1.Height = 0.2!
        Me.txtNetBeforeAdj1.Left = 6.6!
        Me.txtNetBeforeAdj1.Name = "txtNetBeforeAdj1"
        Me.txtNetBeforeAdj1.OutputFormat = resources.GetString("txtNetBeforeAdj1.OutputFormat")
        Me.txtNetBeforeAdj1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNetBeforeAdj1.Text = "NetBeforeAdj1"
        Me.txtNetBeforeAdj1.Top = 0.4!
        Me.txtNetBeforeAdj1.Width = 0.9000001!
        '
        'txtNetBeforeAdj5
        '
        Me.txtNetBeforeAdj5.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtNetBeforeAdj5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj5.CanGrow = False
        Me.txtNetBeforeAdj5.Height = 0.2!
        Me.txtNetBeforeAdj5.Left = 3.0!
        Me.txtNetBeforeAdj5.Name = "txtNetBeforeAdj5"
        Me.txtNetBeforeAdj5.OutputFormat = resources.GetString("txtNetBeforeAdj5.OutputFormat")
        Me.txtNetBeforeAdj5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNetBeforeAdj5.Text = "NetBeforeAdj5"
        Me.txtNetBeforeAdj5.Top = 0.4!
        Me.txtNetBeforeAdj5.Width = 0.8999999!
        '
        'lblNetIncome
        '
        Me.lblNetIncome.Height = 0.2!
        Me.lblNetIncome.HyperLink = Nothing
        Me.lblNetIncome.Left = 0!
        Me.lblNetIncome.Name = "lblNetIncome"
        Me.lblNetIncome.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblNetIncome.Text = "NET INCOME (before adj.)"
        Me.lblNetIncome.Top = 0.4!
        Me.lblNetIncome.Width = 3.0!
        '
        'txtNetBeforeAdj3
        '
        Me.txtNetBeforeAdj3.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtNetBeforeAdj3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj3.CanGrow = False
        Me.txtNetBeforeAdj3.Height = 0.2!
        Me.txtNetBeforeAdj3.Left = 4.8!
        Me.txtNetBeforeAdj3.Name = "txtNetBeforeAdj3"
        Me.txtNetBeforeAdj3.OutputFormat = resources.GetString("txtNetBeforeAdj3.OutputFormat")
        Me.txtNetBeforeAdj3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNetBeforeAdj3.Text = "NetBeforeAdj3"
        Me.txtNetBeforeAdj3.Top = 0.4!
        Me.txtNetBeforeAdj3.Width = 0.9000001!
        '
        'txtDepExp5
        '
        Me.txtDepExp5.CanGrow = False
        Me.txtDepExp5.Height = 0.2!
        Me.txtDepExp5.Left = 3.0!
        Me.txtDepExp5.Name = "txtDepExp5"
        Me.txtDepExp5.OutputFormat = resources.GetString("txtDepExp5.OutputFormat")
        Me.txtDepExp5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtDepExp5.Text = "DepExp5"
        Me.txtDepExp5.Top = 0.72!
        Me.txtDepExp5.Width = 0.8999999!
        '
        'lblDepExpStr
        '
        Me.lblDepExpStr.CanGrow = False
        Me.lblDepExpStr.Height = 0.2!
        Me.lblDepExpStr.Left = 2.384186E-07!
        Me.lblDepExpStr.Name = "lblDepExpStr"
        Me.lblDepExpStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDepExpStr.Text = "DepExpStr"
        Me.lblDepExpStr.Top = 0.7199999!
        Me.lblDepExpStr.Width = 3.0!
        '
        'txtNetAfterDep5
        '
        Me.txtNetAfterDep5.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtNetAfterDep5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetAfterDep5.CanGrow = False
        Me.txtNetAfterDep5.Height = 0.2000001!
        Me.txtNetAfterDep5.Left = 3.0!
        Me.txtNetAfterDep5.Name = "txtNetAfterDep5"
        Me.txtNetAfterDep5.OutputFormat = resources.GetString("txtNetAfterDep5.OutputFormat")
        Me.txtNetAfterDep5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNetAfterDep5.Text = "NetAfterDep5"
        Me.txtNetAfterDep5.Top = 0.9199999!
        Me.txtNetAfterDep5.Width = 0.8999999!
        '
        'lblNetAfterDepStr
        '
        Me.lblNetAfterDepStr.CanGrow = False
        Me.lblNetAfterDepStr.Height = 0.2!
        Me.lblNetAfterDepStr.Left = 2.384186E-07!
        Me.lblNetAfterDepStr.Name = "lblNetAfterDepStr"
        Me.lblNetAfterDepStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblNetAfterDepStr.Text = "NetAfterDepStr"
        Me.lblNetAfterDepStr.Top = 0.9199999!
        Me.lblNetAfterDepStr.Width = 3.0!
        '
        'txtOptInvAdj2
        '
        Me.txtOptInvAdj2.CanGrow = False
        Me.txtOptInvAdj2.Height = 0.2000001!
        Me.txtOptInvAdj2.Left = 5.7!
        Me.txtOptInvAdj2.Name = "txtOptInvAdj2"
        Me.txtOptInvAdj2.OutputFormat = resources.GetString("txtOptInvAdj2.OutputFormat")
        Me.txtOptInvAdj2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtOptInvAdj2.Text = "OptInvAdj2"
        Me.txtOptInvAdj2.Top = 1.25!
        Me.txtOptInvAdj2.Width = 0.9000001!
        '
        'txtOptInvAdj4
        '
        Me.txtOptInvAdj4.CanGrow = False
        Me.txtOptInvAdj4.Height = 0.2000001!
        Me.txtOptInvAdj4.Left = 3.900001!
        Me.txtOptInvAdj4.Name = "txtOptInvAdj4"
        Me.txtOptInvAdj4.OutputFormat = resources.GetString("txtOptInvAdj4.OutputFormat")
        Me.txtOptInvAdj4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtOptInvAdj4.Text = "OptInvAdj4"
        Me.txtOptInvAdj4.Top = 1.25!
        Me.txtOptInvAdj4.Width = 0.9000001!
        '
        'txtOptInvAdj1
        '
        Me.txtOptInvAdj1.CanGrow = False
        Me.txtOptInvAdj1.Height = 0.2000001!
        Me.txtOptInvAdj1.Left = 6.6!
        Me.txtOptInvAdj1.Name = "txtOptInvAdj1"
        Me.txtOptInvAdj1.OutputFormat = resources.GetString("txtOptInvAdj1.OutputFormat")
        Me.txtOptInvAdj1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtOptInvAdj1.Text = "OptInvAdj1"
        Me.txtOptInvAdj1.Top = 1.25!
        Me.txtOptInvAdj1.Width = 0.9000001!
        '
        'txtOptInvAdj5
        '
        Me.txtOptInvAdj5.CanGrow = False
        Me.txtOptInvAdj5.Height = 0.2000001!
        Me.txtOptInvAdj5.Left = 3.0!
        Me.txtOptInvAdj5.Name = "txtOptInvAdj5"
        Me.txtOptInvAdj5.OutputFormat = resources.GetString("txtOptInvAdj5.OutputFormat")
        Me.txtOptInvAdj5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtOptInvAdj5.Text = "OptInvAdj5"
        Me.txtOptInvAdj5.Top = 1.25!
        Me.txtOptInvAdj5.Width = 0.8999999!
        '
        'lblOptInvAdjStr
        '
        Me.lblOptInvAdjStr.CanGrow = False
        Me.lblOptInvAdjStr.Height = 0.2!
        Me.lblOptInvAdjStr.Left = 4.768372E-07!
        Me.lblOptInvAdjStr.Name = "lblOptInvAdjStr"
        Me.lblOptInvAdjStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblOptInvAdjStr.Text = "OptInvAdjStr"
        Me.lblOptInvAdjStr.Top = 1.25!
        Me.lblOptInvAdjStr.Width = 3.0!
        '
        'txtOptInvAdj3
        '
        Me.txtOptInvAdj3.CanGrow = False
        Me.txtOptInvAdj3.Height = 0.2000001!
        Me.txtOptInvAdj3.Left = 4.800001!
        Me.txtOptInvAdj3.Name = "txtOptInvAdj3"
        Me.txtOptInvAdj3.OutputFormat = resources.GetString("txtOptInvAdj3.OutputFormat")
        Me.txtOptInvAdj3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtOptInvAdj3.Text = "OptInvAdj3"
        Me.txtOptInvAdj3.Top = 1.25!
        Me.txtOptInvAdj3.Width = 0.9000001!
        '
        'txtMandInvAdj1
        '
        Me.txtMandInvAdj1.CanGrow = False
        Me.txtMandInvAdj1.Height = 0.2!
        Me.txtMandInvAdj1.Left = 6.6!
        Me.txtMandInvAdj1.Name = "txtMandInvAdj1"
        Me.txtMandInvAdj1.OutputFormat = resources.GetString("txtMandInvAdj1.OutputFormat")
        Me.txtMandInvAdj1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtMandInvAdj1.Text = "MandInvAdj1"
        Me.txtMandInvAdj1.Top = 1.45!
        Me.txtMandInvAdj1.Width = 0.9000001!
        '
        'txtMandInvAdj2
        '
        Me.txtMandInvAdj2.CanGrow = False
        Me.txtMandInvAdj2.Height = 0.2!
        Me.txtMandInvAdj2.Left = 5.7!
        Me.txtMandInvAdj2.Name = "txtMandInvAdj2"
        Me.txtMandInvAdj2.OutputFormat = resources.GetString("txtMandInvAdj2.OutputFormat")
        Me.txtMandInvAdj2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtMandInvAdj2.Text = "MandInvAdj2"
        Me.txtMandInvAdj2.Top = 1.45!
        Me.txtMandInvAdj2.Width = 0.9000001!
        '
        'txtMandInvAdj3
        '
        Me.txtMandInvAdj3.CanGrow = False
        Me.txtMandInvAdj3.Height = 0.2!
        Me.txtMandInvAdj3.Left = 4.800001!
        Me.txtMandInvAdj3.Name = "txtMandInvAdj3"
        Me.txtMandInvAdj3.OutputFormat = resources.GetString("txtMandInvAdj3.OutputFormat")
        Me.txtMandInvAdj3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtMandInvAdj3.Text = "MandInvAdj3"
        Me.txtMandInvAdj3.Top = 1.45!
        Me.txtMandInvAdj3.Width = 0.9000001!
        '
        'txtMandInvAdj4
        '
        Me.txtMandInvAdj4.CanGrow = False
        Me.txtMandInvAdj4.Height = 0.2!
        Me.txtMandInvAdj4.Left = 3.900001!
        Me.txtMandInvAdj4.Name = "txtMandInvAdj4"
        Me.txtMandInvAdj4.OutputFormat = resources.GetString("txtMandInvAdj4.OutputFormat")
        Me.txtMandInvAdj4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtMandInvAdj4.Text = "MandInvAdj4"
        Me.txtMandInvAdj4.Top = 1.45!
        Me.txtMandInvAdj4.Width = 0.9000001!
        '
        'txtMandInvAdj5
        '
        Me.txtMandInvAdj5.CanGrow = False
        Me.txtMandInvAdj5.Height = 0.2!
        Me.txtMandInvAdj5.Left = 3.0!
        Me.txtMandInvAdj5.Name = "txtMandInvAdj5"
        Me.txtMandInvAdj5.OutputFormat = resources.GetString("txtMandInvAdj5.OutputFormat")
        Me.txtMandInvAdj5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtMandInvAdj5.Text = "MandInvAdj5"
        Me.txtMandInvAdj5.Top = 1.45!
        Me.txtMandInvAdj5.Width = 0.8999999!
        '
        'lblMandInvAdjStr
        '
        Me.lblMandInvAdjStr.CanGrow = False
        Me.lblMandInvAdjStr.Height = 0.2!
        Me.lblMandInvAdjStr.Left = 4.768372E-07!
        Me.lblMandInvAdjStr.Name = "lblMandInvAdjStr"
        Me.lblMandInvAdjStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblMandInvAdjStr.Text = "MandInvAdjStr"
        Me.lblMandInvAdjStr.Top = 1.45!
        Me.lblMandInvAdjStr.Width = 3.0!
        '
        'txtNet5
        '
        Me.txtNet5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.ExtraThickSolid
        Me.txtNet5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet5.CanGrow = False
        Me.txtNet5.Height = 0.2000001!
        Me.txtNet5.Left = 3.0!
        Me.txtNet5.Name = "txtNet5"
        Me.txtNet5.OutputFormat = resources.GetString("txtNet5.OutputFormat")
        Me.txtNet5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNet5.Text = "Net5"
        Me.txtNet5.Top = 1.8!
        Me.txtNet5.Width = 0.8999999!
        '
        'txtNet4
        '
        Me.txtNet4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.ExtraThickSolid
        Me.txtNet4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet4.CanGrow = False
        Me.txtNet4.Height = 0.2000001!
        Me.txtNet4.Left = 3.900001!
        Me.txtNet4.Name = "txtNet4"
        Me.txtNet4.OutputFormat = resources.GetString("txtNet4.OutputFormat")
        Me.txtNet4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNet4.Text = "Net4"
        Me.txtNet4.Top = 1.8!
        Me.txtNet4.Width = 0.9000001!
        '
        'txtNet3
        '
        Me.txtNet3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.ExtraThickSolid
        Me.txtNet3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet3.CanGrow = False
        Me.txtNet3.Height = 0.2000001!
        Me.txtNet3.Left = 4.800001!
        Me.txtNet3.Name = "txtNet3"
        Me.txtNet3.OutputFormat = resources.GetString("txtNet3.OutputFormat")
        Me.txtNet3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNet3.Text = "Net3"
        Me.txtNet3.Top = 1.8!
        Me.txtNet3.Width = 0.9000001!
        '
        'txtNet2
        '
        Me.txtNet2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.ExtraThickSolid
        Me.txtNet2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet2.CanGrow = False
        Me.txtNet2.Height = 0.2000001!
        Me.txtNet2.Left = 5.7!
        Me.txtNet2.Name = "txtNet2"
        Me.txtNet2.OutputFormat = resources.GetString("txtNet2.OutputFormat")
        Me.txtNet2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNet2.Text = "Net2"
        Me.txtNet2.Top = 1.8!
        Me.txtNet2.Width = 0.9000001!
        '
        'txtNet1
        '
        Me.txtNet1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.ExtraThickSolid
        Me.txtNet1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNet1.CanGrow = False
        Me.txtNet1.Height = 0.2000001!
        Me.txtNet1.Left = 6.6!
        Me.txtNet1.Name = "txtNet1"
        Me.txtNet1.OutputFormat = resources.GetString("txtNet1.OutputFormat")
        Me.txtNet1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNet1.Text = "Net1"
        Me.txtNet1.Top = 1.8!
        Me.txtNet1.Width = 0.9000001!
        '
        'Text7
        '
        Me.Text7.Height = 0.2!
        Me.Text7.HyperLink = Nothing
        Me.Text7.Left = 4.768372E-07!
        Me.Text7.Name = "Text7"
        Me.Text7.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text7.Text = "NET INCOME (LOSS)"
        Me.Text7.Top = 1.8!
        Me.Text7.Width = 3.0!
        '
        'lblWarningMsg1
        '
        Me.lblWarningMsg1.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.lblWarningMsg1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblWarningMsg1.Height = 0.2!
        Me.lblWarningMsg1.Left = 4.768372E-07!
        Me.lblWarningMsg1.Name = "lblWarningMsg1"
        Me.lblWarningMsg1.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: center; ddo-char-set: 0"
        Me.lblWarningMsg1.Text = Nothing
        Me.lblWarningMsg1.Top = 2.2!
        Me.lblWarningMsg1.Width = 7.5!
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCol1, Me.lblCol2, Me.lblCol3, Me.lblCol4, Me.lblCol5, Me.lblDescription})
        Me.PageHeader.Height = 0.3666667!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblCol1
        '
        Me.lblCol1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCol1.CanGrow = False
        Me.lblCol1.Height = 0.2!
        Me.lblCol1.Left = 6.6!
        Me.lblCol1.Name = "lblCol1"
        Me.lblCol1.OutputFormat = resources.GetString("lblCol1.OutputFormat")
        Me.lblCol1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblCol1.Text = "Col1"
        Me.lblCol1.Top = 0.167!
        Me.lblCol1.Width = 0.9!
        '
        'lblCol2
        '
        Me.lblCol2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCol2.CanGrow = False
        Me.lblCol2.Height = 0.2!
        Me.lblCol2.Left = 5.7!
        Me.lblCol2.Name = "lblCol2"
        Me.lblCol2.OutputFormat = resources.GetString("lblCol2.OutputFormat")
        Me.lblCol2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblCol2.Text = "Col2"
        Me.lblCol2.Top = 0.167!
        Me.lblCol2.Width = 0.9!
        '
        'lblCol3
        '
        Me.lblCol3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCol3.CanGrow = False
        Me.lblCol3.Height = 0.2!
        Me.lblCol3.Left = 4.800001!
        Me.lblCol3.Name = "lblCol3"
        Me.lblCol3.OutputFormat = resources.GetString("lblCol3.OutputFormat")
        Me.lblCol3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblCol3.Text = "Col3"
        Me.lblCol3.Top = 0.167!
        Me.lblCol3.Width = 0.9!
        '
        'lblCol4
        '
        Me.lblCol4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCol4.CanGrow = False
        Me.lblCol4.Height = 0.2!
        Me.lblCol4.Left = 3.900001!
        Me.lblCol4.Name = "lblCol4"
        Me.lblCol4.OutputFormat = resources.GetString("lblCol4.OutputFormat")
        Me.lblCol4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblCol4.Text = "Col4"
        Me.lblCol4.Top = 0.167!
        Me.lblCol4.Width = 0.9!
        '
        'lblCol5
        '
        Me.lblCol5.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCol5.CanGrow = False
        Me.lblCol5.Height = 0.2!
        Me.lblCol5.Left = 3.0!
        Me.lblCol5.Name = "lblCol5"
        Me.lblCol5.OutputFormat = resources.GetString("lblCol5.OutputFormat")
        Me.lblCol5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblCol5.Text = "Col5"
        Me.lblCol5.Top = 0.167!
        Me.lblCol5.Width = 0.9!
        '
        'lblDescription
        '
        Me.lblDescription.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 4.768372E-07!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.167!
        Me.lblDescription.Width = 3.0!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.379!
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.224!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.191!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0!
        Me.txtReportDate.Name = "txtReportDate"
        Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
        Me.txtReportDate.Text = "Date"
        Me.txtReportDate.Top = 0.191!
        Me.txtReportDate.Width = 1.0!
        '
        'rtfFooter
        '
        Me.rtfFooter.AutoReplaceFields = True
        Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfFooter.Height = 0.1800001!
        Me.rtfFooter.Left = 0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.001!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupTitle})
        Me.GroupHeader2.DataField = "categoryID"
        Me.GroupHeader2.Height = 0.2!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'lblGroupTitle
        '
        Me.lblGroupTitle.CanGrow = False
        Me.lblGroupTitle.DataField = "'= If [@Category] = ""I"" Then" & vbCrLf & "   ""INCOME""" & vbCrLf & "Else" & vbCrLf & "   ""EXPENSE"""
        Me.lblGroupTitle.Height = 0.2!
        Me.lblGroupTitle.Left = 0!
        Me.lblGroupTitle.Name = "lblGroupTitle"
        Me.lblGroupTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblGroupTitle.Text = "Group Title"
        Me.lblGroupTitle.Top = 0!
        Me.lblGroupTitle.Width = 7.5!
        '
        'GroupFooter4
        '
        Me.GroupFooter4.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotal1, Me.txtTotal2, Me.txtTotal3, Me.txtTotal4, Me.txtTotal5, Me.lblGroupFooterStr})
        Me.GroupFooter4.Height = 0.35!
        Me.GroupFooter4.Name = "GroupFooter4"
        '
        'txtTotal1
        '
        Me.txtTotal1.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtTotal1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal1.CanGrow = False
        Me.txtTotal1.DataField = "Col1"
        Me.txtTotal1.Height = 0.2!
        Me.txtTotal1.Left = 6.6!
        Me.txtTotal1.Name = "txtTotal1"
        Me.txtTotal1.OutputFormat = resources.GetString("txtTotal1.OutputFormat")
        Me.txtTotal1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotal1.Text = "Total1"
        Me.txtTotal1.Top = 0!
        Me.txtTotal1.Width = 0.9000001!
        '
        'txtTotal2
        '
        Me.txtTotal2.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtTotal2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal2.CanGrow = False
        Me.txtTotal2.DataField = "Col2"
        Me.txtTotal2.Height = 0.2!
        Me.txtTotal2.Left = 5.7!
        Me.txtTotal2.Name = "txtTotal2"
        Me.txtTotal2.OutputFormat = resources.GetString("txtTotal2.OutputFormat")
        Me.txtTotal2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotal2.Text = "Total2"
        Me.txtTotal2.Top = 0!
        Me.txtTotal2.Width = 0.9000001!
        '
        'txtTotal3
        '
        Me.txtTotal3.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtTotal3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal3.CanGrow = False
        Me.txtTotal3.DataField = "Col3"
        Me.txtTotal3.Height = 0.2!
        Me.txtTotal3.Left = 4.8!
        Me.txtTotal3.Name = "txtTotal3"
        Me.txtTotal3.OutputFormat = resources.GetString("txtTotal3.OutputFormat")
        Me.txtTotal3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotal3.Text = "Total3"
        Me.txtTotal3.Top = 0!
        Me.txtTotal3.Width = 0.9000001!
        '
        'txtTotal4
        '
        Me.txtTotal4.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtTotal4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal4.CanGrow = False
        Me.txtTotal4.DataField = "Col4"
        Me.txtTotal4.Height = 0.2!
        Me.txtTotal4.Left = 3.9!
        Me.txtTotal4.Name = "txtTotal4"
        Me.txtTotal4.OutputFormat = resources.GetString("txtTotal4.OutputFormat")
        Me.txtTotal4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotal4.Text = "Total4"
        Me.txtTotal4.Top = 0!
        Me.txtTotal4.Width = 0.9000001!
        '
        'txtTotal5
        '
        Me.txtTotal5.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtTotal5.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal5.CanGrow = False
        Me.txtTotal5.DataField = "Col5"
        Me.txtTotal5.Height = 0.2!
        Me.txtTotal5.Left = 3.0!
        Me.txtTotal5.Name = "txtTotal5"
        Me.txtTotal5.OutputFormat = resources.GetString("txtTotal5.OutputFormat")
        Me.txtTotal5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtTotal5.Text = "Total5"
        Me.txtTotal5.Top = 0!
        Me.txtTotal5.Width = 0.8999999!
        '
        'lblGroupFooterStr
        '
        Me.lblGroupFooterStr.CanGrow = False
        Me.lblGroupFooterStr.Height = 0.2!
        Me.lblGroupFooterStr.Left = 0!
        Me.lblGroupFooterStr.Name = "lblGroupFooterStr"
        Me.lblGroupFooterStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblGroupFooterStr.Text = "GroupFooterStr"
        Me.lblGroupFooterStr.Top = 0!
        Me.lblGroupFooterStr.Width = 3.0!
        '
        'rptIncomeExpense5Year
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.501!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter4)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol5, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.txtNetBeforeAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepExp5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDepExpStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetAfterDep5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetAfterDepStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptInvAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptInvAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptInvAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptInvAdj5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOptInvAdjStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptInvAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMandInvAdj1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMandInvAdj2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMandInvAdj3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMandInvAdj4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMandInvAdj5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMandInvAdjStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWarningMsg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupFooterStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
