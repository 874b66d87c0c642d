' Lays out a cheque stub as a GrapeCity ActiveReports section report, for either a payroll cheque
' or an ordinary transaction cheque. Callers set the template, transaction, cheque number,
' optional pay cheque and detail collection through write-only properties before the report runs.
' Setting PayCheque is what switches the report into payroll mode. At report start the column
' captions are switched to French when needed. The report header then builds the company, payee,
' date and number strings and hands them to one of two header subreports, and the group header
' fills numbered text boxes for up to 18 pay, benefit and deduction rows.
Partial Class rptChequeStubOnly
	Inherits GrapeCity.ActiveReports.SectionReport


	Public WriteOnly Property ChequeTemplate() As clsGXChequeTemplates
		Set(ByVal value As clsGXChequeTemplates)
			' Must be set before the report runs, because ReportHeader_Format reads its flags and
			' stub format with no null check.
			mobjChequeTemplate = value
		End Set
	End Property
	Public WriteOnly Property ChequeNumber() As String
		Set(ByVal value As String)
			' Used as the stub number only for non-payroll cheques; payroll takes the number from
			' the pay cheque instead.
			mstrChequeNumber = value
		End Set
	End Property
	Public WriteOnly Property Transaction() As clsGXTransactions
		Set(ByVal value As clsGXTransactions)
			mobjTransaction = value
		End Set
	End Property

	Public WriteOnly Property PayCheque() As clsGXPayCheques
		Set(ByVal value As clsGXPayCheques)
			mobjPayCheque = value
		End Set
	End Property

	Private ReadOnly Property IsPayroll() As Boolean
		Get
			' Payroll mode depends only on whether PayCheque was assigned, so leaving it unset
			' gives the plain transaction layout.
			Return mobjPayCheque IsNot Nothing
		End Get
	End Property

	Public WriteOnly Property Data() As ICollection
		Set(ByVal value As ICollection)
			' ProcessPayroll enumerates this as clsLinqChequeLinePayroll items, one per stub row,
			' in collection order.
			mobjDetails = value
		End Set
	End Property

	Public Sub New()
		MyBase.New()

		mobjPayCheque = Nothing
		mobjEmployee = Nothing
		mlstFooterAccrual = New List(Of GrapeCity.ActiveReports.SectionReportModel.TextBox)
		InitializeComponent()
	End Sub

	'This function will only populate the Employee object for payroll when it is first needed.
	Private Function GetEmployee() As clsGXEmployees
		If mobjEmployee Is Nothing AndAlso mobjPayCheque IsNot Nothing Then
			' The result is cached, so the repeated GetEmployee calls in the header do only one
			' lookup; without a pay cheque this returns Nothing every time.
			mobjEmployee = mobjPayCheque.GetEmployee
		End If
		Return mobjEmployee
	End Function


	Private Sub ChequeStubOnlyReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
		' Runs before any section formats, so captions are already replaced when the group header
		' is rendered; in English the designer captions stay.
		FillFrenchCaptions()
	End Sub


	Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
		Dim strCompany As String
		Dim strName As String
		Dim strDate As String
		Dim strStubNumber As String
		Dim strStubDate As String
		Dim strNameInfo As String

		Dim aryTemp As String()
		Dim objBusinessInfo As clsGXBusinessInformation

		Dim strStubDateFormat As String


		'load managers
		objBusinessInfo = mgrGXBusinessInformation.Settings
		mgrGXPreferences.Settings()


		'setup company name
		If mobjChequeTemplate.ShowBusinessInformation = True Then
			strCompany = objBusinessInfo.CompanyName
		Else
			strCompany = String.Empty
		End If

		'setup date
		strStubDateFormat = mgrGXStatic.StChequeDateFormat(mobjChequeTemplate.ChequeStubFormat).ChequeDateFormat
		' The same template-chosen format is reused below for the pay period end date, so both
		' dates on the stub match.
		strDate = mobjTransaction.TransactionDate.ToString(strStubDateFormat)

		'setup to and address
		If (Not mobjPayCheque Is Nothing And mgrGXPayrollSettings.Settings.ShowEmployeeNumberOnCheque = True) Then
			' Payroll cheques can carry an employee-number prefix, which ends up on the first line
			' and so in the payee name.
			strNameInfo = mgrGXEmployees.GetByKey(mobjPayCheque.EmployeeID).EmployeeNumber & " - " & mobjTransaction.NameAndAddress
		Else
			strNameInfo = mobjTransaction.NameAndAddress
		End If

		' Only the first non-empty line is kept as the name; for example, a three-line name and
		' address yields just its first line.
		aryTemp = strNameInfo.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
		If aryTemp.Length > 0 Then
			strName = aryTemp(0)
		Else
			strName = String.Empty
		End If
		'---------------PHOENIX BEGIN------------------------------------------------------------
		'	copied from rptCheckReportHeader_Format
		If GetEmployee() IsNot Nothing AndAlso GetEmployee.JobTitle.Trim <> String.Empty Then
			strName = strName & " (" & GetEmployee.JobTitle.Trim & ")"
		End If
		'---------------PHOENIX  END ------------------------------------------------------------

		'setup cheque number
		If mobjChequeTemplate.ShowChequeNumber = True Then
			If IsPayroll Then
				strStubNumber = mobjPayCheque.ChequeNumber
			Else
				strStubNumber = mstrChequeNumber
			End If
		Else
			strStubNumber = String.Empty
		End If


		If (mobjPayCheque Is Nothing) Then
			strStubDate = String.Empty
		Else
			' Only payroll stubs show a period end date; otherwise it stays blank.
			strStubDate = mobjPayCheque.PayPeriodEndDate.ToString(strStubDateFormat)
		End If

		If mobjPayCheque Is Nothing Then
			Dim subStubReport As New rptChequeStubHeaderSub(mobjChequeTemplate, strCompany, strName, strDate, strStubNumber)
			Me.subStubReportHeader.Report = subStubReport

		Else
			' The payroll header subreport takes the extra stub date argument; the choice rests on
			' the same null test as IsPayroll.
			Dim subStubReport As New rptChequeStubHeaderPayrollSub(mobjChequeTemplate, strCompany, strName, strDate, strStubDate, strStubNumber)
			Me.subStubReportHeader.Report = subStubReport
		End If

	End Sub

	Private Sub Group2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format

		ProcessPayroll()

	End Sub

	Private Sub ProcessPayroll()
		Dim i As Integer

		i = 1
		For Each objLine As clsLinqChequeLinePayroll In mobjDetails
			' The accrual flag goes to both parameters, so an accrued pay type is bolded and
			' widened, while its amount on the next line is only bolded.
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}{1}", i, objLine.PayType, objLine.IsAccruedValue, objLine.IsAccruedValue)
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtHours{0}{1}", i, objLine.Hours.ToString)
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtRate{0}{1}", i, objLine.Rate.ToString)
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}Amt{1}", i, objLine.PayAmount.ToString, blnIsAccrualAmount:=objLine.IsAccruedValue)
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}Ytd{1}", i, objLine.PayAmountYTD.ToString)

			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}{1}", i, objLine.Benefit)
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}Amt{1}", i, objLine.BenAmount.ToString)
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}Ytd{1}", i, objLine.BenAmountYTD.ToString)

			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}{1}", i, objLine.Deduction)
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}Amt{1}", i, objLine.DedAmount.ToString)
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}Ytd{1}", i, objLine.DedAmountYTD.ToString)

			i += 1

		Next

		' Rows left after the data are reset to blank captions and zero values. For example, 5
		' detail lines leave i at 6, so rows 6 to 18 are cleared; with 18 or more lines this loop
		' does not run.
		For i = i To 18
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}{1}", i, "")
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtHours{0}{1}", i, "0")
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtRate{0}{1}", i, "0")
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}Amt{1}", i, "0")
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtPay{0}Ytd{1}", i, "0")

			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}{1}", i, "")
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}Amt{1}", i, "0")
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtBen{0}Ytd{1}", i, "0")

			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}{1}", i, "")
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}Amt{1}", i, "0")
			SetControlValue(Me.GroupHeader2, Me.GroupFooter2, "txtDed{0}Ytd{1}", i, "0")

		Next

	End Sub

	'look for and fill all controls on group header
	Private Sub SetControlValue(ByVal objHead As GrapeCity.ActiveReports.SectionReportModel.GroupHeader, ByVal objFoot As GrapeCity.ActiveReports.SectionReportModel.GroupFooter, ByVal strPartialControlName As String, ByVal intIndex As Integer, ByVal strValue As String, Optional ByVal blnIsAccrualLabel As Boolean = False, Optional ByVal blnIsAccrualAmount As Boolean = False)
		Dim ctlTemp As GrapeCity.ActiveReports.SectionReportModel.ARControl
		Dim txtTemp As GrapeCity.ActiveReports.SectionReportModel.TextBox
		Dim strControlName As String

		Try


			' The first placeholder is always empty, so "txtPay{0}Amt{1}" with index 3 becomes
			' "txtPayAmt3" and "txtPay{0}{1}" becomes "txtPay3".
			strControlName = String.Format(strPartialControlName, "", intIndex)

			' Only the header's controls are searched, and only exact TextBox types with a
			' matching name; if no control has that name, nothing happens.
			For Each ctlTemp In objHead.Controls
				If ctlTemp.GetType Is GetType(GrapeCity.ActiveReports.SectionReportModel.TextBox) AndAlso ctlTemp.Name = strControlName Then
					txtTemp = ctlTemp
					txtTemp.Value = strValue

					If blnIsAccrualLabel = True Or blnIsAccrualAmount = True Then
						txtTemp.Font = txtTemp.Font.GetBold
						' Labels get one extra unit of width, presumably to make room for the bold
						' text; amounts only become bold.
						If blnIsAccrualLabel = True Then txtTemp.Width += 1
					End If
				End If
			Next

		Catch ex As Exception
			' Any error is shown to the user and swallowed, so the remaining rows still get
			' filled.
			utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
		End Try
	End Sub


	Private Sub FillFrenchCaptions()
		If Not prxLanguage.IsEnglish Then
			Me.lblDeduction.Text = "Retenue"
			Me.lblBenefitYtd.Text = "DDA"
			Me.lblBenefitAmount.Text = "Montant"
			Me.lblBenefit.Text = "Avantages sociaux"
			Me.lblPayYtd.Text = "DDA"
			Me.lblPayAmount.Text = "Montant"
			Me.lblDeductionYtd.Text = "DDA"
			Me.lblPayType.Text = "Type de paie"
			Me.lblHours.Text = "Heures"
			Me.lblDeductionAmount.Text = "Montant"
			Me.lblRate.Text = "Taux"
		End If
	End Sub


End Class
