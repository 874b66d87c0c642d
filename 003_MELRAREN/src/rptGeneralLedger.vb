' Builds a general ledger section report grouped by account number. Each group opens with a
' beginning balance, lists transaction rows with debit, credit, quantity and a running balance,
' and closes with net totals. Callers set the dates, the cash flag and the account filter before
' running. ReportStart then localizes labels, binds fields and loads the retained earnings
' account. The group header resets and seeds four totals, each detail row adds to them and the
' group footer prints them, so the handlers rely on ActiveReports formatting header, details and
' footer in that order for each account.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.Reports

Partial Class rptGeneralLedger
    Inherits SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' Only read in ReportHeader_Format, where it picks which message fills the second header
    ''' parameter.
    ''' </summary>
    Private mblnCash As Boolean
    Private mdteStart As Date
    Public WriteOnly Property IsCash As Boolean
        Set(value As Boolean)
            mblnCash = value
        End Set
    End Property
    ''' <summary>
    ''' Setting the start date also computes mblnFiscalBegin, so the fiscal-year lookup runs on
    ''' every assignment.
    ''' </summary>
    Public WriteOnly Property DateStart As Date
        Set(value As Date)
            mdteStart = value
            ' True only when the start date is exactly the begin of the fiscal year that contains
            ' it.
            mblnFiscalBegin = mgrGXFiscalYears.GetFiscalYearByAsAtDate(mdteStart).FiscalYearBegin = mdteStart
        End Set
    End Property

    Private mdteEnd As Date
    Public WriteOnly Property DateEnd As Date
        Set(value As Date)
            mdteEnd = value
        End Set
    End Property

    Private mblnFiscalBegin As Boolean
    ''' <summary>
    ''' Per-account accumulators: zeroed in the group header, added to by each visible detail row
    ''' and printed by the group footer.
    ''' </summary>
    Private mdecRunningBalance As Decimal
    Private mdecDebitTotal As Decimal
    Private mdecCreditTotal As Decimal
    Private mdecQuantityTotal As Decimal
    ''' <summary>
    ''' Holds the quantity label of the last formatted visible row, which the footer shows beside
    ''' the quantity total.
    ''' </summary>
    Private mstrCurrentQuantityLabel As String

    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()

        'Initialize any Active Reports 'properties, variables, and statement 'required by the Active Reports Designer' settings here.
        mstrAcctNoRange = utlMsg.GetString(-1213393744, "", "", "") 'MSG All Accounts
    End Sub

    ''' <summary>
    ''' Account filter text printed in the report header; the constructor's default is replaced by
    ''' whichever Set method is called last.
    ''' </summary>
    Private mstrAcctNoRange As String
    Public Sub SetAccountNumber(intAccountNumber As Integer)
        mstrAcctNoRange = utlReport.AccountNumber(intAccountNumber)
    End Sub
    Public Sub SetAccountRange(intAccountStart As Integer, intAccountEnd As Integer)
        mstrAcctNoRange = utlReport.AccountRange(intAccountStart, intAccountEnd)
    End Sub
    Public Sub SetAccountList(lst As List(Of Integer))
        mstrAcctNoRange = utlReport.AccountRange(lst)
    End Sub

    ''' <summary>
    ''' Labels keep their designer text in English; only non-English sessions get these
    ''' replacements.
    ''' </summary>
    Private Sub SetGuiStrings()
            If Not prxLanguage.IsEnglish() Then
                lblDocNo.Text = "Référence"
                lblDate.Text = "Date"
                lblDescription.Text = "Description"
                lblQuantity.Text = "Quantité"
                lblDebit.Text = "Débit"
                Credit.Text = "Crédit"
                lblAccountTotal.Text = "Total du compte : "
                Label2.Text = "Solde"
            End If
    End Sub

    ''' <summary>
    ''' Binds each control to a clsLinqGeneralLedger column; hidden fields carry values the format
    ''' handlers read but do not print.
    ''' </summary>
    Private Sub SetDataFields()

        utlReport.SetGroupHeader(GroupHeader1, clsLinqGeneralLedger.menmCols.AccountNumber)

        ' These group header fields supply the beginning balance, its side, the hide flag and the
        ' starting quantity for each account group.
        mtxtBeginningBalanceAsAt = utlReport.CreateHiddenField(GroupHeader1, clsLinqGeneralLedger.menmCols.BeginningBalanceAsAt, "")
        mtxtBeginningBalance = utlReport.CreateHiddenField(GroupHeader1, clsLinqGeneralLedger.menmCols.BeginningBalance, "")
        mtxtBeginningBalanceDefaultColumn = utlReport.CreateHiddenField(GroupHeader1, clsLinqGeneralLedger.menmCols.BeginningBalanceDefaultColumn, "")
        mtxtHideBalance = utlReport.CreateHiddenField(GroupHeader1, clsLinqGeneralLedger.menmCols.HideBalance, "")
        mtxtBeginningQty = utlReport.CreateHiddenField(GroupHeader1, clsLinqGeneralLedger.menmCols.BeginningQty, "")
        mtxtBeginningQtyLabel = utlReport.CreateHiddenField(GroupHeader1, clsLinqGeneralLedger.menmCols.BeginningQtyLabel, "")

        ' The row's side ("C" or other), account ID and transaction ID are needed by Detail_Format
        ' and Detail_BeforePrint.
        mtxtColumn = utlReport.CreateHiddenField(Detail, clsLinqGeneralLedger.menmCols.Column, "")
        mtxtAccountID = utlReport.CreateHiddenField(Detail, clsLinqGeneralLedger.menmCols.AccountID, "")
        mtxtTransactionID = utlReport.CreateHiddenField(Detail, clsLinqGeneralLedger.menmCols.TransactionID, "")

        utlReport.SetFieldAuditNumber(txtAuditNo, clsLinqGeneralLedger.menmCols.AuditNumber)
        utlReport.SetFieldDate(txtDate, clsLinqGeneralLedger.menmCols.TransactionDate)
        utlReport.SetField(txtJournalDescription, clsLinqGeneralLedger.menmCols.TransactionDescription, "")
        utlReport.SetFieldQuantity(txtQuantity, clsLinqGeneralLedger.menmCols.Quantity, False)
        utlReport.SetField(lblQuantityLabel, clsLinqGeneralLedger.menmCols.QuantityLabel, "")
        utlReport.SetFieldAccountNumber(txtAcctNo, clsLinqGeneralLedger.menmCols.AccountNumber)
        utlReport.SetField(txtAccountDescription, clsLinqGeneralLedger.menmCols.AccountDescription, "")
        utlReport.SetField(txtReference, clsLinqGeneralLedger.menmCols.Reference, "")

        ' Debit and credit both bind to the same Amount column; Detail_Format blanks whichever one
        ' does not match the row's side.
        utlReport.SetFieldCurrency(txtDebit, clsLinqGeneralLedger.menmCols.Amount, True, True)
        utlReport.SetFieldCurrency(txtCredit, clsLinqGeneralLedger.menmCols.Amount, True, True)

    End Sub

    Private mstrRetEarnAccountID As String

    ''' <summary>
    ''' The retained earnings account ID must be loaded here, before any row is formatted, because
    ''' Detail_Format compares against it.
    ''' </summary>
    Private Sub GeneralLedgerReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        mstrRetEarnAccountID = mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID
        SetGuiStrings()
        SetDataFields()

    End Sub

    ''' <summary>
    ''' Resets the totals first, so a group with a hidden balance starts from zero and Label3 prints
    ''' ".00".
    ''' </summary>
    Private Sub GroupHeader_format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        mdecRunningBalance = 0
        mdecCreditTotal = 0
        mdecDebitTotal = 0
        mdecQuantityTotal = 0

        If mtxtHideBalance.AsBoolean(False) Then
            lblBalanceAsAt.Visible = False
            lblBeginBalCredit.Visible = False
            lblBeginBalDebit.Visible = False
            lblBeginQty.Visible = False
            lblBBQtyUnit.Visible = False
        Else
            lblBalanceAsAt.Visible = True
            lblBeginBalCredit.Visible = True
            lblBeginBalDebit.Visible = True
            lblBeginQty.Visible = True
            lblBBQtyUnit.Visible = True
            Dim mstrDefaultColumn As String = utlReport.getDefaultColumn(txtAcctNo.AsInteger(0))

            Dim beginningBalanceAsAt As Date? = mtxtBeginningBalanceAsAt.AsDate
            If beginningBalanceAsAt.HasValue Then
                lblBalanceAsAt.Text = utlMsg.GetString(915488197, beginningBalanceAsAt.Value.ToShortDateString, "", "")
            Else
                lblBalanceAsAt.Text = String.Empty
            End If

            Dim beginningBal2 As String = mtxtBeginningBalanceDefaultColumn.AsString

            Dim beginningBalance As Decimal
            beginningBalance = mtxtBeginningBalance.AsDecimal(0)

            Dim beginningQty As Decimal
            beginningQty = mtxtBeginningQty.AsDecimal(0)

            ' A negative balance is moved to the opposite side and made positive. Example: -150 on
            ' "D" becomes 150 on "C".
            If beginningBalance < 0 Then
                If beginningBal2 = "C" Then beginningBal2 = "D" Else beginningBal2 = "C"
                beginningBalance = -beginningBalance
            End If

            If beginningBal2 = "C" Then
                'Credit
                lblBeginBalDebit.Text = String.Empty
                mdecCreditTotal += beginningBalance
                ' Because the totals were just reset, this prints the beginning balance itself and
                ' also seeds the footer's credit total.
                lblBeginBalCredit.Text = mdecCreditTotal.ToString("##,###,###.00;(##,###,###.00)")
            Else
                lblBeginBalCredit.Text = String.Empty
                mdecDebitTotal += beginningBalance
                lblBeginBalDebit.Text = mdecDebitTotal.ToString("##,###,###.00;(##,###,###.00)")
            End If

            ' The running balance is signed against the account's default column. Example: default
            ' "D" with a beginning 150 on "C" gives -150, shown as (150.00).
            If beginningBal2 = mstrDefaultColumn Then
                mdecRunningBalance += beginningBalance
            Else
                mdecRunningBalance -= beginningBalance
            End If

            mdecQuantityTotal += beginningQty

            ' The third format section is "#", so a zero quantity prints as an empty label.
            lblBeginQty.Text = beginningQty.ToString("##,###,##0.000;(##,###,##0.000);#")
            lblBBQtyUnit.Text = mtxtBeginningQtyLabel.AsString
        End If
        Label3.Text = mdecRunningBalance.ToString("##,###,###.00;(##,###,###.00)")
    End Sub

    ''' <summary>
    ''' Rows with a non-zero audit number always print. Rows without one print only for the retained
    ''' earnings account when a date is set, and then the audit number is hidden. All other rows are
    ''' hidden and skip the totals.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim strDefaultColumn = utlReport.getDefaultColumn(txtAcctNo.AsInteger(0))

        Dim intTransactionNumber As Integer = txtAuditNo.AsInteger(0)
        If intTransactionNumber <> 0 Then
            txtAuditNo.Visible = True
            Detail.Visible = True
        ElseIf mtxtAccountID.AsString = mstrRetEarnAccountID AndAlso CType(txtDate.Value, Date) <> Nothing Then
            txtAuditNo.Visible = False
            Detail.Visible = True
        Else
            Detail.Visible = False
            Exit Sub
        End If

        Dim amount As Decimal
        ' Any side other than "C" is treated as a debit.
        If mtxtColumn.AsString = "C" Then
            amount = txtCredit.AsDecimal(0)
            txtDebit.Text = String.Empty
            mdecCreditTotal += amount
        Else
            amount = txtDebit.AsDecimal(0)
            mdecDebitTotal += amount
            txtCredit.Text = String.Empty
        End If
        ' Example with default column "D": a debit of 100 adds 100, and a credit of 40 then leaves
        ' a running balance of 60.
        If mtxtColumn.AsString = strDefaultColumn Then
            mdecRunningBalance += amount
        Else
            mdecRunningBalance -= amount
        End If
        TextBox1.Text = mdecRunningBalance.ToString("##,###,###.00;(##,###,###.00)")

        'Quantity amount
        If txtQuantity.AsDecimal(0) <> 0 Then
            ' The quantity is negated when the row's side is not the default column. Example:
            ' default "C", row "D", quantity 5 becomes -5. When the default is not "C", any side
            ' other than "D" also inverts.
            Dim decQty As Decimal = txtQuantity.AsDecimal(0)
            'The quantity is in the default column, leave it as is.
            If strDefaultColumn = "C" Then
                'If the column has been swapped then invert the sign
                If mtxtColumn.AsString <> "C" Then txtQuantity.Value = -decQty
            ElseIf mtxtColumn.AsString <> "D" Then
                txtQuantity.Value = -decQty
            End If
            ' Reads the quantity back after the possible sign change, so the total follows the
            ' normalized sign.
            mdecQuantityTotal += txtQuantity.AsDecimal(0)
            If lblQuantityLabel.Value Is Nothing Then
                lblQuantityLabel.Text = String.Empty
            End If
        Else
            lblQuantityLabel.Text = String.Empty
        End If
        ' Hidden rows exit earlier, so the footer label comes from the last visible row, and it is
        ' blank when that row had no quantity.
        mstrCurrentQuantityLabel = lblQuantityLabel.Text
    End Sub

    ''' <summary>
    ''' Only the net is printed, on the larger side. Example: debits 500 and credits 200 print
    ''' 300.00 as a debit. Equal totals fall to the credit side and print ".00".
    ''' </summary>
    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        If mdecDebitTotal > mdecCreditTotal Then
            lblDebitGroupTotal.Text = (mdecDebitTotal - mdecCreditTotal).ToString("##,###,###.00;(##,###,###.00)")
            lblCreditGroupTotal.Text = String.Empty
            lblDebitGroupTotal.Visible = True
            lblCreditGroupTotal.Visible = False
        Else
            lblCreditGroupTotal.Text = (mdecCreditTotal - mdecDebitTotal).ToString("##,###,###.00;(##,###,###.00)")
            lblDebitGroupTotal.Text = String.Empty
            lblDebitGroupTotal.Visible = False
            lblCreditGroupTotal.Visible = True
        End If

        ' A zero net quantity hides the quantity total and its label.
        If mdecQuantityTotal = 0 Then
            txtQuantityGroupTotal.Text = String.Empty
            lblQuantityTotalLabel.Text = String.Empty
            txtQuantityGroupTotal.Visible = False
        Else
            txtQuantityGroupTotal.Value = mdecQuantityTotal
            lblQuantityTotalLabel.Text = mstrCurrentQuantityLabel
            txtQuantityGroupTotal.Visible = True
        End If
        ' The closing running balance of the group, as accumulated by the header and the visible
        ' rows.
        Label4.Text = mdecRunningBalance.ToString("##,###,###.00;(##,###,###.00)")
    End Sub

    ''' <summary>
    ''' Drilldowns are attached only for positive audit numbers. The audit number opens TransEdit by
    ''' transaction ID, and the other columns open TransDetail by audit number.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        Dim lngTrans As Integer? = txtAuditNo.AsInteger
        If lngTrans.HasValue AndAlso lngTrans.Value > 0 Then
            txtAuditNo.SetDrillDown(glbConstants.genmDrilldownReportType.TransEdit, True, mtxtTransactionID.AsString)
            txtReference.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, lngTrans.Value.ToString)
            txtDate.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, lngTrans.Value.ToString)
            txtJournalDescription.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, lngTrans.Value.ToString)
            txtQuantity.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, lngTrans.Value.ToString)
            txtDebit.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, lngTrans.Value.ToString)
            txtCredit.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, lngTrans.Value.ToString)
        End If
    End Sub

#Region "IAEActiveReport"

    ''' <summary>
    ''' MemberwiseClone is a shallow copy, so the clone shares the original's controls and
    ''' reference-type fields.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return DirectCast(Me.MemberwiseClone, rptGeneralLedger)
    End Function
    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Me.Document
        End Get
    End Property
    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Me.Run()
    End Sub
    Public ReadOnly Property agxState As SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return Me.State
        End Get
    End Property
    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Get
            Return MyBase.DataSource
        End Get
        Set(value As Object)
            MyBase.DataSource = value
        End Set
    End Property

#End Region

    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblBeginQty As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblBBQtyUnit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents subHeader As SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox

    ''' <summary>
    ''' Rebuilds the common header subreport each time the report header formats. It passes three
    ''' strings in order: the date range, a message chosen by mblnCash, and the account filter text.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Dim rpt As New rptCommonHeaderSubReport
        rpt.ReportName = utlMsg.GetString(1045650339, "", "", "")
        rpt.PrintWidth = PrintWidth
        Dim arrParams(2) As clsLinqStringList
        arrParams(0) = New clsLinqStringList(utlReport.DateRange(mdteStart, mdteEnd))
        arrParams(1) = New clsLinqStringList(utlMsg.GetString(If(mblnCash, 393799200, 1638515908), "", "", ""))
        arrParams(2) = New clsLinqStringList(mstrAcctNoRange)
        rpt.agxDataSource = arrParams
        subHeader.Report = rpt
    End Sub

    ''' <summary>
    ''' A second ReportStart handler that lays out the shared footer controls to the report's print
    ''' width.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub

End Class
