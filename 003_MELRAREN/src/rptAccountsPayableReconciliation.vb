' Prints an accounts payable reconciliation, grouped first by report name and then by the audit
' number being paid off, with one detail row per transaction. At ReportStart the headings are
' translated and every control is bound to a column. Formatting then keeps a running balance: the
' outer group header seeds it from the opening balance, each detail row adds its charge and
' subtracts its payment, and the inner group footer prints it. DateRange must be set before the
' report runs, since both the header and the opening-balance caption read it.
#Region " Imports "

Imports MELRAREN.Reports.modActiveReportsExtensions
Imports GrapeCity.ActiveReports.SectionReportModel

#End Region

Partial Class rptAccountsPayableReconciliation
    Implements IAEActiveReport

#Region " Private attributes "

    ''' <summary>
    ''' Read by GroupHeader1_Format and ReportHeader_Format, so it must be assigned before Run.
    ''' </summary>
    Private mobjDateRange As GARDENIA.AEDateRange

#End Region

#Region " Properties "

    Public WriteOnly Property DateRange() As GARDENIA.AEDateRange
        Set(ByVal Value As GARDENIA.AEDateRange)
            mobjDateRange = Value
        End Set
    End Property

#End Region

#Region " Constructor "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region " Private methods "

    ''' <summary>
    ''' Only non-English sessions get the French headings; English keeps the designer text.
    ''' </summary>
    Private Sub SetGuiStrings()

        If Not prxLanguage.IsEnglish() Then

            Payment.Text = "Paiement"
            lblOrgDocNo.Text = "Numéro"
            Balance.Text = "Solde"
            lblCharge.Text = "Charge"
            lblDescription.Text = "Description"
            lblDocNo.Text = "Référence"
            lblDate.Text = "Date"

        End If

    End Sub

    ''' <summary>
    ''' Pairs each control with a column; groups break on ReportName and then on
    ''' AuditNumberBeingPaidOff.
    ''' </summary>
    Private Sub SetDataFields()

        utlReport.SetGroupHeader(GroupHeader1, clsLinqAccountsPayableReceivable.enmCols.ReportName)
        utlReport.SetField(lblCardName, clsLinqAccountsPayableReceivable.enmCols.ReportName, "")

        utlReport.SetFieldCurrency(txtOpeningBalance, clsLinqAccountsPayableReceivable.enmCols.OpeningBalance, True, False)

        utlReport.SetGroupHeader(GroupHeader2, clsLinqAccountsPayableReceivable.enmCols.AuditNumberBeingPaidOff)

        utlReport.SetFieldDate(txtDate, clsLinqAccountsPayableReceivable.enmCols.TransactionDate)
        utlReport.SetField(lblOrgDocNo, clsLinqAccountsPayableReceivable.enmCols.Reference, "")
        utlReport.SetField(txtDescription, clsLinqAccountsPayableReceivable.enmCols.Description, "")
        utlReport.SetFieldAuditNumber(txtTransactionNo, clsLinqAccountsPayableReceivable.enmCols.AuditNumber)
        ' Detail currency fields pass True as the last flag, but the summary fields below pass
        ' False.
        utlReport.SetFieldCurrency(txtCharge, clsLinqAccountsPayableReceivable.enmCols.Charge, True, True)
        utlReport.SetFieldCurrency(txtPayment, clsLinqAccountsPayableReceivable.enmCols.Payment, True, True)
        ' The ClosingBalance binding is overwritten by Detail_Format, which assigns the running
        ' balance to this box.
        utlReport.SetFieldCurrency(txtBalance, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)
        utlReport.SetField(txtCardNo, clsLinqAccountsPayableReceivable.enmCols.ContactID, "")

        ' txtBalanceSummary's value is likewise replaced by the running balance in
        ' GroupFooter2_Format.
        utlReport.SetFieldCurrency(txtChargeSummary, clsLinqAccountsPayableReceivable.enmCols.Charge, True, False)
        utlReport.SetFieldCurrency(txtPaymentSummary, clsLinqAccountsPayableReceivable.enmCols.Payment, True, False)
        utlReport.SetFieldCurrency(txtBalanceSummary, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)

    End Sub

    Private Sub AccountsPayableReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        SetGuiStrings()
        SetDataFields()

    End Sub

    ''' <summary>
    ''' Runs once per report-name group, so each card's balance restarts from its own opening
    ''' balance.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format

        ' If the opening balance cannot be read as a number, the 0 fallback starts the balance at
        ' zero.
        mdecRunningBalance = txtOpeningBalance.AsDecimal(0D)

        lblBalanceAsAt.Text = utlMsg.GetString(915488197,
            mobjDateRange.StartDate.ToShortDateString, "", "")

    End Sub

    ''' <summary>
    ''' Worked example: opening 100, then a row with charge 50 and payment 20 gives 100 + 50 - 20 =
    ''' 130, and a next row with payment 30 gives 100.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        mdecRunningBalance += txtCharge.AsDecimal(0D) - txtPayment.AsDecimal(0D)
        txtBalance.Value = mdecRunningBalance

    End Sub

    ''' <summary>
    ''' Shows the balance as it stands after the last row of the audit-number group. It is not a sum
    ''' of that group's rows.
    ''' </summary>
    Private Sub GroupFooter2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter2.Format

        txtBalanceSummary.Value = mdecRunningBalance

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.BeforePrint

        ' Links are added only when the row has a transaction number and drill-downs are on.
        If Me.txtTransactionNo.Text.Trim.Length > 0 And utlReport.ShowDrillDowns Then

            ' Link text is the drill-down type, a semicolon and the integer audit number, for
            ' example type;1234.
            Me.txtDate.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.lblOrgDocNo.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.txtDescription.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.txtCharge.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.txtPayment.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.txtBalance.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)

        Else

            ' The same controls print every row, so links are cleared here; otherwise a link from
            ' an earlier row would stay on a row with no transaction.
            Me.txtDate.HyperLink = String.Empty
            Me.lblOrgDocNo.HyperLink = String.Empty
            Me.txtDescription.HyperLink = String.Empty
            Me.txtCharge.HyperLink = String.Empty
            Me.txtPayment.HyperLink = String.Empty
            Me.txtBalance.HyperLink = String.Empty

        End If

    End Sub

    ''' <summary>
    ''' MemberwiseClone is shallow, so the clone shares control fields and the date range object
    ''' with this instance.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return DirectCast(MemberwiseClone(), rptAccountsPayableReconciliation)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return MyBase.DataSource
        End Get
        Set(Value As Object)
            MyBase.DataSource = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the shared header subreport with the translated report title, this report's print
    ''' width and the formatted date range as its only data row.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        Dim rptHeader As New rptCommonHeaderSubReport
        rptHeader.ReportName = utlMsg.GetString(1025041979, "", "", "")
        rptHeader.PrintWidth = Me.PrintWidth
        rptHeader.agxDataSource = New clsLinqStringList() {New clsLinqStringList(utlReport.DateRange(mobjDateRange))}
        subHeader.Report = rptHeader

    End Sub

    ''' <summary>
    ''' A second ReportStart handler that sets up the footer info, report date and footer text at
    ''' the report's print width.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, Me.PrintWidth)

    End Sub

#End Region

End Class
