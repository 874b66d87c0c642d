''' <summary>
''' Turns already-queried report data into grid report forms, one Friend Shared builder per report.
''' Each builder copies its input row by row into a typed dsReports table, wraps that table in an
''' agxXtraGridRptView on a new frmReportGrid2's flxReportControl, and returns the form after
''' InitializeForm. The builders share one order: dynamic columns and captions are set on the table
''' first, then the view is created over it, then hiding, grouping, rows, drill-downs, sorts and
''' summaries are applied between agxBeginUpdate and agxEndUpdate. Two private helpers are handed to
''' the view as delegates, one for an inventory group unit value and one for ordering capital-asset
''' class numbers. The budget builder changes the shared clsLinqBudgetLine.DateRange for each period
''' while it reads budget values.
''' </summary>
Friend Class utlRptGrids

	''' <summary>
	''' Reads each row of dtData by column names taken from clsLinqEarningsAndDeductions.menmCols
	''' and copies it into a dtEarningsDeductions table. It adds one Decimal currency column per
	''' name in lstCustom and returns a form grouped by employee, with sum summaries on the amount
	''' columns. Every name in lstCustom must also be a column of dtData, because the row loop reads
	''' the value from dr under that same name.
	''' </summary>
	Friend Shared Function FillGridEarningsAndDeductions(dtData As DataTable, lstCustom As List(Of String)) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strEmployeeInfo As String = String.Empty
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.RptEarnDedReport)
		Dim datTable As New dsReports.dtEarningsDeductionsDataTable
		Dim datRow As dsReports.dtEarningsDeductionsRow
		Dim C1Col As DataColumn
		Dim dicCustomCols As New Dictionary(Of String, DataColumn)
		Dim flx As agxXtraGridRptView

		' add custom columns
		For Each strColName In lstCustom
			' Each custom column is appended and then moved to the Deductions column's ordinal,
			' which pushes Deductions one place right. The custom columns therefore sit just
			' before Deductions, in lstCustom order: {"A","B"} gives A, B, Deductions. Columns.Add
			' throws DuplicateNameException when a name repeats or matches an existing column, so
			' the names must be unique.
			C1Col = datTable.Columns.Add(strColName, GetType(Decimal))
			C1Col.SetOrdinal(datTable.DeductionsColumn.Ordinal)
			C1Col.Caption = strColName
			C1Col.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
			' The added columns have no typed accessors on the row, so this name-to-column map is
			' how the row loop and the summary loop find them.
			dicCustomCols(strColName) = C1Col
		Next

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)
		' Everything in this block, including loading the rows, runs between agxBeginUpdate and
		' agxEndUpdate, and the summaries are added only after all rows exist.
		With flx
			.agxBeginUpdate()

			'set up grid
			.agxSetHidden(datTable.EmployeeInfoColumn)

			'deduction columns can be grouped
			.agxSetHidden(datTable.DeductionsColumn)

			' allow grouping on
			.agxSetGroupable(datTable.EmployeeInfoColumn)
			.agxSetGroupable(datTable.PayPeriodEndDateColumn)
			.agxSetGroupable(datTable.ChequeDateColumn)

			'populate grid
			For Each dr As DataRow In dtData.Rows
				datRow = datTable.NewdtEarningsDeductionsRow

				' Joins employee number, first name, last name and the status text from the
				' EmployeeStatus static list with single spaces, as "<number> <first> <last>
				' <status text>". This hidden column is the one the grid groups on, so cheques
				' fall into one employee group only when all four parts are equal.
				strEmployeeInfo =
						dr.GetValue(Of String)(clsLinqEarningsAndDeductions.menmCols.EmployeeNumber.ToString) + " " +
						dr.GetValue(Of String)(clsLinqEarningsAndDeductions.menmCols.FirstName.ToString) + " " +
						dr.GetValue(Of String)(clsLinqEarningsAndDeductions.menmCols.LastName.ToString) + " " +
						mgrGXStatic.StText(mgrGXStatic.genmSStatic.EmployeeStatus, dr.GetValue(Of String)(clsLinqEarningsAndDeductions.menmCols.Status.ToString))

				datRow.EmployeeInfo = strEmployeeInfo

				datRow.FirstName = dr.GetValue(Of String)(clsLinqEarningsAndDeductions.menmCols.FirstName.ToString)
				datRow.LastName = dr.GetValue(Of String)(clsLinqEarningsAndDeductions.menmCols.LastName.ToString)

				datRow.ChequeNumber = dr.GetValue(Of String)(clsLinqEarningsAndDeductions.menmCols.ChequeNumber.ToString)
				' Both dates are read as Date values rather than text, so the grid can sort and
				' group them as dates.
				datRow.PayPeriodEndDate = dr.GetValue(Of Date)(clsLinqEarningsAndDeductions.menmCols.PayPeriodEndDate.ToString)
				datRow.ChequeDate = dr.GetValue(Of Date)(clsLinqEarningsAndDeductions.menmCols.ChequeDate.ToString)

				datRow.Hours = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.Hours.ToString)
				datRow.HoursRate = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.HoursRate.ToString)

				'brought over from rptdetailsofpayments query
				datRow.Pay = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.Pay.ToString)
				datRow.VacationPay = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.VacationPay.ToString)
				datRow.Benefits = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.Benefits.ToString)
				datRow.NoncashBenefits = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.NonCashBenefits.ToString)
				datRow.Deductions = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.Deductions.ToString)

				' SetField takes the DataColumn object from the map and the Decimal read from dr
				' under the column's name, which fills the dynamic columns without typed
				' properties.
				For Each kvp In dicCustomCols
					datRow.SetField(kvp.Value, dr.GetValue(Of Decimal)(kvp.Key))
				Next

				datRow.EI = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.EI.ToString)
				datRow.PPIP = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.PPIP.ToString)
				datRow.CPP = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.CPP.ToString)
				datRow.ITX = dr.GetValue(Of Decimal)(clsLinqEarningsAndDeductions.menmCols.ITX.ToString)

				' NetPay = Pay + Benefits − Deductions − EI − PPIP − CPP − ITX. VacationPay,
				' NoncashBenefits and the custom columns are shown but are not part of it. For
				' example, Pay 1000, Benefits 50, Deductions 100, EI 20, PPIP 0, CPP 40 and ITX
				' 150 give 1000 + 50 − 100 − 20 − 0 − 40 − 150 = 740.
				datRow.NetPay = datRow.Pay + datRow.Benefits - datRow.Deductions - datRow.EI - datRow.PPIP - datRow.CPP - datRow.ITX

				datTable.AdddtEarningsDeductionsRow(datRow)
			Next

			' Rows are ordered by cheque number and grouped on the combined EmployeeInfo text, so
			' each employee's cheques appear together in cheque-number order.
			.agxSort(, datTable.ChequeNumberColumn)
			.agxGroupOn(datTable.EmployeeInfoColumn)
			.agxSummary(datTable.HoursColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.HoursRateColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.VacationPayColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.PayColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.BenefitsColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.NoncashBenefitsColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.DeductionsColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.EIColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.PPIPColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.CPPColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.ITXColumn, DevExpress.Data.SummaryItemType.Sum)

			' The dynamic columns get the same sum summary as the fixed amount columns, reached
			' through the map because they are not typed members of the table.
			For Each kvp In dicCustomCols
				.agxSummary(kvp.Value, DevExpress.Data.SummaryItemType.Sum)
			Next

			.agxEndUpdate()

		End With

		' InitializeForm is called after agxEndUpdate, so the form receives the view with its
		' rows, groups and summaries already in place.
		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one grid row per clsLinqTransaction detail line, grouped by audit number, with sums
	''' on quantity, debit, credit, GST and PST amounts. Each row's audit-number cell drills down to
	''' its transaction.
	''' </summary>
	Friend Shared Function FillGridTransactions(lst As List(Of clsLinqTransaction)) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.ReportTransactionJournalBrief)
		Dim datTable As New dsReports.dtTransactionDataTable
		Dim datRow As dsReports.dtTransactionRow
		Dim flx As agxXtraGridRptView

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)
		With flx
			.agxBeginUpdate()

			'set up grid
			.agxSetHidden(datTable.TransTypeColumn)
			' TransType and the two remittance IDs are hidden from the layout but are still passed
			' to agxSetGroupable below as extra columns.
			.agxSetHidden(datTable.GSTRemittanceIDColumn)
			.agxSetHidden(datTable.PSTRemittanceIDColumn)

			' allow grouping on
			.agxSetGroupable(datTable.AuditNoColumn)
			.agxSetGroupable(datTable.ReferenceColumn)
			.agxSetGroupable(datTable.AccountNoColumn)
			.agxSetGroupable(datTable.GSTUsedColumn)
			.agxSetGroupable(datTable.PSTUsedColumn)

			' add groups
			.agxSetGroupable(datTable.TransactionDateColumn,
							 datTable.TransactionDateColumn,
							 datTable.AuditNoColumn)
			' The extra columns after the first are passed with the grouped column:
			' TransactionDate, Description and TransType each come with AuditNo, and each
			' remittance number comes with its hidden remittance ID.
			.agxSetGroupable(datTable.DescriptionColumn,
							 datTable.DescriptionColumn,
							 datTable.AuditNoColumn)
			.agxSetGroupable(datTable.TransTypeColumn,
							 datTable.TransTypeColumn,
							 datTable.AuditNoColumn)
			.agxSetGroupable(datTable.GSTRemittanceNoColumn,
							 datTable.GSTRemittanceIDColumn)
			.agxSetGroupable(datTable.PSTRemittanceNoColumn,
							 datTable.PSTRemittanceIDColumn)

			For Each objTransaction In lst
				datRow = datTable.NewdtTransactionRow

				' row data
				datRow.AuditNo = objTransaction.AuditNumber
				datRow.Reference = objTransaction.Reference
				' Transaction type and detail line type are stored as display text
				' (GetTransactionTypeText and the detail type's Abbrev), so grouping and sorting
				' on them works on that text rather than on codes.
				datRow.TransType = utlReport.GetTransactionTypeText(objTransaction.TransactionType)
				datRow.Description = objTransaction.Description

				datRow.TransactionDate = objTransaction.TransactionDate
				datRow.EntryDate = objTransaction.EntryDate

				datRow.DetailLineType = mgrGXStatic.StTransactionDetailType(objTransaction.TransactionDetailType).Abbrev

				' Detail Information
				datRow.AccountNo = mgrGXAccounts.GetFormattedAccountNumber(objTransaction.AccountNumber)
				datRow.AccountName = objTransaction.AccountName
				datRow.Memo = objTransaction.DetailDescription
				datRow.Contact = objTransaction.PSAContact
				datRow.Qty = objTransaction.Quantity
				datRow.QtyLabel = objTransaction.QuantityLabel
				' The drill-down is attached to this row's AuditNo cell before the row is added to
				' the table.
				.agxSetDrillDown(datRow, datTable.AuditNoColumn, New clsDrillDownTransaction(objTransaction.AuditNumber))
				' Each amount fills exactly one of Debit or Credit. "D" goes to Debit, and any
				' other Column value, including an empty one, goes to Credit, leaving the other
				' cell unset.
				If objTransaction.Column = "D" Then
					datRow.Debit = objTransaction.Amount
				Else
					datRow.Credit = objTransaction.Amount
				End If

				datRow.GSTAmount = objTransaction.GSTAmount
				datRow.PSTAmount = objTransaction.PSTAmount
				' GST and PST use are stored as TaxUse display text, which is the value grouping
				' on these columns works with.
				datRow.GSTUsed = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TaxUse, objTransaction.GSTUsed)
				datRow.PSTUsed = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TaxUse, objTransaction.PSTUsed)

				datRow.GSTRemittanceID = objTransaction.GSTRemittanceID
				datRow.GSTRemittanceNo = objTransaction.GSTRemittanceNo
				datRow.PSTRemittanceID = objTransaction.PSTRemittanceID
				datRow.PSTRemittanceNo = objTransaction.PSTRemittanceNo

				datRow.InternalNote = objTransaction.InternalNote
				datRow.ExternalNote = objTransaction.ExternalNote

				datTable.AdddtTransactionRow(datRow)
			Next

			' set up group summaries
			.agxGroupOn(datTable.AuditNoColumn)
			.agxSummary(datTable.QtyColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.DebitColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.CreditColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.GSTAmountColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.PSTAmountColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per pay cheque in lstData, grouped by employee name and sorted by cheque
	''' number, with sums on WCB amount, gross pay and eligible wages. Year-to-date values come from
	''' dicWCBYTDAmount keyed by EmployeeID, and decWCBMax is scaled by each cheque's own rate.
	''' WCBRate, WCBYTD and WCBMax get no summary.
	''' </summary>
	Friend Shared Function FillGridWCBRemit(
	   lstData As IEnumerable(Of clsGXPayCheques),
	   dicWCBYTDAmount As IDictionary(Of String, Decimal),
	   decWCBMax As Decimal,
	   strReportTitle As String) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		' strTitle is the WCB name text for the business's province. It only fills the column
		' caption templates below; the grid and form use strReportTitle.
		Dim strTitle As String = mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province)
		Dim datTable As New dsReports.dtWCBRemitDataTable
		Dim datRow As dsReports.dtWCBRemitRow
		Dim flx As agxXtraGridRptView

		'update title
		datTable.WCBEligibleWagesColumn.Caption = utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBEligiblePay, strTitle)
		' All five WCB captions are set on the table's columns before the view is created from the
		' table.
		datTable.WCBRateColumn.Caption = utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBRate, strTitle)
		datTable.WCBAmountColumn.Caption = utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBAmount, strTitle)
		datTable.WCBYTDColumn.Caption = utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBYTD, strTitle)
		datTable.WCBMaxColumn.Caption = utlMsg.GetString(utlMsgBase.rptWCBRemit.CaptionWCBMax, strTitle)

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)
		With flx
			.agxBeginUpdate()

			' allow grouping on
			.agxSetGroupable(datTable.EmployeeNameColumn)
			.agxSetGroupable(datTable.ChequeDateColumn)

			'populate grid
			For Each chq As clsGXPayCheques In lstData

				datRow = datTable.NewdtWCBRemitRow

				'set common
				datRow.EmployeeName = chq.GetEmployee.GetFullName
				datRow.ChequeDate = chq.ChequeDate
				datRow.ChequeNumber = chq.ChequeNumber

				' transaction
				datRow.GrossPay = chq.GrossAmount
				datRow.WCBEligibleWages = chq.WCBEligibleWages
				datRow.WCBRate = chq.WCBRate
				datRow.WCBAmount = chq.WCBAmount
				' An employee missing from dicWCBYTDAmount shows zero instead of raising
				' KeyNotFoundException from the indexer.
				datRow.WCBYTD = If(
					dicWCBYTDAmount.ContainsKey(chq.EmployeeID),
					dicWCBYTDAmount(chq.EmployeeID),
					Decimal.Zero)
				' Example: decWCBMax 1000 and WCBRate 2.5 give 2500 before utlCmn.Round. Because
				' it uses the cheque's own rate, the value can differ from row to row for the same
				' employee.
				datRow.WCBMax = utlCmn.Round(decWCBMax * chq.WCBRate)

				datTable.AdddtWCBRemitRow(datRow)
			Next

			.agxSort(, datTable.ChequeNumberColumn)
			.agxGroupOn(datTable.EmployeeNameColumn)
			.agxSummary(datTable.WCBAmountColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.GrossPayColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.WCBEligibleWagesColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per account with one percent column per enterprise from
	''' prvGXEnterprises.GetListAll, sorted and grouped on the formatted account number. The T1163
	''' column's caption depends on the business type and the AgriStability federal flag.
	''' </summary>
	Friend Shared Function FillGridChartOfAccounts(lst As List(Of clsLinqChartOfAccounts)) As frmReportGrid2
		Dim frmGrid As New frmReportGrid2
		Dim dicEnterprises As New Dictionary(Of String, DataColumn)
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.RptChartAcctReport)
		Dim datTable As New dsReports.dtChartOfAccountsDataTable
		Dim datRow As dsReports.dtChartOfAccountsRow
		Dim C1Col As DataColumn

		' The caption is chosen in order: TypeOfBusiness "C" gives
		' CategoryOnCorporateSchedule125_1; otherwise IsFederal gives CategoryOnSchedule5;
		' otherwise CategoryOnSchedule50.
		Dim blnIsCorp As Boolean = mgrGXBusinessInformation.Settings.TypeOfBusiness = "C"
		datTable.T1163Column.Caption = utlMsg.GetString(
			If(blnIsCorp, utlMsgBase.Reports.CategoryOnCorporateSchedule125_1,
			If(mgrGXAgriStability.IsFederal, utlMsgBase.Reports.CategoryOnSchedule5,
			utlMsgBase.Reports.CategoryOnSchedule50)))

		Dim flx As agxXtraGridRptView

		'For each enterprise add a column
		For Each objEnterprise As clsGXEnterprises In prvGXEnterprises.GetListAll
			' Each enterprise column is named by EnterpriseID and moved to Unit's ordinal, so the
			' enterprise columns appear just before Unit in GetListAll order. A repeated
			' EnterpriseID would make Columns.Add throw DuplicateNameException.
			C1Col = datTable.Columns.Add(objEnterprise.EnterpriseID, GetType(Decimal))
			C1Col.SetOrdinal(datTable.UnitColumn.Ordinal)
			C1Col.Caption = objEnterprise.Description
			C1Col.SetStyle(agxXtraGridRptView.enmStyle.iPercent)
			dicEnterprises(objEnterprise.EnterpriseID) = C1Col
		Next

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)

		With flx
			.agxBeginUpdate()

			'set up grid
			.agxSetGroupable(datTable.AccountNumberStringColumn, Nothing)
			.agxSetGroupable(datTable.TypeColumn)
			.agxSetGroupable(datTable.UnitColumn)
			.agxSetGroupable(datTable.CommodityColumn)
			.agxSetGroupable(datTable.GSTUsedColumn)
			.agxSetGroupable(datTable.PSTUsedColumn)
			.agxSetGroupable(datTable.T2042Column)
			.agxSetGroupable(datTable.T1163Column)
			.agxSetGroupable(datTable.PersAccountColumn)
			.agxSetGroupable(datTable.InvAccountColumn)
			.agxSetGroupable(datTable.InvAdjAccountColumn)

			For Each objChartOfAccounts As clsLinqChartOfAccounts In lst

				datRow = datTable.NewdtChartOfAccountsRow

				' get the account (GX Specific)
				datRow.AccountNumberString = mgrGXAccounts.GetFormattedAccountNumber(objChartOfAccounts.AccountNumber)
				datRow.Description = objChartOfAccounts.Description

				datRow.Type = mgrGXStatic.StText(mgrGXStatic.genmSStatic.AccountType, objChartOfAccounts.Type)
				'For each enterprise grab percent
				For Each kvp In dicEnterprises
					' An account without a split for an enterprise gets 0 in that column rather
					' than an empty cell. For example, splits {E1: 60, E2: 40} with a third
					' enterprise E3 give 60, 40, 0.
					If objChartOfAccounts.EnterpriseSplits.ContainsKey(kvp.Key) Then
						datRow.SetField(kvp.Value, objChartOfAccounts.EnterpriseSplits(kvp.Key))
					Else
						datRow.SetField(kvp.Value, Decimal.Zero)
					End If
				Next

				datRow.Unit = objChartOfAccounts.Unit
				' A Commodity with no value is looked up as 0 in the AgriStabilityCommodityType
				' list.
				datRow.Commodity = mgrGXStatic.StText(mgrGXStatic.genmIStatic.AgriStabilityCommodityType, objChartOfAccounts.Commodity.GetValueOrDefault(0))
				datRow.GSTUsed = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TaxUse, objChartOfAccounts.GSTUsed)
				datRow.PSTUsed = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TaxUse, objChartOfAccounts.PSTUsed)
				datRow.T2042 = objChartOfAccounts.T2042
				datRow.T1163 = objChartOfAccounts.T1163
				datRow.PercentBus = objChartOfAccounts.PercentBus
				datRow.PersAccount = objChartOfAccounts.PersAccount
				datRow.InvAccount = objChartOfAccounts.InvAccount
				datRow.InvAdjAccount = objChartOfAccounts.InvAdjAccount
				datRow.Balance = objChartOfAccounts.Balance
				' IsActive is shown as yes/no text from BooleanToYesNo rather than as a Boolean.
				datRow.IsActive = mgrGXStatic.BooleanToYesNo(objChartOfAccounts.IsActive)

				datTable.AdddtChartOfAccountsRow(datRow)
			Next

			' Sorting and grouping use the same formatted account-number column, so groups appear
			' in account-number order.
			.agxSort(, datTable.AccountNumberStringColumn)
			.agxGroupOn(datTable.AccountNumberStringColumn)
			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per purchase or sales detail line, grouped by full name and sorted by
	''' transaction date, with a sum on Amount. blnPurchases picks the title, the table variant
	''' passed to the table's constructor, and which side's amounts are negated.
	''' </summary>
	Friend Shared Function FillGridPurchasesSales(
		blnPurchases As Boolean,
		lst As List(Of clsLinqPurchasesSales),
		dteStart As Date,
		dteEnd As Date) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		' The grid title carries the report name with the date range on a second line.
		' InitializeForm later gets only the short report name.
		Dim strReportTitle As String = utlMsg.GetString(If(blnPurchases, utlMsgBase.Reports.RptPurchaseReport, utlMsgBase.Reports.RptSalesReport)) + vbNewLine + utlReport.DateRange(dteStart, dteEnd)
		Dim datTable As New dsReports.dtPurchasesSalesDataTable(blnPurchases)
		Dim datRow As dsReports.dtPurchasesSalesRow
		Dim flx As agxXtraGridRptView

		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)
		With flx
			.agxBeginUpdate()

			.agxSetGroupable(datTable.AccountNumberStringColumn)
			.agxSetGroupable(datTable.FullNameColumn)
			.agxSetGroupable(datTable.TransactionDetailTypeColumn)
			.agxSetGroupable(datTable.TransactionDateColumn)

			For Each objPurchasesSales As clsLinqPurchasesSales In lst

				datRow = datTable.NewdtPurchasesSalesRow

				datRow.AuditNumber = objPurchasesSales.AuditNumber
				datRow.Reference = objPurchasesSales.Reference
				datRow.AccountNumberString = objPurchasesSales.AccountNumberString
				datRow.FullName = objPurchasesSales.FullName
				datRow.TransactionDetailType = objPurchasesSales.TransactionDetailType
				datRow.Description = objPurchasesSales.Description
				' For purchases, credit ("C") lines are negated; for sales, debit ("D") lines are;
				' the other side keeps its sign. Example for purchases: a "D" line of 300 stays
				' 300 and a "C" line of 200 becomes −200, so the Amount sum shows 100.
				If objPurchasesSales.Column = If(blnPurchases, "C", "D") Then
					datRow.Amount = -objPurchasesSales.Amount
				Else
					datRow.Amount = objPurchasesSales.Amount
				End If
				datRow.Quantity = objPurchasesSales.Quantity
				datRow.QuantityLabel = objPurchasesSales.QuantityLabel
				datRow.TransactionDate = objPurchasesSales.TransactionDate
				.agxSetDrillDown(datRow, datTable.AuditNumberColumn, New clsDrillDownTransaction(objPurchasesSales.AuditNumber))

				datTable.AdddtPurchasesSalesRow(datRow)
			Next

			.agxSort(, datTable.TransactionDateColumn)
			.agxGroupOn(datTable.FullNameColumn)
			.agxSummary(datTable.AmountColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(utlMsg.GetString(If(blnPurchases, utlMsgBase.Reports.RptPurchaseReportShort, utlMsgBase.Reports.RptSalesReportShort)), flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds loan detail rows grouped by "account number - description", with sums on opening
	''' balance, additions and payments. A running-balance column labelled with the total text is
	''' built from the hidden Balance column.
	''' </summary>
	Friend Shared Function FillGridLoan(lst As List(Of clsLinqLoan), dteFrom As Date, dteTo As Date) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String
		Dim datFY As Date = mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin
		strReportTitle = (utlMsg.GetString(utlMsgBase.Reports.RptLoanReport) +
			(" - " + utlMsg.GetString(utlMsgBase.Reports.RptDetail)) +
			(vbNewLine + utlReport.DateRange(dteFrom, dteTo)))
		Dim datTable As New dsReports.dtLoanDataTable
		Dim datRow As dsReports.dtLoanRow
		Dim flx As agxXtraGridRptView

		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)
		With flx
			.agxBeginUpdate()

			.agxSetHidden(datTable.AccountDescriptionColumn)
			.agxSetHidden(datTable.GroupSortColumn)
			' AccountDescription is hidden because it is the grouping column. Balance is hidden
			' but is the source column given to agxAddRunningBalance for "RunBal", so the per-row
			' Balance set in the loop is what that column works from.
			.agxSetHidden(datTable.BalanceColumn)

			.agxSetGroupable(datTable.AccountDescriptionColumn)

			' running balance
			.agxAddRunningBalance("RunBal", utlMsg.GetString(utlMsgBase.Reports.RptTotal), agxXtraGridRptView.enmStyle.iCurrency, datTable.BalanceColumn)

			For Each objLoan As clsLinqLoan In lst

				datRow = datTable.NewdtLoanRow

				datRow.AccountDescription = (objLoan.AccountNumberString + (" - " + objLoan.AccountDescription))
				' LoanDate and AuditNumber are assigned only when the source has a value. Rows
				' without an audit number keep that cell unset and get no drill-down.
				If objLoan.Date.HasValue Then
					datRow.LoanDate = objLoan.Date.Value
				End If
				datRow.Description = objLoan.Description
				If objLoan.AuditNumber.HasValue Then
					datRow.AuditNumber = objLoan.AuditNumber.Value
				End If
				datRow.OpeningBalance = objLoan.OpeningBalance
				datRow.Additions = objLoan.Additions
				datRow.Payments = objLoan.Payments
				datRow.GroupSort = CType(objLoan.GroupSort, Integer)
				' An opening-balance row contributes its opening balance; every other row
				' contributes Additions − Payments. Example: an opening row of 5000 gives 5000,
				' and a later row with Additions 1000 and Payments 300 gives 700.
				datRow.Balance =
					If(
						objLoan.GroupSort = clsLinqLoan.enmGroupSort.OpeningBalance,
						objLoan.OpeningBalance,
						objLoan.Additions - objLoan.Payments)
				If objLoan.AuditNumber.HasValue Then .agxSetDrillDown(datRow, datTable.AuditNumberColumn, New clsDrillDownTransaction(objLoan.AuditNumber.Value))

				datTable.AdddtLoanRow(datRow)
			Next

			.agxGroupOn(datTable.AccountDescriptionColumn)
			.agxSummary(datTable.OpeningBalanceColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.AdditionsColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.PaymentsColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		' The grid title keeps the line break before the date range; the form title gets " - " in
		' its place.
		frmGrid.InitializeForm(strReportTitle.Replace(vbNewLine, " - "), flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one ungrouped row per loan account, with sums on opening balance, additions, payments
	''' and the computed balance.
	''' </summary>
	Friend Shared Function FillGridLoanSummary(lst As List(Of clsLinqLoan), dteFrom As Date, dteTo As Date) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String
		strReportTitle = (utlMsg.GetString(utlMsgBase.Reports.RptLoanReport) +
			(" - " + utlMsg.GetString(utlMsgBase.Reports.RptSummary)) +
			(vbNewLine + utlReport.DateRange(dteFrom, dteTo)))
		Dim datTable As New dsReports.dtLoanSummaryDataTable
		Dim datRow As dsReports.dtLoanSummaryRow
		Dim flx As agxXtraGridRptView

		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)
		With flx
			.agxBeginUpdate()

			For Each objLoan As clsLinqLoan In lst

				datRow = datTable.NewdtLoanSummaryRow

				datRow.AccountNumberString = objLoan.AccountNumberString
				datRow.AccountDescription = objLoan.AccountDescription
				datRow.OpeningBalance = objLoan.OpeningBalance
				datRow.Additions = objLoan.Additions
				datRow.Payments = objLoan.Payments
				' Example: opening 5000, additions 1000 and payments 300 give 5700. Because every
				' column is summed, the total Balance equals total opening plus total additions
				' minus total payments.
				datRow.Balance = (objLoan.OpeningBalance + objLoan.Additions - objLoan.Payments)

				datTable.AdddtLoanSummaryRow(datRow)
			Next

			.agxSummary(datTable.OpeningBalanceColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.AdditionsColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.PaymentsColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.BalanceColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle.Replace(vbNewLine, " - "), flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per cash reconciliation line, sorted and grouped by formatted account number,
	''' with sums on accrual, charges, payments and cash. Each account cell drills down to the
	''' general ledger.
	''' </summary>
	Friend Shared Function FillGridCashReconciliation(
		lstCashReconciliation As List(Of clsLinqCashReconciliation),
		strDateRange As String,
		strAccountRange As String) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String
		' The title has three lines: report name, strDateRange and strAccountRange. The form title
		' later joins them with ", ".
		strReportTitle = (utlMsg.GetString(utlMsgBase.Reports.RptCashRecReport) +
			   (vbNewLine + (strDateRange + (vbNewLine + strAccountRange))))

		Dim datTable As New dsReports.dtCashReconciliationDataTable
		Dim datRow As dsReports.dtCashReconciliationRow
		Dim flx As agxXtraGridRptView

		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)
		With flx
			.agxBeginUpdate()

			For Each objCashRec As clsLinqCashReconciliation In lstCashReconciliation

				datRow = datTable.NewdtCashReconciliationRow

				datRow.AccountNumber = mgrGXAccounts.GetFormattedAccountNumber(objCashRec.AccountNumber)
				datRow.AccountType = objCashRec.AccountType
				datRow.Description = objCashRec.Description
				datRow.Accrual = objCashRec.Accrual
				datRow.Charges = objCashRec.Charges
				datRow.Payments = objCashRec.Payments
				datRow.Cash = objCashRec.Cash
				' The drill-down gets the raw objCashRec.AccountNumber, not the formatted text
				' shown in the cell.
				.agxSetDrillDown(datRow, datTable.AccountNumberColumn, New clsDrillDownGeneralLedger(objCashRec.AccountNumber))

				datTable.AdddtCashReconciliationRow(datRow)
			Next

			.agxSort(, datTable.AccountNumberColumn)
			.agxGroupOn(datTable.AccountNumberColumn)
			.agxSummary(datTable.AccrualColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.ChargesColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.PaymentsColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.CashColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle.Replace(vbNewLine, ", "), flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per inventory movement, grouped by grade and sorted by audit number, with a
	''' sum on ChgQty. An "EndQty" running column is fed from ChgQty.
	''' </summary>
	Friend Shared Function FillGridAdvancedInventory(lstInv As List(Of clsLinqAdvancedInventory)) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strTitle As String = utlMsg.GetString(utlMsgBase.rptInventoryDetailReport.Title)
		Dim datTable As New dsReports.dtAdvancedInventoryDataTable
		Dim datRow As dsReports.dtAdvancedInventoryRow
		Dim flx As agxXtraGridRptView
		Dim objAccount As clsGXAccounts
		Dim objTranType As clsGXInventoryTransactionType

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strTitle, datTable)

		With flx
			.agxBeginUpdate()

			.agxAddRunningBalance("EndQty", utlMsg.GetString(utlMsgBase.Reports.EndingQuantity), agxXtraGridRptView.enmStyle.iQuantity, datTable.ChgQtyColumn)

			' AccountNumber, Grade and TransTypeText are hidden but named in the agxSetGroupable
			' calls below. AgriStabilityCommodityID and TransType are hidden data-only columns.
			.agxSetHidden(datTable.AccountNumberColumn)
			.agxSetHidden(datTable.GradeColumn)
			.agxSetHidden(datTable.TransTypeTextColumn)
			.agxSetHidden(datTable.AgriStabilityCommodityIDColumn)
			.agxSetHidden(datTable.TransTypeColumn)

			' allow grouping on
			.agxSetGroupable(datTable.GradeColumn,
							 datTable.AccountNumberColumn,
							 datTable.GradeColumn)
			.agxSetGroupable(datTable.TransTypeTextColumn,
							 datTable.AccountNumberColumn,
							 datTable.GradeColumn,
							 datTable.TransTypeTextColumn)

			For Each objADInv As clsLinqAdvancedInventory In lstInv
				datRow = datTable.NewdtAdvancedInventoryRow

				objAccount = mgrGXAccounts.GetAccount(objADInv.AccountID)

				' The account is shown as "<account text> (<quantity label>)". The result of
				' GetAccount is used directly, so every AccountID in lstInv must resolve to an
				' account.
				datRow.AccountNumber = objAccount.ToString & " (" & objAccount.QuantityLabel & ")"
				datRow.Grade = objADInv.GradeText

				'get the trans type
				objTranType = mgrGXStatic.StInventoryTransactionType(objADInv.InventoryTransactionType)
				' A transaction type that StInventoryTransactionType cannot find leaves both type
				' columns as empty strings rather than empty cells.
				If objTranType Is Nothing Then
					datRow.TransTypeText = String.Empty
					datRow.TransTypeAbbrev = String.Empty
				Else
					datRow.TransTypeText = objTranType.Text
					datRow.TransTypeAbbrev = objTranType.Abbreviation
				End If

				' Audit number and date are set only when present. Rows without an audit number
				' get no drill-down below.
				If objADInv.AuditNumber.HasValue Then datRow.AuditNumber = objADInv.AuditNumber.Value
				If objADInv.TransactionDate.HasValue Then datRow.TransDate = objADInv.TransactionDate.Value
				datRow.Description = objADInv.Description

				datRow.ChgQty = objADInv.ChgQty
				datRow.AgriStabilityCommodityID = objADInv.AgriStabilityCommodityID
				datRow.TransType = objADInv.InventoryTransactionType

				If objADInv.AuditNumber.HasValue Then
					.agxSetDrillDown(datRow, datTable.AuditNumberColumn, New clsDrillDownTransaction(objADInv.AuditNumber.Value))
				End If

				datTable.AdddtAdvancedInventoryRow(datRow)
			Next

			.agxSort(, datTable.AuditNumberColumn)
			.agxGroupOn(datTable.GradeColumn)
			.agxSummary(datTable.ChgQtyColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds inventory detail rows, grouped and sorted by "account (label)" text, with ChgQty and
	''' ChgBal sums and two running columns. A unit-value group summary is added only when objFilter
	''' filters by account number.
	''' </summary>
	Friend Shared Function FillGridInventory(
	   lstInventory As List(Of clsLinqInventory),
	   dteStart As Date,
	   dteEnd As Date,
	   objFilter As clsReportInventoryFilter) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.RptInventoryReport) + " - " + utlMsg.GetString(utlMsgBase.Reports.RptDetail) + vbNewLine + utlReport.DateRange(dteStart, dteEnd)
		Dim datTable As New dsReports.dtInventoryDataTable
		Dim datRow As dsReports.dtInventoryRow
		Dim flx As agxXtraGridRptView

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)

		With flx
			.agxBeginUpdate()

			' Two running columns are added: "EndQty" from ChgQty in quantity style and "EndBal"
			' from ChgBal in default numeric style.
			.agxAddRunningBalance("EndQty", utlMsg.GetString(utlMsgBase.Reports.EndingQuantity), agxXtraGridRptView.enmStyle.iQuantity, datTable.ChgQtyColumn)
			.agxAddRunningBalance("EndBal", utlMsg.GetString(utlMsgBase.Reports.EndingFairMarketValue), agxXtraGridRptView.enmStyle.iDefaultNumeric, datTable.ChgBalColumn)

			.agxSetHidden(datTable.AccountNumberColumn)

			'already grouping
			.agxSetGroupable(datTable.AccountNumberColumn)

			For Each objInventory As clsLinqInventory In lstInventory

				datRow = datTable.NewdtInventoryRow

				With mgrGXAccounts.GetAccount(objInventory.AccountID)
					datRow.AccountNumber = $"{ .ToString} ({ .QuantityLabel})"
				End With

				If objInventory.AuditNumber.HasValue Then datRow.AuditNumber = objInventory.AuditNumber.Value
				If objInventory.TransactionDate.HasValue Then datRow.TransDate = objInventory.TransactionDate.Value
				datRow.Description = objInventory.Description
				datRow.ChgQty = objInventory.ChgQty
				' Example: ChgBal 600 and ChgQty 40 give a unit value of 15. A zero quantity gives
				' 0 instead of the DivideByZeroException that Decimal division would raise.
				datRow.UnitValue = If(objInventory.ChgQty = 0, 0, objInventory.ChgBal / objInventory.ChgQty)
				datRow.ChgBal = objInventory.ChgBal
				If objInventory.AuditNumber.HasValue Then
					.agxSetDrillDown(datRow, datTable.AuditNumberColumn, New clsDrillDownTransaction(objInventory.AuditNumber.Value))
				End If

				datTable.AdddtInventoryRow(datRow)
			Next

			.agxSort(, datTable.AccountNumberColumn)
			.agxGroupOn(datTable.AccountNumberColumn)
			.agxSummary(datTable.ChgQtyColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.ChgBalColumn, DevExpress.Data.SummaryItemType.Sum)

			' Adding up per-row unit values would not give a group's unit value, so this case uses
			' the CustomSummaryInventorySingleAccount delegate instead of a sum.
			If objFilter.FilterBy = clsReportInventoryFilter.enmFilterBy.AccountNumber Then
				.agxSummary(datTable.UnitValueColumn, AddressOf CustomSummaryInventorySingleAccount)
			End If

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle.Replace(vbNewLine, " - "), flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Gives a group's unit value as the group's summed ChgBal divided by its summed ChgQty, and
	''' only for the UnitValue field. Example: a group balance of 1200 over 80 units returns 15, and
	''' a zero quantity returns 0. Every other case returns Nothing.
	''' </summary>
	Private Shared Function CustomSummaryInventorySingleAccount(
		flx As agxXtraGridRptView,
		intGroupRowHandle As Integer,
		strFieldName As String) As Object
		' DirectCast needs DataSource to be a DataView, or it throws InvalidCastException. TryCast
		' then yields Nothing for any table other than dtInventoryDataTable, which makes the
		' function return Nothing.
		Dim dtResult As dsReports.dtInventoryDataTable = TryCast(DirectCast(flx.DataSource, DataView).Table, dsReports.dtInventoryDataTable)
		If dtResult Is Nothing Then
			Return Nothing
		Else
			If strFieldName = dtResult.UnitValueColumn.ColumnName Then
				Dim val = flx.agxGetGroupSummaryValue(intGroupRowHandle, dtResult.ChgBalColumn.ColumnName)
				Dim qty = flx.agxGetGroupSummaryValue(intGroupRowHandle, dtResult.ChgQtyColumn.ColumnName)
				' Both group summaries must come back as boxed Decimals. If either is anything
				' else, such as Nothing, control falls through to Return Nothing.
				If TypeOf val Is Decimal And TypeOf qty Is Decimal Then
					With DirectCast(qty, Decimal)
						If .Equals(0) Then
							Return Decimal.Zero
						Else
							Return DirectCast(val, Decimal) / DirectCast(qty, Decimal)
						End If
					End With
				End If
			End If
			Return Nothing
		End If
	End Function

	''' <summary>
	''' Builds one row per inventory account with end quantity, unit value rounded to two places and
	''' end balance, sorted and grouped by account number, with a sum of EndBal.
	''' </summary>
	Friend Shared Function FillGridInventorySummary(lst As List(Of clsLinqInventory), dteEnd As Date) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.RptInventoryReport) + " - " + utlMsg.GetString(utlMsgBase.Reports.RptSummary) + " - " + utlReport.DateAsAt(dteEnd)
		Dim datTable As New dsReports.dtInventorySummaryDataTable
		Dim datRow As dsReports.dtInventorySummaryRow
		Dim flx As agxXtraGridRptView
		Dim strAccountNumber As String
		Dim strDesc As String
		Dim decUnitValue As Decimal

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)

		With flx
			.agxBeginUpdate()

			For Each objInventory As clsLinqInventory In lst

				With mgrGXAccounts.GetAccount(objInventory.AccountID)
					strAccountNumber = .AccountNumberString
					strDesc = $"{ .Description} ({ .QuantityLabel})"
				End With

				' Example: EndBal 1000 and EndQty 3 give utlCmn.Round(333.333…, 2) = 333.33.
				' EndQty 0 gives 0 and avoids dividing by zero.
				decUnitValue = If(objInventory.EndQty = 0, Decimal.Zero, utlCmn.Round(objInventory.EndBal / objInventory.EndQty, 2))

				datRow = datTable.NewdtInventorySummaryRow
				datRow.AccountNumber = strAccountNumber
				datRow.Description = strDesc
				datRow.EndQty = objInventory.EndQty
				datRow.UnitValue = decUnitValue
				datRow.EndBal = objInventory.EndBal
				datTable.AdddtInventorySummaryRow(datRow)

			Next

			.agxSort(, datTable.AccountNumberColumn)
			.agxGroupOn(datTable.AccountNumberColumn)
			.agxSummary(datTable.EndBalColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds bank rows in lstBank order, with no grouping, sort or summary.
	''' </summary>
	Friend Shared Function FillGridBank(lstBank As List(Of clsLinqBank)) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.ReportBank)

		'make new table
		Dim datTable As New dsReports.dtBankDataTable

		'create datarow
		Dim datRow As dsReports.dtBankRow

		'fill grid
		Dim flx As agxXtraGridRptView

		'populate grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)

		With flx
			.agxBeginUpdate()

			For Each objBank As clsLinqBank In lstBank

				datRow = datTable.NewdtBankRow
				If objBank.Audit.HasValue Then datRow.Audit = objBank.Audit.Value
				datRow.TransactionDate = objBank.TransactionDate
				datRow.Reference = objBank.Reference
				datRow.Description = objBank.Description
				' Column and Amount are copied as they are; this grid does not split amounts into
				' debit and credit or change their sign.
				datRow.Column = objBank.Column
				datRow.Amount = objBank.Amount
				datRow.ItemClearedOnBankRec = objBank.ItemClearedOnBankRec
				' A row with an audit number drills down to the same transaction from both its
				' Audit cell and its Reference cell; a row without one has neither.
				If objBank.Audit.HasValue Then
					.agxSetDrillDown(datRow, datTable.AuditColumn, New clsDrillDownTransaction(objBank.Audit.Value))
					.agxSetDrillDown(datRow, datTable.ReferenceColumn, New clsDrillDownTransaction(objBank.Audit.Value))
				End If

				datTable.AdddtBankRow(datRow)
			Next

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds retained-earnings rows grouped by a hidden fiscal-year column, with a sum on Amount.
	''' </summary>
	Friend Shared Function FillGridRetainedEarnings(lst As List(Of clsLinqRetainedEarnings), blnIsNotCorp As Boolean) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.rptRetainedEarnings.reportName)

		'make new table
		Dim datTable As New dsReports.dtRetainedEarningsDataTable

		'create datarow
		Dim datRow As dsReports.dtRetainedEarningsRow

		Dim flx As agxXtraGridRptView

		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)

		With flx
			.agxBeginUpdate()

			' When blnIsNotCorp is False, the personal advance and personal drawing columns are
			' hidden; otherwise they stay in the layout.
			If Not blnIsNotCorp Then
				.agxSetHidden(datTable.PersonalAdvanceColumn)
				.agxSetHidden(datTable.PersonalDrawingColumn)
			End If
			.agxSetHidden(datTable.FiscalYearColumn)

			' group by fiscal year
			.agxSetGroupable(datTable.FiscalYearColumn)

			For Each objRetainedEarnings As clsLinqRetainedEarnings In lst
				datRow = datTable.NewdtRetainedEarningsRow

				datRow.FiscalYear = objRetainedEarnings.FiscalYear
				If objRetainedEarnings.Audit.HasValue Then datRow.Audit = objRetainedEarnings.Audit.Value
				datRow.Type = objRetainedEarnings.Type
				datRow.TransactionDate = objRetainedEarnings.TransactionDate
				datRow.Description = objRetainedEarnings.Description
				datRow.CurrentEarnings = objRetainedEarnings.CurrentEarnings
				datRow.PersonalAdvance = objRetainedEarnings.PersonalAdvance
				datRow.PersonalDrawing = objRetainedEarnings.PersonalDrawings
				datRow.Amount = objRetainedEarnings.Amount
				If objRetainedEarnings.Audit.HasValue Then .agxSetDrillDown(datRow, datTable.AuditColumn, New clsDrillDownTransaction(objRetainedEarnings.Audit.Value))

				datTable.AdddtRetainedEarningsRow(datRow)
			Next

			.agxGroupOn(datTable.FiscalYearColumn)
			.agxSummary(datTable.AmountColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per clsLinqCCADepreciation in lstData, with the twenty column values from
	''' GetDepreciationForClass(row, strFiscalYearID, sRate). The first column holds the class
	''' number when blnIsStandard is True and the asset description otherwise. Rows are sorted on
	''' that first column, and purchase and sales cells drill down through
	''' clsDrillDownTransactionByCCA.
	''' </summary>
	Friend Shared Function FillGridCCASchedule(lstData As List(Of clsLinqCCADepreciation), sRate As String, strFiscalYearID As String, blnIsStandard As Boolean, strTitle As String) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.RptCCASchedReport) & " - " & strTitle
		Dim datTable As New dsReports.dtCCAScheduleDataTable
		Dim datRow As dsReports.dtCCAScheduleRow = Nothing
		Dim objCCADepreciation As clsGXCCADepreciation
		Dim flx As agxXtraGridRptView

		'change the col1 caption if need be
		If blnIsStandard Then
			' The first column's caption, style and data type are set before any row exists.
			' DataColumn.DataType cannot be changed once the table holds data (ArgumentException),
			' so this must stay before the loop. On standard schedules the column becomes Decimal,
			' so the sort puts class 8 before 10.
			datTable.Col1ClassNumberOrAssetDescriptionColumn.Caption = utlMsg.GetString(utlMsgBase.Reports.RptClassNo)
			datTable.Col1ClassNumberOrAssetDescriptionColumn.SetStyle(agxXtraGridRptView.enmStyle.iDefaultNumericNormalized)
			datTable.Col1ClassNumberOrAssetDescriptionColumn.DataType = GetType(Decimal)
		Else
			datTable.Col1ClassNumberOrAssetDescriptionColumn.Caption = utlMsg.GetString(utlMsgBase.Reports.AssetDescription)
			datTable.Col1ClassNumberOrAssetDescriptionColumn.SetStyle(agxXtraGridRptView.enmStyle.iString)
		End If

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)
		With flx
			.agxBeginUpdate()
			.agxSetAllVisible()

			' Every column is made visible first, and then purchase date and vehicle cost are
			' hidden for standard schedules, so those two columns appear only in the per-asset
			' layout.
			If blnIsStandard Then .agxSetHidden(datTable.PurchaseDate)
			If blnIsStandard Then .agxSetHidden(datTable.VehicleCost)

			For Each row In lstData

				'Manually generate the depreciation
				objCCADepreciation = mgrGXCapitalAssets.GetDepreciationForClass(row, strFiscalYearID, sRate)

				datRow = datTable.NewdtCCAScheduleRow

				If blnIsStandard Then
					'Convert to numeric for proper sorting
					Dim varClassNumber = objCCADepreciation.Col01_ClassNumber
					Dim expectedAvg As Decimal
					' A class number that parses in the current culture is kept. Otherwise, if it
					' parses under the invariant culture with NumberStyles.Any, every ',' and '.'
					' is replaced with the current decimal separator. Example: "10.1" in a culture
					' whose separator is "," fails the first parse, passes the second and becomes
					' "10,1". Text that fails both is stored unchanged. expectedAvg only receives
					' the parse result.
					If Not Decimal.TryParse(varClassNumber, expectedAvg) Then
						If Decimal.TryParse(varClassNumber, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture, expectedAvg) Then
							varClassNumber = System.Text.RegularExpressions.Regex.Replace(varClassNumber, "[,.]", System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
						End If
					End If
					datRow.Col1ClassNumberOrAssetDescription = varClassNumber
					' The drill-down gets the original Col01_ClassNumber, not the
					' separator-adjusted text stored in the cell.
					.agxSetDrillDown(datRow, datTable.Col1ClassNumberOrAssetDescriptionColumn, New clsDrillDownCapitalAssets(objCCADepreciation.Col01_ClassNumber))
				Else
					' GetByCCAScheduleID can return Nothing, and each use below checks for that.
					Dim objCapitalAsset As clsGXCapitalAssets = mgrGXCapitalAssets.GetByCCAScheduleID(row.CCAScheduleID)
					' These lines write into the row objects of lstData itself. An empty
					' description is filled from the capital asset, and PurchaseDate and
					' VehicleCost are replaced by the asset's PurchaseDate and OriginalCost when
					' the asset is found, so the caller's list keeps these changes.
					If row.AssetDescription = String.Empty And objCapitalAsset IsNot Nothing Then
						row.AssetDescription = objCapitalAsset.Description
					End If
					datRow.Col1ClassNumberOrAssetDescription = row.AssetDescription
					If row.AuditNumber.HasValue Then .agxSetDrillDown(datRow, datTable.Col1ClassNumberOrAssetDescriptionColumn, New clsDrillDownTransaction(row.AuditNumber.Value))
					If objCapitalAsset IsNot Nothing Then row.PurchaseDate = objCapitalAsset.PurchaseDate
					datRow.PurchaseDate = row.PurchaseDate
					If objCapitalAsset IsNot Nothing Then row.VehicleCost = objCapitalAsset.OriginalCost
					datRow.VehicleCost = row.VehicleCost
				End If

				datRow.Col2BeginningBalance = objCCADepreciation.Col02_BeginningBalance
				datRow.Col3Purchase = objCCADepreciation.Col03_Purchases
				datRow.Col4PurchaseDIEP = objCCADepreciation.Col04_PurchasesDIEP
				datRow.Col5Sales = objCCADepreciation.Col05_Disposals
				datRow.Col6SalesDIEPColumn = objCCADepreciation.Col06_DispositionsDIEP
				datRow.Col7SubTotal = objCCADepreciation.Col07_SubTotal
				datRow.Col8AUCCDIEP = objCCADepreciation.Col08_UCCDIEP
				datRow.Col9ImmediateExpensing = objCCADepreciation.Col09_ImmediateExpensing
				datRow.Col10RemainderAdditions = objCCADepreciation.Col10_AdditionsOnRemainder
				datRow.Col11AdditionsAIIP = objCCADepreciation.Col11_PurchasesAIIP
				datRow.Col12RemainingUCC = objCCADepreciation.Col12_RemainingUCC
				datRow.Col13SalesToReduceAIIP = objCCADepreciation.Col13_SalesToReduceAIIP
				datRow.Col14CostAIIPPurchases = objCCADepreciation.Col14_CostAIIPPurchases
				datRow.Col15AdjustmentAIIP = objCCADepreciation.Col15_AdjustmentAIIP
				datRow.Col16HalfOf = objCCADepreciation.Col16_HalfOff
				datRow.Col17BaseAmount = objCCADepreciation.Col17_BaseAmount
				datRow.Col18RateCCA = objCCADepreciation.Col18_RateCCA
				datRow.Col19ClaimCCA = objCCADepreciation.Col19_ClaimCCA
				datRow.Col20UCCEndOfYear = objCCADepreciation.Col20_UCCEndOfYear

				' The purchases and sales cells drill down with the same FiscalYearID and
				' CCAScheduleID, differing only by the flag "C" or "F".
				.agxSetDrillDown(datRow, datTable.Col3PurchaseColumn, New clsDrillDownTransactionByCCA(row.FiscalYearID, row.CCAScheduleID, "C"))
				.agxSetDrillDown(datRow, datTable.Col5SalesColumn, New clsDrillDownTransactionByCCA(row.FiscalYearID, row.CCAScheduleID, "F"))

				datTable.AdddtCCAScheduleRow(datRow)
			Next

			.agxSort(, datTable.Col1ClassNumberOrAssetDescriptionColumn)
			.agxEndUpdate()
		End With

		' CCA schedules aren't doing it right now
		frmGrid.InitializeForm(strReportTitle, flx, False)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per capital asset, grouped by class number under a numeric-aware custom sort
	''' and sorted by description, with sums on original and adjusted cost. GainOrLoss cells above
	''' zero get a red background. intShowAssets only chooses the title.
	''' </summary>
	Friend Shared Function FillGridCapitalAsset(lstCapAssets As List(Of clsLinqCapitalAsset), intShowAssets As mgrGXStatic.genmCapitalAssetReportType) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strTitle As String = String.Empty
		Dim FormatRuleRed As New DevExpress.Utils.AppearanceObject
		FormatRuleRed.Options.UseBackColor = True
		FormatRuleRed.BackColor = Color.Red

		'make new table
		Dim datTable As dsReports.dtCapitalAssetDataTable

		'create datarow
		Dim datRow As dsReports.dtCapitalAssetRow

		'fill grid
		Dim flx As agxXtraGridRptView

		'set up title
		Select Case intShowAssets
			' A report type not listed in this Select leaves the title as an empty string.
			Case mgrGXStatic.genmCapitalAssetReportType.All
				strTitle = utlMsg.GetString(utlMsgBase.Reports.RptCapitalAssets)
			Case mgrGXStatic.genmCapitalAssetReportType.Current
				strTitle = utlMsg.GetString(utlMsgBase.Reports.CurrentAssets)
			Case mgrGXStatic.genmCapitalAssetReportType.Purchases
				strTitle = utlMsg.GetString(utlMsgBase.Reports.PurchasesAndSales)
			Case mgrGXStatic.genmCapitalAssetReportType.Sales
				strTitle = utlMsg.GetString(utlMsgBase.Reports.AssetSales)
		End Select

		datTable = New dsReports.dtCapitalAssetDataTable

		'populate grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strTitle, datTable)

		With flx
			.agxBeginUpdate()

			' allow grouping on TAG,CLASSNUMBER,POSSESSION
			.agxSetGroupable(datTable.TagColumn)
			.agxSetGroupable(datTable.ClassNumberColumn)
			.agxSetGroupable(datTable.InPossessionColumn)
			' The rule colours a GainOrLoss cell red only when its value is greater than zero;
			' zero and negative values keep the normal background.
			.agxSetConditionalFormat(FormatRuleRed, datTable.GainOrLossColumn, DevExpress.XtraGrid.FormatConditionEnum.Greater, Decimal.Zero)

			For Each objCapAsset As clsLinqCapitalAsset In lstCapAssets

				datRow = datTable.NewdtCapitalAssetRow

				' Outside English, class "10.1" is rewritten as "10,1" on the source object
				' itself, so the caller's list sees the change. Other class numbers are left as
				' they are.
				If Not prxLanguage.IsEnglish Then
					If objCapAsset.CCAClassNumber = "10.1" Then objCapAsset.CCAClassNumber = "10,1"
				End If
				datRow.Tag = objCapAsset.Tag
				datRow.ClassNumber = objCapAsset.CCAClassNumber
				datRow.AssetDescription = objCapAsset.Description
				datRow.SerialNumber = objCapAsset.SerialNumber

				If objCapAsset.PurchaseDate.HasValue Then datRow.PurchaseDate = objCapAsset.PurchaseDate.Value
				If objCapAsset.PurchaseAuditNumber.HasValue Then datRow.PurchaseAuditNumber = objCapAsset.PurchaseAuditNumber.Value
				datRow.BusinessPercent = objCapAsset.BusinessPercent

				datRow.UseAcceleratedInvestmentIncentive = objCapAsset.UseAcceleratedInvestmentIncentive
				datRow.UseDesignatedImmediateExpensingProperties = objCapAsset.UseDesignatedImmediateExpensingProperties

				datRow.BusinessPortion = objCapAsset.BusinessPortion
				datRow.OriginalCost = objCapAsset.OriginalCost
				datRow.AdjustedCost = objCapAsset.AdjustedCost
				datRow.PersonalPortion = objCapAsset.PersonalPortion

				If objCapAsset.SaleDate.HasValue Then datRow.SaleDate = objCapAsset.SaleDate.Value
				If objCapAsset.SaleAuditNumber.HasValue Then datRow.SaleAuditNumber = objCapAsset.SaleAuditNumber.Value
				datRow.SaleAmount = objCapAsset.SaleAmount
				datRow.GainOrLoss = objCapAsset.GainOrLoss
				datRow.InPossession = objCapAsset.InPossessionFormatted
				datRow.NetBookValue = objCapAsset.NetBookValue
				datRow.LastEnteredMarketValue = objCapAsset.LastEnteredFairMarketValue
				datRow.Notes = objCapAsset.Notes

				If objCapAsset.PurchaseAuditNumber.HasValue Then .agxSetDrillDown(datRow, datTable.PurchaseAuditNumberColumn, New clsDrillDownTransaction(objCapAsset.PurchaseAuditNumber.Value))
				If objCapAsset.SaleAuditNumber.HasValue Then .agxSetDrillDown(datRow, datTable.SaleAuditNumberColumn, New clsDrillDownTransaction(objCapAsset.SaleAuditNumber.Value))

				datTable.AdddtCapitalAssetRow(datRow)

			Next

			'Custom sort to use numeric value
			.agxSetCustomSort(datTable.ClassNumberColumn, AddressOf CustomSortCapitalAsset)

			' set up sorts
			.agxSort(, datTable.AssetDescriptionColumn)

			' one level of grouping by class number
			.agxGroupOn(datTable.ClassNumberColumn)

			' set up group summaries
			.agxSummary(datTable.OriginalCostColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.AdjustedCostColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()
		End With

		frmGrid.InitializeForm(strTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Used as the custom sort for the class-number column. When both values parse as Decimal in
	''' the current culture they are compared as numbers; otherwise by String.CompareTo. Example:
	''' "2" against "10" compares 2 with 10, so class 2 comes first, whereas a text comparison would
	''' put "10" first.
	''' </summary>
	Private Shared Function CustomSortCapitalAsset(objThis As Object, objThat As Object) As Integer
		Dim strThis As String = objThis
		Dim strThat As String = objThat
		Dim decThis, decThat As Decimal
		If Decimal.TryParse(strThis, decThis) And Decimal.TryParse(strThat, decThat) Then
			Return decThis.CompareTo(decThat)
		Else
			Return strThis.CompareTo(strThat)
		End If
	End Function

	''' <summary>
	''' Builds one row per clsGXCashFlow with four quarter columns or twelve month columns placed
	''' before Total and ordered from the fiscal-year start, plus an optional last-year column.
	''' strMode chooses the title text, where last-year figures come from, and whether rows drill
	''' down.
	''' </summary>
	Friend Shared Function FillGridCashFlow(
	   lst As List(Of clsGXCashFlow),
	   strMode As String,
	   blnQuarterly As Boolean,
	   blnShowLastYear As Boolean,
	   objYear As clsGXFiscalYears) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim objRow As clsGXCashFlow
		Dim dicBalancesCashFlow As Dictionary(Of String, clsGXAccountBalanceCashFlow) = Nothing
		Dim lstCols As New List(Of DataColumn)

		' Last-year balances are loaded only when that column is requested. Otherwise the
		' dictionary stays Nothing, and it is read only inside the blnShowLastYear branch for mode
		' "A".
		If blnShowLastYear Then dicBalancesCashFlow = mgrGXBalances.GetAccountBalancesCashFlowLastYear(objYear.FiscalYearID)

		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.RptCashFlow)
		' The grid title carries the mode text, report name and fiscal year, while InitializeForm
		' gets only the report name.
		Dim strGridTitle As String = $"{mgrGXStatic.StText(mgrGXStatic.genmSStatic.CashflowMode, strMode)} { strReportTitle} - { objYear.FiscalYearString}"
		Dim datTable As New dsReports.dtCashFlowDataTable(blnQuarterly)
		Dim datRow As dsReports.dtCashFlowRow
		Dim C1Col As DataColumn
		Dim flx As agxXtraGridRptView
		Dim i As Integer

		'Create a column for each month so we can format the grid
		If blnQuarterly Then
			Dim strCaptions() As String = {utlMsg.GetString(utlMsgBase.Reports.optQ1),
				utlMsg.GetString(utlMsgBase.Reports.optQ2),
				utlMsg.GetString(utlMsgBase.Reports.optQ3),
				utlMsg.GetString(utlMsgBase.Reports.optQ4) _
				}

			For i = 1 To 4
				' Each quarter column is added and moved to Total's ordinal, pushing Total right,
				' so the final order is Q1, Q2, Q3, Q4, Total.
				C1Col = datTable.Columns.Add("Q" & i, GetType(Decimal))
				C1Col.SetOrdinal(datTable.TotalColumn.Ordinal)
				C1Col.Caption = strCaptions(i - 1)
				C1Col.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
				lstCols.Add(C1Col)
			Next
		Else
			For i = 1 To 12
				' Month columns are named M1 to M12 by calendar month with MonthShort captions, so
				' lstCols(0) is January and lstCols(i − 1) is month i. The reorder loop below
				' depends on that index.
				C1Col = datTable.Columns.Add("M" & i, GetType(Decimal))
				C1Col.SetOrdinal(datTable.TotalColumn.Ordinal)
				C1Col.Caption = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthShort, CStr(i))
				C1Col.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
				lstCols.Add(C1Col)
			Next

			' now reposition the columns based on the fiscal year start
			For i = 0 To 11
				' Example: with a fiscal year starting in April, i = 0 gives month 4, so
				' lstCols(3) ("M4") goes right after Description. i = 1 puts M5 next, and so on,
				' until i = 11 places M3 last before Total.
				lstCols(objYear.FiscalYearBegin.AddMonths(i).Month - 1).SetOrdinal(datTable.DescriptionColumn.Ordinal + i + 1)
			Next
		End If

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strGridTitle, datTable)
		With flx
			.agxBeginUpdate()

			If blnShowLastYear Then
				' The last-year column is shown explicitly when requested and hidden otherwise, so
				' its visibility never depends on the table's default.
				.Columns(datTable.LastYearColumn).Visible = True
			Else
				.agxSetHidden(datTable.LastYearColumn)
			End If

			For Each objRow In lst

				datRow = datTable.NewdtCashFlowRow

				datRow.Description = objRow.Description

				If blnQuarterly Then

					For i = 1 To 4
						' Quarters are computed from FiscalYearBegin, so Q1 is the first fiscal
						' quarter. Monthly values are fetched by calendar month i into column
						' M<i>, which stays correct after the columns are reordered.
						datRow.SetField(lstCols(i - 1), objRow.Quarter(i, objYear.FiscalYearBegin))
					Next

				Else

					For i = 1 To 12
						datRow.SetField(lstCols(i - 1), objRow.Month(i))
					Next

				End If

				datRow.Total = objRow.Total

				If blnShowLastYear Then
					Dim decLastTotal As Decimal = 0
					' In mode "A", last year's figure is the CashBalance stored under the row's
					' GetKey, or 0 when the key is missing. Other modes take it from the row's
					' LastYearTotal.
					If strMode = "A" Then
						If dicBalancesCashFlow.ContainsKey(objRow.GetKey) Then decLastTotal = dicBalancesCashFlow(objRow.GetKey).CashBalance
					Else
						decLastTotal = objRow.LastYearTotal(strMode = "A")
					End If
					datRow.LastYear = decLastTotal
				End If

				' Only mode "A" rows with class code D or S drill down, and they open the general
				' ledger for the account as at the fiscal year end.
				If strMode = "A" And (objRow.ClassCode = "D" Or objRow.ClassCode = "S") Then
					.agxSetDrillDown(datRow, datTable.DescriptionColumn, New clsDrillDownGeneralLedgerWithAsAtDate(objRow.AccountNumber, objYear.FiscalYearEnd))
				End If

				datTable.AdddtCashFlowRow(datRow)
			Next

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per section with five actual-year columns and an optional projected column,
	''' then appends a net row computed from sections "J" and "T". Captions come from the current
	''' fiscal year and up to four earlier ones.
	''' </summary>
	Friend Shared Function FillGrid5YearCashFlow(
	   lst As List(Of clsLinqCashFlow),
	   blnShowProjected As Boolean) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.RptCashFlow)
		Dim objYear1 As clsGXFiscalYears = mgrGXFiscalYears.GetCurrentFiscalYear
		Dim objYear2 As clsGXFiscalYears = objYear1
		' The array has six slots, 0 to 5. Slot 4 is the current year's actual, slot 5 is
		' projected (set only when shown), and slots 0 to 3 are earlier years filled by the loop
		' below.
		Dim strTitle(5) As String
		strTitle(4) = objYear1.DropDownString & vbNewLine & mgrGXStatic.StText(mgrGXStatic.genmSStatic.CashflowMode, "A")
		If blnShowProjected Then strTitle(5) = objYear1.DropDownString & vbNewLine & mgrGXStatic.StText(mgrGXStatic.genmSStatic.CashflowMode, "P")

		' The loop walks back from i = 3 to 0, asking for the year before objYear2 each time. Once
		' no earlier year exists, objYear2 stays Nothing, and the caption falls back to the
		' current year end's year minus (4 − i): i = 3 is one year back, i = 0 four years back.
		For i As Integer = 3 To 0 Step -1
			If Not objYear2 Is Nothing Then objYear2 = mgrGXFiscalYears.GetPreviousFiscalYear(objYear2)
			If objYear2 Is Nothing Then
				strTitle(i) = objYear1.FiscalYearEnd.AddYears(i - 4).Year.ToString & vbNewLine & mgrGXStatic.StText(mgrGXStatic.genmSStatic.CashflowMode, "A")
			Else
				strTitle(i) = objYear2.DropDownString & vbNewLine & mgrGXStatic.StText(mgrGXStatic.genmSStatic.CashflowMode, "A")
			End If
		Next

		Dim datTable As New dsReports.dt5YearCashFlowDataTable
		Dim datRow As dsReports.dt5YearCashFlowRow
		Dim flx As agxXtraGridRptView

		' The oldest caption, strTitle(0), goes to Year5, and the current year's, strTitle(4),
		' goes to Year1.
		datTable.Year5Column.Caption = strTitle(0)
		datTable.Year4Column.Caption = strTitle(1)
		datTable.Year3Column.Caption = strTitle(2)
		datTable.Year2Column.Caption = strTitle(3)
		datTable.Year1Column.Caption = strTitle(4)
		datTable.ProjectedColumn.Caption = strTitle(5)

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, String.Format("{0} - {1}", strReportTitle, objYear1.FiscalYearEnd.ToString("d")), datTable)
		'   object to rec vals
		Dim daObject As New clsLinqCashFlow
		With flx

			.agxBeginUpdate()

			'Values
			If blnShowProjected Then
				.Columns(datTable.ProjectedColumn).Visible = True
			Else
				.agxSetHidden(datTable.ProjectedColumn)
			End If

			'Section, Year5, Year4, Year3, Year2, Year1, Projected
			For Each objCashFlow In lst
				datRow = datTable.Newdt5YearCashFlowRow
				datRow.Section = objCashFlow.Section
				datRow.Year5 = objCashFlow.Year5
				datRow.Year4 = objCashFlow.Year4
				datRow.Year3 = objCashFlow.Year3
				datRow.Year2 = objCashFlow.Year2
				datRow.Year1 = objCashFlow.Year1
				If blnShowProjected Then datRow.Projected = objCashFlow.Projected


				' The "J" row's six values are copied into daObject, and each "T" row's values are
				' then subtracted. Example: J Year1 10000 and T Year1 4000 leave 6000. This
				' depends on the J row coming before the T rows in lst, because a J row later on
				' would overwrite what was already subtracted.
				If objCashFlow.mstrSection = "J" Then
					daObject.Year5 = objCashFlow.Year5
					daObject.Year4 = objCashFlow.Year4
					daObject.Year3 = objCashFlow.Year3
					daObject.Year2 = objCashFlow.Year2
					daObject.Year1 = objCashFlow.Year1
					daObject.Projected = objCashFlow.Projected
				End If

				If objCashFlow.mstrSection = "T" Then
					'Subtract cost of sales
					daObject.Year5 -= objCashFlow.Year5
					daObject.Year4 -= objCashFlow.Year4
					daObject.Year3 -= objCashFlow.Year3
					daObject.Year2 -= objCashFlow.Year2
					daObject.Year1 -= objCashFlow.Year1
					daObject.Projected -= objCashFlow.Projected
				End If

				datTable.Adddt5YearCashFlowRow(datRow)
			Next

			'Add the net change
			datRow = datTable.Newdt5YearCashFlowRow

			' The net row is added after all section rows, labelled with the cash-flow caption.
			' Its Projected cell is filled only when projections are shown.
			datRow.Section = utlMsg.GetString(utlMsgBase.Reports.RptCashFlow)
			datRow.Year5 = daObject.Year5
			datRow.Year4 = daObject.Year4
			datRow.Year3 = daObject.Year3
			datRow.Year2 = daObject.Year2
			datRow.Year1 = daObject.Year1
			If blnShowProjected Then datRow.Projected = daObject.Projected

			datTable.Adddt5YearCashFlowRow(datRow)

			'If you have the sort on then there are collisions with other things
			'such as group summaries
			'If you have a group by area sort is off 
			'You could have sort on and selected lines you don't want in a group
			'and they won't be selected in the summary even if you check the box.
			'I think that's why sort is turned off
			CType(.OptionsCustomization, DevExpress.XtraGrid.Views.Grid.GridOptionsCustomization).AllowSort = False

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per pay cheque, sorted by employee name and then cheque date, with sums on
	''' gross earnings and every EI, PPIP, CPP, CPP2, QPP, QPP2 and ITX column. One column is
	''' highlighted, chosen by index.
	''' </summary>
	Friend Shared Function FillGridPayrollTax(
	   lstPayrollTax As List(Of clsLinqPayrollTax),
	   intHighlightColumn As Integer,
	   strTitle As String) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim datTable As New dsReports.dtPayrollTaxDataTable
		Dim datRow As dsReports.dtPayrollTaxRow
		Dim flx As agxXtraGridRptView

		'populate grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strTitle, datTable)
		With flx
			.agxBeginUpdate()

			.agxSetHidden(datTable.EmployeeIDColumn)

			For Each objPayrollTax In lstPayrollTax
				datRow = datTable.NewdtPayrollTaxRow

				datRow.EmployeeName = objPayrollTax.EmployeeName
				datRow.ChequeNumber = objPayrollTax.ChequeNumber
				datRow.ChequeDate = objPayrollTax.ChequeDate
				datRow.GrossEarnings = objPayrollTax.GrossEarnings
				datRow.EIEmployee = objPayrollTax.EIEmployee
				datRow.EIEmployer = objPayrollTax.EIEmployer
				datRow.PPIPEmployee = objPayrollTax.PPIPEmployee
				datRow.PPIPEmployer = objPayrollTax.PPIPEmployer
				datRow.CPPEmployee = objPayrollTax.CPPEmployee
				datRow.CPP2Employee = objPayrollTax.CPP2Employee
				datRow.CPPEmployer = objPayrollTax.CPPEmployer
				datRow.CPP2Employer = objPayrollTax.CPP2Employer
				datRow.QPPEmployee = objPayrollTax.QPPEmployee
				datRow.QPP2Employee = objPayrollTax.QPP2Employee
				datRow.QPPEmployer = objPayrollTax.QPPEmployer
				datRow.QPP2Employer = objPayrollTax.QPP2Employer
				datRow.ITXNonQuebec = objPayrollTax.ITXNonQuebec
				datRow.ITXQuebec = objPayrollTax.ITXQuebec
				' The cheque-number cell drills down to the pay cheque by TransactionID rather
				' than by cheque number.
				.agxSetDrillDown(datRow, datTable.ChequeNumberColumn, New clsDrillDownPayCheque(objPayrollTax.TransactionID))

				datTable.AdddtPayrollTaxRow(datRow)
			Next

			.agxSort(, datTable.EmployeeNameColumn, datTable.ChequeDateColumn)

			.agxSummary(datTable.GrossEarningsColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.EIEmployeeColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.EIEmployerColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.PPIPEmployeeColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.PPIPEmployerColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.CPPEmployeeColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.CPP2EmployeeColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.CPPEmployerColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.CPP2EmployerColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.QPPEmployeeColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.QPP2EmployeeColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.QPPEmployerColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.QPP2EmployerColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxSummary(datTable.ITXNonQuebecColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.ITXQuebecColumn, DevExpress.Data.SummaryItemType.Sum)

			' intHighlightColumn indexes the view's Columns collection, not the table's, and must
			' be within its range. The field name found there is what agxHighlightColumn receives.
			.agxHighlightColumn(.Columns(intHighlightColumn).FieldName)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per ROE cheque, sorted by ROE period and then cheque number, with a sum on a
	''' single value column that holds hours or earnings depending on blnHours.
	''' </summary>
	Friend Shared Function FillGridPayrollROE(
	   lstPayrollROE As List(Of clsLinqPayrollROE),
	   blnHours As Boolean,
	   strTitle As String) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim datTable As New dsReports.dtPayrollROEDataTable
		Dim datRow As dsReports.dtPayrollROERow
		Dim flx As agxXtraGridRptView


		' Caption and display style for the shared hours-or-earnings column are set on the table
		' before the view is created, matching which value the loop stores in it.
		If blnHours Then
			datTable.ROEHoursOrEarningsColumn.Caption = utlMsg.GetString(utlMsgBase.Reports.RptHours)
			datTable.ROEHoursOrEarningsColumn.SetStyle(agxXtraGridRptView.enmStyle.iQuantity)
		Else
			datTable.ROEHoursOrEarningsColumn.Caption = utlMsg.GetString(utlMsgBase.Reports.Earnings)
			datTable.ROEHoursOrEarningsColumn.SetStyle(agxXtraGridRptView.enmStyle.iCurrency)
		End If

		'populate grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strTitle, datTable)

		With flx
			.agxBeginUpdate()

			.agxSetHidden(datTable.PayChequeIDColumn)

			For Each objROE In lstPayrollROE
				datRow = datTable.NewdtPayrollROERow

				datRow.ROEPeriod = objROE.ROEPeriod
				datRow.ROEPeriodStartDate = objROE.ROEPeriodStartDate
				datRow.ROEPeriodEndDate = objROE.ROEPeriodEndDate
				datRow.ChequeNumber = objROE.ChequeNumber
				If blnHours Then
					datRow.ROEHoursOrEarnings = objROE.ROEHours
				Else
					datRow.ROEHoursOrEarnings = objROE.ROEEarnings
				End If
				.agxSetDrillDown(datRow, datTable.ChequeNumberColumn, New clsDrillDownPayCheque(objROE.TransactionID))

				datTable.AdddtPayrollROERow(datRow)

			Next

			.agxSort(, datTable.ROEPeriodColumn, datTable.ChequeNumberColumn)

			.agxSummary(datTable.ROEHoursOrEarningsColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds inventory movement rows like the advanced inventory grid, but with account number and
	''' name in separate columns and no running column. Rows are grouped on transaction type text,
	''' sorted by audit number, and summed on quantity and amount.
	''' </summary>
	Friend Shared Function FillGridCAISDrillDownInv(lstInv As List(Of clsLinqAdvancedInventory)) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strTitle As String = utlMsg.GetString(utlMsgBase.rptInventoryDetailReport.Title)
		Dim datTable As New dsReports.dtCAISDrillDownInvDataTable
		Dim datRow As dsReports.dtCAISDrillDownInvRow
		Dim flx As agxXtraGridRptView
		Dim objAccount As clsGXAccounts
		Dim objTranType As clsGXInventoryTransactionType

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strTitle, datTable)

		With flx
			.agxBeginUpdate()

			.agxSetHidden(datTable.GradeColumn)
			.agxSetHidden(datTable.TransTypeTextColumn)
			.agxSetHidden(datTable.TransTypeAbbrevColumn)
			.agxSetHidden(datTable.AgriStabilityCommodityIDColumn)
			.agxSetHidden(datTable.TransTypeColumn)

			' allow grouping on
			.agxSetGroupable(datTable.TransTypeTextColumn,
							 datTable.GradeColumn,
							 datTable.TransTypeTextColumn)

			For Each objADInv As clsLinqAdvancedInventory In lstInv
				datRow = datTable.NewdtCAISDrillDownInvRow

				objAccount = mgrGXAccounts.GetAccount(objADInv.AccountID)

				datRow.AccountNumberString = objAccount.AccountNumberString
				datRow.AccountName = objAccount.Description
				datRow.Grade = objADInv.GradeText

				'get the trans type
				objTranType = mgrGXStatic.StInventoryTransactionType(objADInv.InventoryTransactionType)
				If objTranType Is Nothing Then
					datRow.TransTypeText = String.Empty
					datRow.TransTypeAbbrev = String.Empty
				Else
					datRow.TransTypeText = objTranType.Text
					datRow.TransTypeAbbrev = objTranType.Abbreviation
				End If

				If objADInv.AuditNumber.HasValue Then datRow.AuditNumber = objADInv.AuditNumber.Value
				If objADInv.TransactionDate.HasValue Then datRow.TransDate = objADInv.TransactionDate.Value
				datRow.Description = objADInv.Description

				'this report uses chgqty too
				datRow.Quantity = objADInv.ChgQty
				' Quantity comes from ChgQty and Amount from ChgBal, the same per-movement change
				' values the other inventory grids use.
				datRow.Amount = objADInv.ChgBal
				datRow.AgriStabilityCommodityID = objADInv.AgriStabilityCommodityID
				datRow.TransType = objADInv.InventoryTransactionType

				If objADInv.AuditNumber.HasValue Then
					.agxSetDrillDown(datRow, datTable.AuditNumberColumn, New clsDrillDownTransaction(objADInv.AuditNumber.Value))
				End If

				datTable.AdddtCAISDrillDownInvRow(datRow)
			Next

			.agxSort(, datTable.AuditNumberColumn)
			.agxGroupOn(datTable.TransTypeTextColumn)
			.agxSummary(datTable.QuantityColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.AmountColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one row per pair of transaction detail and factor, with Amount being the detail's
	''' signed amount times the factor. Rows are sorted by audit number, Amount is summed, and each
	''' row drills down to its transaction.
	''' </summary>
	Friend Shared Function FillGridCAISDrillDownRecPay(lst As List(Of Tuple(Of clsGXTransactionDetails, Decimal)), strTitle As String) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim datTable As New dsReports.dtCAISDrillDownTransDataTable
		Dim datRow As dsReports.dtCAISDrillDownTransRow
		Dim flx As agxXtraGridRptView

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strTitle, datTable)

		With flx
			.agxBeginUpdate()

			For Each objAsstLibAmt In lst

				' Inside this With on Item1, a leading dot refers to the transaction detail, which
				' is why the drill-down call below names flx explicitly.
				With objAsstLibAmt.Item1

					Dim objTrans As clsGXTransactions = .GetTransaction
					Dim objAcct As clsGXAccounts = .GetAccount

					datRow = datTable.NewdtCAISDrillDownTransRow
					datRow.AccountNo = objAcct.AccountNumberString
					datRow.AccountName = objAcct.Description
					datRow.DetailLineType = mgrGXStatic.StTransactionDetailType(
				  .TransactionDetailType).Abbrev
					datRow.AuditNumber = objTrans.AuditNumber
					datRow.TransactionDate = objTrans.TransactionDate
					datRow.Description = .Description
					datRow.Quantity = .QuantitySigned
					' Example: AmountSigned −1000 with Item2 0.25 gives −250. Quantity is not
					' scaled by the factor.
					datRow.Amount = .AmountSigned * objAsstLibAmt.Item2

					flx.agxSetDrillDown(datRow, datTable.AuditNumberColumn, New clsDrillDownTransaction(objTrans.AuditNumber))

					datTable.AdddtCAISDrillDownTransRow(datRow)

				End With
			Next

			.agxSort(, datTable.AuditNumberColumn)
			.agxSummary(datTable.AmountColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Uses the same table and layout as the receivable and payable drill-down, but each row is a
	''' plain detail line with its unscaled signed amount.
	''' </summary>
	Friend Shared Function FillGridCAISDrillDownPerish(lst As List(Of clsGXTransactionDetails), strTitle As String) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim datTable As New dsReports.dtCAISDrillDownTransDataTable
		Dim datRow As dsReports.dtCAISDrillDownTransRow
		Dim flx As agxXtraGridRptView

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strTitle, datTable)

		With flx
			.agxBeginUpdate()

			For Each objTranDetail In lst

				With objTranDetail

					Dim objTrans As clsGXTransactions = .GetTransaction
					Dim objAcct As clsGXAccounts = .GetAccount

					datRow = datTable.NewdtCAISDrillDownTransRow
					datRow.AccountNo = objAcct.AccountNumberString
					datRow.AccountName = objAcct.Description
					datRow.DetailLineType = mgrGXStatic.StTransactionDetailType(
				  .TransactionDetailType).Abbrev
					datRow.AuditNumber = objTrans.AuditNumber
					datRow.TransactionDate = objTrans.TransactionDate
					datRow.Description = .Description
					datRow.Quantity = .QuantitySigned
					datRow.Amount = .AmountSigned

					flx.agxSetDrillDown(datRow, datTable.AuditNumberColumn, New clsDrillDownTransaction(objTrans.AuditNumber))

					datTable.AdddtCAISDrillDownTransRow(datRow)

				End With
			Next

			.agxSort(, datTable.AuditNumberColumn)
			.agxSummary(datTable.AmountColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds one column per fiscal period and one row per budget line with ShowInBudget set, with
	''' indented descriptions and no sort or summary. Period values and the total are both read from
	''' objBudget.Budget after the shared clsLinqBudgetLine.DateRange has been set to the matching
	''' range.
	''' </summary>
	Friend Shared Function FillGridBudget(lst As List(Of clsLinqBudgetLine), objFY As clsGXFiscalYears) As frmReportGrid2

		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.rptBudget.Title)
		Dim strGridTitle As String = $"{ strReportTitle} - { objFY.FiscalYearString}"
		Dim datTable As New dsReports.dtBudgetDataTable
		Dim datRow As dsReports.dtBudgetRow
		Dim C1Col As DataColumn
		Dim dicCols As New Dictionary(Of Integer, DataColumn)

		' create a column for each pay period in the selected fiscal year
		For Each objRange In clsLinqBudgetLine.FiscalYear.GetPeriodList
			' Columns come from clsLinqBudgetLine.FiscalYear's periods, keyed by RangeID and
			' inserted before Total in order. The row loop uses objFY.GetPeriodList and
			' dicCols(RangeID), which throws KeyNotFoundException for any RangeID not added here,
			' so both lists must hold the same IDs.
			C1Col = datTable.Columns.Add("P" & objRange.RangeID, GetType(Decimal))
			C1Col.SetOrdinal(datTable.TotalColumn.Ordinal)
			' The caption is the month of the period's start date, so two periods starting in the
			' same month would share a caption.
			C1Col.Caption = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthShort, CStr(objRange.StartDate.Month))
			C1Col.SetStyle(agxXtraGridRptView.enmStyle.iCurrencyBlankZero)
			dicCols.Add(objRange.RangeID, C1Col)
		Next

		Dim frmGrid As New frmReportGrid2
		'initialize grid
		Dim flx As New agxXtraGridRptView(frmGrid.flxReportControl, strGridTitle, datTable)

		With flx
			.agxBeginUpdate()

			For Each objBudget As clsLinqBudgetLine In lst

				If objBudget.ShowInBudget Then
					datRow = datTable.NewdtBudgetRow

					' Class code "H" is not indented, "D" and "P" get six spaces and "S" twelve.
					' Any other code leaves Description unset.
					Select Case objBudget.ClassCode
						Case "H"
							datRow.Description = objBudget.Description
						Case "D", "P"
							datRow.Description = "      " & objBudget.Description
						Case "S"
							datRow.Description = "            " & objBudget.Description
					End Select

					' add the values
					For Each objRange In objFY.GetPeriodList
						' Order matters: DateRange is set to the period's range first and Budget
						' is read after it, so each cell gets that period's figure.
						clsLinqBudgetLine.DateRange = objFY.GetRangeForPeriod(objRange.RangeID)
						datRow.SetField(dicCols(objRange.RangeID), objBudget.Budget)
					Next
					' DateRange is set back to the whole fiscal year before Total reads Budget, so
					' Total uses the year range. This shared setting stays in place after the
					' method returns.
					clsLinqBudgetLine.DateRange = objFY.GetRangeForYear

					'total
					datRow.Total = objBudget.Budget

					' set up the notes
					datRow.Notes = objBudget.Notes

					datTable.AdddtBudgetRow(datRow)
				End If

			Next

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

	''' <summary>
	''' Builds GST audit rows from transaction detail lines, grouped by audit number, with debit and
	''' credit sums. Each audit-number cell drills down to its transaction.
	''' </summary>
	Friend Shared Function FillGridGSTAudit(lst As List(Of clsLinqTransaction)) As frmReportGrid2

		Dim frmGrid As New frmReportGrid2
		Dim strReportTitle As String = utlMsg.GetString(utlMsgBase.Reports.ReportGstAudit)
		Dim datTable As New dsReports.dtGSTAuditDataTable
		Dim datRow As dsReports.dtGSTAuditRow
		Dim flx As agxXtraGridRptView

		'initialize grid
		flx = New agxXtraGridRptView(frmGrid.flxReportControl, strReportTitle, datTable)
		With flx
			.agxBeginUpdate()

			' allow grouping on
			.agxSetGroupable(datTable.AuditNoColumn)
			.agxSetGroupable(datTable.ReferenceColumn)
			.agxSetGroupable(datTable.AccountNoColumn)

			' add groups
			.agxSetGroupable(datTable.TransactionDateColumn,
							 datTable.TransactionDateColumn,
							 datTable.AuditNoColumn)
			.agxSetGroupable(datTable.DescriptionColumn,
							 datTable.DescriptionColumn,
							 datTable.AuditNoColumn)

			For Each objTransaction In lst
				datRow = datTable.NewdtGSTAuditRow

				datRow.AuditNo = objTransaction.AuditNumber
				datRow.Reference = objTransaction.Reference
				datRow.Description = objTransaction.Description
				datRow.TransactionDate = objTransaction.TransactionDate

				' Detail Information
				datRow.AccountNo = mgrGXAccounts.GetFormattedAccountNumber(objTransaction.AccountNumber)
				datRow.AccountName = objTransaction.AccountName
				datRow.Memo = objTransaction.DetailDescription
				.agxSetDrillDown(datRow, datTable.AuditNoColumn, New clsDrillDownTransaction(objTransaction.AuditNumber))
				' As in the transaction journal, "D" fills Debit and any other Column value fills
				' Credit, leaving the other cell unset.
				If objTransaction.Column = "D" Then
					datRow.Debit = objTransaction.Amount
				Else
					datRow.Credit = objTransaction.Amount
				End If

				datTable.AdddtGSTAuditRow(datRow)
			Next

			' set up group summaries
			.agxGroupOn(datTable.AuditNoColumn)
			.agxSummary(datTable.DebitColumn, DevExpress.Data.SummaryItemType.Sum)
			.agxSummary(datTable.CreditColumn, DevExpress.Data.SummaryItemType.Sum)

			.agxEndUpdate()

		End With

		frmGrid.InitializeForm(strReportTitle, flx)

		Return frmGrid

	End Function

End Class
