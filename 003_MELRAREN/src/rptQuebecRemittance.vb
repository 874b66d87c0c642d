' Builds the Quebec payroll remittance report from a sequence of pay cheques. Callers set the
' label, return number, detail flag and contribution rate before running it. At report start the
' fields are bound to cheque columns and, when the language is not English, the captions switch to
' French; without detail, only the header totals stay visible. The header adds the totals into a
' payment amount, counts distinct employees and fills a shared header subreport. The
' IAEActiveReport members hand each call straight to the base report.
Option Strict On
Option Explicit On
Imports MivaDex
Imports MELRAREN.Reports

Partial Class rptQuebecRemittance
	Implements IAEActiveReport

	''' <summary>
	''' Hidden detail field created in SetDataFields and read in Detail_Format for each row.
	''' </summary>
	Private mtxtEmployeeID As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' Holds distinct employee IDs, so an employee with three cheques counts once. It is filled
	''' both per detail row and from the whole data source.
	''' </summary>
	Private msetEmployees As New HashSet(Of String)
	''' <summary>
	''' Defaults to False, so the detail rows stay hidden unless ShowDetail is set before the report
	''' runs.
	''' </summary>
	Private mblnShowDetail As Boolean

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Public WriteOnly Property ReportLabel() As String
		Set(ByVal value As String)
			' Stored text becomes the first line of the header subreport.
			mstrReportYear = value
		End Set
	End Property

	Public WriteOnly Property ReturnNumber() As Integer
		Set(ByVal value As Integer)
			' Message text, a space, then the number; a value of 3 gives "<text> 3", the header's
			' second line.
			mstrReturnNumber = utlMsg.GetString(utlMsgBase.rptQuebecRemittance.ReturnNumber, "", "", "") & " " & value
		End Set
	End Property

	Public WriteOnly Property ShowDetail() As Boolean
		Set(ByVal value As Boolean)
			mblnShowDetail = value
		End Set
	End Property

	''' <summary>
	''' Kept as a fraction; the header multiplies it by 100, so 0.0426 is shown as 4.26.
	''' </summary>
	Private mdecHSFRate As Decimal
	Public WriteOnly Property HSFRate() As Decimal
		Set(ByVal value As Decimal)
			mdecHSFRate = value
		End Set
	End Property

	Private Sub QuebecRemittanceReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
		SetDataFields()
		FillFrenchCaptions()
		' With detail off, the page header, the rows, the report footer and the per-column sums
		' are all hidden, and the report header totals remain.
		If Not mblnShowDetail Then
			Me.PageHeader.Visible = False
			Me.Detail.Visible = False
			Me.ReportFooter.Visible = False
			Me.txtQPPSum.Visible = False
			Me.txtIncomeTaxSum.Visible = False
			Me.txtGrossPaySum.Visible = False
			Me.txtNetPaySum.Visible = False
			Me.txtQPIPSum.Visible = False
		End If
	End Sub

	Private Sub Detail_Format(sender As System.Object, e As System.EventArgs) Handles Detail.Format
		' Format runs for each row, so every printed cheque's employee is recorded.
		msetEmployees.Add(mtxtEmployeeID.AsString())
	End Sub

	Private Sub ReportHeader_BeforePrint(sender As System.Object, e As System.EventArgs) Handles ReportHeader.BeforePrint
		Dim mgrXL As New mgrGXRL1()
		Me.txtHSFRate.Value = mdecHSFRate * 100
		' Adds the header totals bound in SetDataFields; for example, 1000 + 400 + 50 + 200 gives
		' 1650.
		Me.txtPaymentTotal.Value = Me.txtIncomeTaxTotal.AsDecimal() + Me.txtQPPTotal.AsDecimal() + Me.txtQPIPTotal.AsDecimal() + Me.txtHSF.AsDecimal()
		Me.lblBusinessLabel.Text = mgrGXBusinessInformation.Settings.AddressLabelRemit
		' The header prints before the rows of later pages are formatted, so every cheque's employee
		' ID is added from the data source first.
		msetEmployees.UnionWith(DirectCast(Me.DataSource, IEnumerable(Of clsGXPayCheques)).Select(Function(c) c.EmployeeID))
		Me.lblNumEmployees.Text = msetEmployees.Count.ToString
	End Sub

	Private Sub FillFrenchCaptions()
		' In English the designer captions are left unchanged.
		If Not prxLanguage.IsEnglish Then
			lblGrossPay.Text = "Salaire brut"
			lblQPP.Text = "RRQ"
			lblITX.Text = "ISR"
			lblPPIP.Text = "RQAP"
			lblTotalGrossPay.Text = "Salaire brut"
			lblTotalHSF.Text = "FSS"
			lblTotalITX.Text = "ISR"
			lblTotalPPIP.Text = "RQAP"
			lblTotalQPP.Text = "RRQ"
			lblHSFRate.Text = "Taux FSS"

			lblEmployeeName.Text = "Nom de l'employé"
			lblChequeNumber.Text = "Référence"
			lblChequeDate.Text = "Date"
			lblNumEmployeesLabel.Text = "Nbre employés"
			lblRemittedLabel.Text = "Paiement"
		End If
	End Sub

	Private Sub SetDataFields()

		' The employee ID is not printed, so a hidden field carries it for Detail_Format.
		mtxtEmployeeID = utlReport.CreateHiddenField(Detail, clsGXPayCheques.menmFields.EmployeeID, "")

		utlReport.SetFieldDate(TextBox1, clsGXPayCheques.menmFields.ChequeDate)
		utlReport.SetField(TextBox2, clsGXPayChequeWithRemittance.menmCols.EmployeeName, "")
		utlReport.SetField(TextBox3, clsGXPayCheques.menmFields.ChequeNumber, "")

		utlReport.SetFieldCurrency(txtGrossPay, clsGXPayChequeWithRemittance.menmCols.GrossPay, True, True)
		utlReport.SetFieldCurrency(txtIncomeTax, clsGXPayChequeWithRemittance.menmCols.SumITX, True, True)
		utlReport.SetFieldCurrency(txtQPP, clsGXPayChequeWithRemittance.menmCols.TotalQPP, True, True)
		utlReport.SetFieldCurrency(txtQPIP, clsGXPayChequeWithRemittance.menmCols.TotalPPIP, True, True)
		utlReport.SetFieldCurrency(txtNetPay, clsGXPayCheques.menmFields.NetAmount, True, True)
		' The Sum and Total fields reuse the detail columns, and only the last flag differs from
		' the detail bindings.
		utlReport.SetFieldCurrency(txtGrossPaySum, clsGXPayChequeWithRemittance.menmCols.GrossPay, True, False)
		utlReport.SetFieldCurrency(txtQPPSum, clsGXPayChequeWithRemittance.menmCols.TotalQPP, True, False)
		utlReport.SetFieldCurrency(txtIncomeTaxSum, clsGXPayChequeWithRemittance.menmCols.SumITX, True, False)
		utlReport.SetFieldCurrency(txtQPIPSum, clsGXPayChequeWithRemittance.menmCols.TotalPPIP, True, False)
		utlReport.SetFieldCurrency(txtNetPaySum, clsGXPayCheques.menmFields.NetAmount, True, False)
		utlReport.SetFieldCurrency(txtGrossPayTotal, clsGXPayChequeWithRemittance.menmCols.GrossPay, True, False)
		utlReport.SetFieldCurrency(txtQPPTotal, clsGXPayChequeWithRemittance.menmCols.TotalQPP, True, False)
		utlReport.SetFieldCurrency(txtIncomeTaxTotal, clsGXPayChequeWithRemittance.menmCols.SumITX, True, False)
		utlReport.SetFieldCurrency(txtQPIPTotal, clsGXPayChequeWithRemittance.menmCols.TotalPPIP, True, False)
		utlReport.SetFieldCurrency(txtHSF, clsGXPayCheques.menmFields.HSFAmount, True, False)
		' Neither field has a column; ReportHeader_BeforePrint assigns their values.
		utlReport.SetFieldPercent(txtHSFRate, Nothing, 3)
		utlReport.SetFieldCurrency(txtPaymentTotal, Nothing, True, False)

	End Sub

	Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
		' MemberwiseClone is shallow, so the clone shares this report's controls and employee set.
		Return DirectCast(Me.MemberwiseClone, rptQuebecRemittance)
	End Function

	Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
		Get
			Return MyBase.Document
		End Get
	End Property

	Public Sub agxRun() Implements IAEActiveReport.agxRun
		MyBase.Run()
	End Sub

	Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
		Get
			Return MyBase.State
		End Get
	End Property

	Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
		Get
			Return MyBase.DataSource
		End Get
		Set(ByVal value As Object)
			MyBase.DataSource = value
		End Set
	End Property

	Private mstrReportYear As String
	Private mstrReturnNumber As String

	Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
		Dim mgrXL As New mgrGXRL1()
		Dim srpt As New rptCommonHeaderSubReport()
		With srpt
			.ReportName = utlMsg.GetString(utlMsgBase.rptQuebecRemittance.Title, "", "", "")
			.PrintWidth = Me.PrintWidth
			' Three rows in a fixed order: the label, the return number, then the RQ account line.
			.agxDataSource = New clsLinqStringList() {
				New clsLinqStringList(mstrReportYear),
				New clsLinqStringList(mstrReturnNumber),
				New clsLinqStringList(utlMsg.GetString(utlMsgBase.rptQuebecRemittance.RQAccount, "", "", "") & ": " & mgrGXPayrollSettings.Settings.QuebecAccountNumber)
				}
		End With
		' Assigned during Format so the subreport is in place before the header prints.
		subHeader.Report = srpt
	End Sub

	''' <summary>
	''' A second ReportStart handler places the footer information, the report date and the footer
	''' text, using the print width.
	''' </summary>
	Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
		utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, Me.PrintWidth)
	End Sub

End Class
