' Turns category-grouped account rows into a five-year income and expense statement with one
' amount column per fiscal year. Callers set the fiscal year, date range, flags, depreciation and
' the two five-element adjustment arrays through write-only properties before the report runs.
' ReportStart clamps the dates, binds fields and zeroes ten running sums. Detail_Format adds each
' row into the income sums (category 4) or the expense sums, GroupFooter4 shows the sums for the
' category just printed, and ReportFooter derives the net lines from those sums plus depreciation
' and inventory adjustments. Column 1 is the oldest year and column 5 is FiscalYear.
Option Explicit On
Option Strict On

Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.Reports

Partial Friend Class rptIncomeExpense5Year
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport


    Public WriteOnly Property AccountingMethod() As String
        Set(value As String)
            mstrAccountingMethod = value
        End Set
    End Property

    Public WriteOnly Property IsCashAccounting() As Boolean
        Set(value As Boolean)
            mblnIsCashAccounting = value
        End Set
    End Property

    Public WriteOnly Property IsDetail() As Boolean
        Set(value As Boolean)
            mblnIsDetail = value
        End Set
    End Property

    Public WriteOnly Property DateString() As String
        Set(value As String)
            mstrDateString = value
        End Set
    End Property

    Public WriteOnly Property EnterpriseNames() As String
        Set(value As String)
            If value = String.Empty Then
                mstrEnterpriseNames = String.Empty
            Else
                ' A non-empty value gets the enterprise caption put in front of it. An empty value
                ' stays empty, so the header line is blank rather than showing a bare caption.
                mstrEnterpriseNames = utlMsg.GetString(utlMsgBase.Reports.RptEnterprise, "", "", "") & value
            End If
        End Set
    End Property

    Public WriteOnly Property FiscalYear() As Integer
        Set(value As Integer)
            mintFiscalYear = value
        End Set
    End Property

    Public WriteOnly Property DepreciationExpense() As Decimal
        Set(value As Decimal)
            mdecDepExp = value
        End Set
    End Property

    ''' <summary>
    ''' Index 0 belongs to FiscalYear (column 5) and index 4 to the oldest year (column 1).
    ''' ReportFooter reads indexes 0 through 4, so an array shorter than five elements fails there.
    ''' </summary>
    Public WriteOnly Property OptInvAdj() As Decimal()
        Set(value As Decimal())
            mdecOptInvAdj = value
        End Set
    End Property

    Public WriteOnly Property MandInvAdj() As Decimal()
        Set(value As Decimal())
            mdecMandInvAdj = value
        End Set
    End Property

    Public WriteOnly Property MinDate() As Date
        Set(value As Date)
            mdtmMinDate = value
        End Set
    End Property

    Public WriteOnly Property MaxDate() As Date
        Set(value As Date)
            mdtmMaxDate = value
        End Set
    End Property

    Public WriteOnly Property WarningMessage() As String
		Set(value As String)
			' Written straight to the label with no backing field, so it can be set at any time
			' before the page is rendered.
			lblWarningMsg1.Value = value
		End Set
	End Property

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		' The header years count back from FiscalYear. For FiscalYear N, columns 1 to 5 read N-4,
		' N-3, N-2, N-1, N.
		lblCol5.Value = mintFiscalYear
		lblCol4.Value = mintFiscalYear - 1
		lblCol3.Value = mintFiscalYear - 2
		lblCol2.Value = mintFiscalYear - 3
		lblCol1.Value = mintFiscalYear - 4
	End Sub

	Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader2.Format
        ' The category comes from the hidden field that SetDataFields binds on this group header.
        ' 4 is income and every other value is titled as expense.
        If CInt(mtxtAccountCategory.Value) = 4 Then
            lblGroupTitle.Text = utlMsg.GetString(utlMsgBase.Reports.RptIncomeUpper2, "", "", "")
		Else
            lblGroupTitle.Text = utlMsg.GetString(utlMsgBase.Reports.RptExpenseUpper1, "", "", "")
		End If
	End Sub

	Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim strClassCode As String = CStr(mtxtClassCode.Value)
        ' Rows with class code "S" get a four-space indent in their description.
        If strClassCode = "S" Then
			txtDescription.Text = "    " & CStr(txtDescription.Value)
        End If
        ' For "P" rows in detail mode, the values are zeroed before formatting and before the sums
        ' below. These rows therefore add nothing to the totals. The third format section "#"
        ' renders zero as empty text, so the amounts print blank.
        If strClassCode = "P" And mblnIsDetail Then
            txtCol1.Value = 0
            txtCol2.Value = 0
            txtCol3.Value = 0
            txtCol4.Value = 0
            txtCol5.Value = 0
            txtCol1.Text = Format(txtCol1.Value, "##,###,###.00;(##,###,###.00);#")
            txtCol2.Text = Format(txtCol2.Value, "##,###,###.00;(##,###,###.00);#")
            txtCol3.Text = Format(txtCol3.Value, "##,###,###.00;(##,###,###.00);#")
            txtCol4.Text = Format(txtCol4.Value, "##,###,###.00;(##,###,###.00);#")
            txtCol5.Text = Format(txtCol5.Value, "##,###,###.00;(##,###,###.00);#")
        Else
            ' Negatives print in parentheses and zero prints as 0.00. For example, -1234.5 becomes
            ' (1,234.50).
            txtCol1.Text = Format(txtCol1.Value, "##,###,##0.00;(##,###,##0.00)")
            txtCol2.Text = Format(txtCol2.Value, "##,###,##0.00;(##,###,##0.00)")
            txtCol3.Text = Format(txtCol3.Value, "##,###,##0.00;(##,###,##0.00)")
            txtCol4.Text = Format(txtCol4.Value, "##,###,##0.00;(##,###,##0.00)")
            txtCol5.Text = Format(txtCol5.Value, "##,###,##0.00;(##,###,##0.00)")
        End If

        ' The sums are never reset between groups, so each total includes every earlier row of the
        ' same kind in the run.
        If CInt(mtxtAccountCategory.Value) = 4 Then
            mdecSubIncome1 = mdecSubIncome1 + CDec(txtCol1.Value)
            mdecSubIncome2 = mdecSubIncome2 + CDec(txtCol2.Value)
            mdecSubIncome3 = mdecSubIncome3 + CDec(txtCol3.Value)
            mdecSubIncome4 = mdecSubIncome4 + CDec(txtCol4.Value)
            mdecSubIncome5 = mdecSubIncome5 + CDec(txtCol5.Value)
        Else
            mdecSubExpense1 = mdecSubExpense1 + CDec(txtCol1.Value)
            mdecSubExpense2 = mdecSubExpense2 + CDec(txtCol2.Value)
            mdecSubExpense3 = mdecSubExpense3 + CDec(txtCol3.Value)
            mdecSubExpense4 = mdecSubExpense4 + CDec(txtCol4.Value)
            mdecSubExpense5 = mdecSubExpense5 + CDec(txtCol5.Value)
        End If
        ' Saved so the group footer decides between income and expense from the last detail row,
        ' not from whatever the bound field holds when the footer formats.
        mintLastCategory = CInt(mtxtAccountCategory.Value)
	End Sub

	Private Sub GroupFooter4_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter4.Format
        ' Each footer shows one set of five sums: income when the group was category 4, otherwise
        ' expense.
        If mintLastCategory = 4 Then
            lblGroupFooterStr.Text = utlMsg.GetString(utlMsgBase.Reports.RptTotalIncome2, "", "", "")
            txtTotal1.Value = mdecSubIncome1
            txtTotal2.Value = mdecSubIncome2
            txtTotal3.Value = mdecSubIncome3
            txtTotal4.Value = mdecSubIncome4
            txtTotal5.Value = mdecSubIncome5
		Else
            lblGroupFooterStr.Text = utlMsg.GetString(utlMsgBase.Reports.RptTotalExpense, "", "", "")
            txtTotal1.Value = mdecSubExpense1
            txtTotal2.Value = mdecSubExpense2
            txtTotal3.Value = mdecSubExpense3
            txtTotal4.Value = mdecSubExpense4
            txtTotal5.Value = mdecSubExpense5
		End If
        ' Refreshed from the bound field so the next footer starts from the current category even
        ' if no detail row updates it first.
        mintLastCategory = CInt(mtxtAccountCategory.Value)
    End Sub

	Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
		txtTotalIncome1.Value = mdecSubIncome1
		txtTotalIncome2.Value = mdecSubIncome2
		txtTotalIncome3.Value = mdecSubIncome3
		txtTotalIncome4.Value = mdecSubIncome4
		txtTotalIncome5.Value = mdecSubIncome5
		txtTotalExpense1.Value = mdecSubExpense1
		txtTotalExpense2.Value = mdecSubExpense2
		txtTotalExpense3.Value = mdecSubExpense3
		txtTotalExpense4.Value = mdecSubExpense4
		txtTotalExpense5.Value = mdecSubExpense5
		' Net before adjustments is computed per column. Income 500 and expense 300 give 200.
		txtNetBeforeAdj1.Value = mdecSubIncome1 - mdecSubExpense1
		txtNetBeforeAdj2.Value = mdecSubIncome2 - mdecSubExpense2
		txtNetBeforeAdj3.Value = mdecSubIncome3 - mdecSubExpense3
		txtNetBeforeAdj4.Value = mdecSubIncome4 - mdecSubExpense4
		txtNetBeforeAdj5.Value = mdecSubIncome5 - mdecSubExpense5

		'Need to determine the wording of Depreciation Expense and the values hidden
		If mdecDepExp <> 0 Then
            lblDepExpStr.Text = utlMsg.GetString(utlMsgBase.Reports.RptDepExpNot10_1, "", "", "")
		Else
            lblDepExpStr.Text = ""
		End If

        ' Depreciation applies only to column 5, the current fiscal year.
        txtDepExp5.Value = mdecDepExp

        'hide the depreciation expense if it is not there for cash accounting
        If mblnIsCashAccounting And mdecDepExp <> 0 Then
            lblNetAfterDepStr.Text = utlMsg.GetString(utlMsgBase.Reports.RptNetIncDep2, "", "", "")
            ' Income 500, expense 300 and depreciation 50 give 150. The row shows only for cash
            ' accounting with non-zero depreciation.
            txtNetAfterDep5.Value = (mdecSubIncome5 - mdecSubExpense5) - mdecDepExp
            txtNetAfterDep5.Visible = True
        Else
            lblNetAfterDepStr.Text = ""
            txtNetAfterDep5.Value = 0D
            txtNetAfterDep5.Visible = False
        End If


        ' The caption appears only for cash accounting and only when at least one of the five
        ' years has an adjustment. The amounts are still assigned below in either case.
        If mblnIsCashAccounting And (mdecOptInvAdj(0) <> 0 Or mdecOptInvAdj(1) <> 0 Or mdecOptInvAdj(2) <> 0 Or mdecOptInvAdj(3) <> 0 Or mdecOptInvAdj(4) <> 0) Then
            lblOptInvAdjStr.Text = utlMsg.GetString(utlMsgBase.Reports.RptInvAdjCurrent, "", "", "")
        Else
            lblOptInvAdjStr.Text = ""
        End If

        If mblnIsCashAccounting And (mdecMandInvAdj(0) <> 0 Or mdecMandInvAdj(1) <> 0 Or mdecMandInvAdj(2) <> 0 Or mdecMandInvAdj(3) <> 0 Or mdecMandInvAdj(4) <> 0) Then
            lblMandInvAdjStr.Text = utlMsg.GetString(utlMsgBase.Reports.RptMandAdjCurrent, "", "", "")
        Else
            lblMandInvAdjStr.Text = ""
        End If

		' The arrays run newest-first while the columns run oldest-first, so index 4 fills column
		' 1 and index 0 fills column 5.
		txtOptInvAdj1.Value = mdecOptInvAdj(4)
		txtOptInvAdj2.Value = mdecOptInvAdj(3)
		txtOptInvAdj3.Value = mdecOptInvAdj(2)
		txtOptInvAdj4.Value = mdecOptInvAdj(1)
		txtOptInvAdj5.Value = mdecOptInvAdj(0)
		txtMandInvAdj1.Value = mdecMandInvAdj(4)
		txtMandInvAdj2.Value = mdecMandInvAdj(3)
		txtMandInvAdj3.Value = mdecMandInvAdj(2)
		txtMandInvAdj4.Value = mdecMandInvAdj(1)
		txtMandInvAdj5.Value = mdecMandInvAdj(0)

		' Both adjustments are added in every column, whatever the accounting method.
		txtNet1.Value = (mdecSubIncome1 - mdecSubExpense1) + mdecOptInvAdj(4) + mdecMandInvAdj(4)
		txtNet2.Value = (mdecSubIncome2 - mdecSubExpense2) + mdecOptInvAdj(3) + mdecMandInvAdj(3)
		txtNet3.Value = (mdecSubIncome3 - mdecSubExpense3) + mdecOptInvAdj(2) + mdecMandInvAdj(2)
		txtNet4.Value = (mdecSubIncome4 - mdecSubExpense4) + mdecOptInvAdj(1) + mdecMandInvAdj(1)
		' Column 5 also subtracts depreciation, whether or not cash accounting is on. Income 500,
		' expense 300, depreciation 50, optional 10 and mandatory -5 give 155.
		txtNet5.Value = (mdecSubIncome5 - mdecSubExpense5) - mdecDepExp + mdecOptInvAdj(0) + mdecMandInvAdj(0)

		' Zero amounts are hidden so unused adjustment rows print blank, and shown again when a
		' rerun has them.
		If CDec(txtDepExp5.Value) = 0 Then
			txtDepExp5.Visible = False
		Else
			txtDepExp5.Visible = True
		End If
		If CDec(txtOptInvAdj1.Value) = 0 Then
			txtOptInvAdj1.Visible = False
		Else
			txtOptInvAdj1.Visible = True
		End If
		If CDec(txtOptInvAdj2.Value) = 0 Then
			txtOptInvAdj2.Visible = False
		Else
			txtOptInvAdj2.Visible = True
		End If
		If CDec(txtOptInvAdj3.Value) = 0 Then
			txtOptInvAdj3.Visible = False
		Else
			txtOptInvAdj3.Visible = True
		End If
		If CDec(txtOptInvAdj4.Value) = 0 Then
			txtOptInvAdj4.Visible = False
		Else
			txtOptInvAdj4.Visible = True
		End If
		If CDec(txtOptInvAdj5.Value) = 0 Then
			txtOptInvAdj5.Visible = False
		Else
			txtOptInvAdj5.Visible = True
		End If
		If CDec(txtMandInvAdj1.Value) = 0 Then
			txtMandInvAdj1.Visible = False
		Else
			txtMandInvAdj1.Visible = True
		End If
		If CDec(txtMandInvAdj2.Value) = 0 Then
			txtMandInvAdj2.Visible = False
		Else
			txtMandInvAdj2.Visible = True
		End If
		If CDec(txtMandInvAdj3.Value) = 0 Then
			txtMandInvAdj3.Visible = False
		Else
			txtMandInvAdj3.Visible = True
		End If
		If CDec(txtMandInvAdj4.Value) = 0 Then
			txtMandInvAdj4.Visible = False
		Else
			txtMandInvAdj4.Visible = True
		End If
		If CDec(txtMandInvAdj5.Value) = 0 Then
			txtMandInvAdj5.Visible = False
		Else
			txtMandInvAdj5.Visible = True
		End If
	End Sub

	Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Null when the hidden account-number field has no integer value. Such rows get no
        ' drill-down link.
        Dim intAcctNo As Integer? = mtxtAccountNo.AsInteger()

        ' The link needs both an account number and drill-downs switched on. `And` evaluates both
        ' sides before testing.
        If intAcctNo.HasValue And utlReport.ShowDrillDowns Then
            If mblnIsCashAccounting = True Then
                ' The link text is a code, the account number, then the clamped min and max dates,
                ' separated by semicolons. Cash accounting uses code 4 and accrual uses 3. The
                ' dates use the default ToString, so their text follows the current culture.
                txtDescription.HyperLink = CStr(4) & ";" & intAcctNo.Value & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                txtCol5.HyperLink = CStr(4) & ";" & intAcctNo.Value & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
            Else
                txtDescription.HyperLink = CStr(3) & ";" & intAcctNo.Value & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                txtCol5.HyperLink = CStr(3) & ";" & intAcctNo.Value & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
            End If
        Else
            ' Cleared explicitly because the same controls are reused for every detail row, and an
            ' earlier link would otherwise remain.
            txtDescription.HyperLink = String.Empty
            txtCol5.HyperLink = String.Empty
        End If
	End Sub

	Private Sub IncomeExpense5YearReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.ReportStart
      ' The hidden fields have to exist before any Format event reads mtxtAccountCategory or
      ' mtxtClassCode.
      SetGuiStrings()
		SetDataFields()

        'Check if minDate is before first fiscal year
        If mdtmMinDate < mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin Then
            ' Drill-down links built in Detail_BeforePrint use these clamped dates, not the values
            ' the caller passed in.
            mdtmMinDate = mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin
        End If

        'Check if maxDate is after last fiscal year
        If mdtmMaxDate > mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd Then
            mdtmMaxDate = mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd
        End If

		' Zeroing here makes a second Run start its totals fresh rather than adding to the
		' previous run's sums.
		mdecSubIncome1 = 0
		mdecSubIncome2 = 0
		mdecSubIncome3 = 0
		mdecSubIncome4 = 0
		mdecSubIncome5 = 0
		mdecSubExpense1 = 0
		mdecSubExpense2 = 0
		mdecSubExpense3 = 0
		mdecSubExpense4 = 0
        mdecSubExpense5 = 0
    End Sub

    Private Sub SetDataFields()
        ' The account number and class code are hidden fields in the detail section, and the
        ' category lives in the group header so it can drive the group break.
        mtxtAccountNo = utlReport.CreateHiddenField(Me.Detail, clsLinqIncExp5Year.enmCols.AccountNumber, "")
        mtxtAccountCategory = utlReport.CreateHiddenField(Me.GroupHeader2, clsLinqIncExp5Year.enmCols.Category, "")
        mtxtClassCode = utlReport.CreateHiddenField(Me.Detail, clsLinqIncExp5Year.enmCols.ClassCode, "")
        utlReport.SetField(txtDescription, clsLinqIncExp5Year.enmCols.Description, "")
        ' The data columns are mapped in reverse: Year5 feeds column 1 (oldest) and Year1 feeds
        ' column 5 (FiscalYear). This matches the header years and the reversed adjustment
        ' indexes.
        utlReport.SetFieldCurrency(txtCol1, clsLinqIncExp5Year.enmCols.Year5, True, True)
        utlReport.SetFieldCurrency(txtCol2, clsLinqIncExp5Year.enmCols.Year4, True, True)
        utlReport.SetFieldCurrency(txtCol3, clsLinqIncExp5Year.enmCols.Year3, True, True)
        utlReport.SetFieldCurrency(txtCol4, clsLinqIncExp5Year.enmCols.Year2, True, True)
        utlReport.SetFieldCurrency(txtCol5, clsLinqIncExp5Year.enmCols.Year1, True, True)
        ' Groups break on category, which fires GroupHeader2 and GroupFooter4 around each
        ' category's rows.
        utlReport.SetGroupHeader(Me.GroupHeader2, clsLinqIncExp5Year.enmCols.Category)
    End Sub

    Private Sub SetGuiStrings()
        ' For any non-English language, the designer captions are replaced by fixed French text.
        ' Other labels come from utlMsg.
        If Not prxLanguage.IsEnglish() Then
            Me.lblDescription.Text = "Description "
            Me.lblTotalExpenses.Text = "Total des dépenses"
            Me.Text7.Text = "REVENU NET (PERTES)"
            Me.lblNetIncome.Text = "REVENU NET (avant rajust.)"
            Me.lblTotalIncome.Text = "Total des revenus"
        End If
    End Sub

#Region " Fields "
    ''' <summary>
    ''' Hidden bound fields created in SetDataFields. They are Nothing until ReportStart runs.
    ''' </summary>
    Dim mtxtAccountNo As TextBox
    Dim mtxtClassCode As TextBox
    Private mblnIsCashAccounting As Boolean
    Private mblnIsDetail As Boolean
    Private mstrEnterpriseNames As String
    Private mstrDateString As String
    Private mintFiscalYear As Integer
    Private mdecDepExp As Decimal
    ''' <summary>
    ''' Declared with upper bound 4, so the default is five zeros. A caller's array replaces it
    ''' entirely.
    ''' </summary>
    Private mdecOptInvAdj(4) As Decimal
    Private mdecMandInvAdj(4) As Decimal
    Private mdtmMinDate As DateTime
    Private mdtmMaxDate As DateTime
    ''' <summary>
    ''' Category of the most recently formatted detail row, read by GroupFooter4.
    ''' </summary>
    Private mintLastCategory As Integer

    ''' <summary>
    ''' Running sums for columns 1 to 5, income and expense kept apart. They are zeroed only at
    ''' ReportStart.
    ''' </summary>
    Private mdecSubIncome1 As Decimal
    Private mdecSubIncome2 As Decimal
    Private mdecSubIncome3 As Decimal
    Private mdecSubIncome4 As Decimal
    Private mdecSubIncome5 As Decimal
    Private mdecSubExpense1 As Decimal
    Private mdecSubExpense2 As Decimal
    Private mdecSubExpense3 As Decimal
    Private mdecSubExpense4 As Decimal
    Private mdecSubExpense5 As Decimal
    Private mtxtAccountCategory As TextBox
    Private mstrAccountingMethod As String
#End Region

#Region " Report Activation "

    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone makes a shallow copy, so the clone shares the adjustment arrays and
        ' control references with this report.
        Return DirectCast(Me.MemberwiseClone, rptIncomeExpense5Year)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        ' Fires ReportStart, which resets the sums and clamps the dates before any section
        ' formats.
        Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return [DataSource]
        End Get

        Set(value As Object)
            [DataSource] = value
        End Set
    End Property

#End Region

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' The shared header subreport receives the date text, the accounting method and the
        ' enterprise names as three rows, in that order. Empty strings still occupy their row.
        Dim sr As New rptCommonHeaderSubReport
        sr.ReportName = utlMsg.GetString(utlMsgBase.rptIncomeExpense5Year.Title, "", "", "")
        sr.PrintWidth = PrintWidth
        sr.agxDataSource = New clsLinqStringList() {New clsLinqStringList(mstrDateString), New clsLinqStringList(mstrAccountingMethod), New clsLinqStringList(mstrEnterpriseNames)}
        Me.subHeader.Report = sr
    End Sub

    ''' <summary>
    ''' A second ReportStart handler, kept separate from the one that binds fields. It only wires
    ''' the standard footer controls to the print width.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As System.EventArgs) Handles MyClass.ReportStart
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub

End Class
