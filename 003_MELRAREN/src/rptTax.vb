' Builds a sales-tax return report from account transaction rows, placing each row's amount in one
' of three columns: sales, tax paid or tax collected. At report start it resolves the tax name,
' binds the detail controls to data columns, creates hidden fields for the account ID, audit
' number and debit/credit column, sets the captions and resets the running totals. Each detail row
' is then signed and added to its column's total. The footer shows the three totals, and the
' header builds a shared sub-header from the return date, return number and registration number.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.Reports
Imports MELRAREN.clsLinqTaxReport

Partial Class rptTax

    Public WriteOnly Property ReturnDate() As String
        Set(ByVal Value As String)
            mstrReturnDate = Value
        End Set
    End Property
    Public WriteOnly Property RegNo() As String
        Set(ByVal Value As String)
            mstrRegNo = Value
        End Set
    End Property
    ''' <summary>
    ''' Passed to the tax-name lookup at report start, which supplies the caption text.
    ''' </summary>
    Public WriteOnly Property TaxType() As mgrGXStatic.genmTaxRemittanceType
        Set(ByVal Value As mgrGXStatic.genmTaxRemittanceType)
            mintTaxType = Value
        End Set
    End Property

    ''' <summary>
    ''' Rows posted to this account go in the tax-paid column. Rows whose account matches neither
    ''' tax account go in the sales column.
    ''' </summary>
    Public Property TaxPaidAccountID() As String
        Get
            Return mstrTaxPaidAcctID
        End Get
        Set(ByVal Value As String)
            mstrTaxPaidAcctID = Value
        End Set
    End Property
    Public Property TaxRecvAccountID() As String
        Get
            Return mstrTaxRecvAcctID
        End Get
        Set(ByVal Value As String)
            mstrTaxRecvAcctID = Value
        End Set
    End Property

#Region "Declarations"

    Private mintTaxType As mgrGXStatic.genmTaxRemittanceType

    Private mstrTaxPaidAcctID As String
    Private mstrTaxRecvAcctID As String
    ''' <summary>
    ''' These three hidden detail fields are created by SetDataFields, so Detail_Format and
    ''' Detail_BeforePrint depend on ReportStart having run first.
    ''' </summary>
    Private mtxtAccountID As TextBox
    Private mtxtAuditNumber As TextBox
    Private mtxtColumn As TextBox

    ''' <summary>
    ''' Running totals: zeroed at report start, added to per row in Detail_Format, printed by
    ''' ReportFooter_Format.
    ''' </summary>
    Private mdecSalesSum As Decimal
    Private mdecTaxPaidSum As Decimal
    Private mdecTaxCollected As Decimal
    Private mstrReturnDate As String
    Private mstrReturnNumber As String
    Private mstrRegNo As String
    Private mstrTaxName As String

#End Region
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub ReportHeader_Format2(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblHeaderDate.Text = utlMsg.GetString(1482860233, "", "", "")
        lblHeaderDocNumber.Text = utlMsg.GetString(-121030102, "", "", "")
        lblHeaderDescription.Text = utlMsg.GetString(-2132287712, "", "", "")
        lblHeaderSales.Text = utlMsg.GetString(-948774368, "", "", "") & ControlChars.NewLine & utlMsg.GetString(1091583091, "", "", "")
    End Sub
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        txtSalesSum.Value = mdecSalesSum
        txtTaxPaidSum.Value = mdecTaxPaidSum
        txtTaxCollectedSum.Value = mdecTaxCollected
    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        ' Sales amounts are negated unless the row's column is "C", so credits count as positive
        ' sales. For example, a 100 debit with column "D" shows as -100 and lowers the sales total
        ' by 100. Rows on either tax account have their sales cell blanked instead.
        If mtxtAccountID.AsString <> TaxPaidAccountID And mtxtAccountID.AsString <> TaxRecvAccountID Then
            If mtxtColumn.AsString <> "C" Then
                txtDetailSales.Value = txtDetailSales.AsDecimal(0D) * -1
            End If
            mdecSalesSum += txtDetailSales.AsDecimal(0D)
        Else
            txtDetailSales.Value = String.Empty
        End If

        ' Tax paid uses the opposite sign rule: amounts are negated unless the column is "D", so
        ' debits to the tax-paid account add to the total.
        If mtxtAccountID.AsString = TaxPaidAccountID Then
            If mtxtColumn.AsString <> "D" Then
                txtDetailTax.Value = txtDetailTax.AsDecimal(0D) * -1
            End If
            mdecTaxPaidSum += txtDetailTax.AsDecimal(0D)
        Else
            txtDetailTax.Value = String.Empty
        End If

        ' Tax collected follows the sales rule, where credits are positive.
        If mtxtAccountID.AsString = TaxRecvAccountID Then
            If mtxtColumn.AsString <> "C" Then
                txtDetailTaxCollected.Value = txtDetailTaxCollected.AsDecimal(0D) * -1
            End If
            mdecTaxCollected += txtDetailTaxCollected.AsDecimal(0D)
        Else
            txtDetailTaxCollected.Value = String.Empty
        End If

        Dim dtmDate As Date? = txtDate.AsDate()
        ' Shows the date as a short date, or blank when the field doesn't read as a date.
        txtDate.Text = If(dtmDate.HasValue, dtmDate.Value.ToShortDateString(), String.Empty)

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.BeforePrint

        Dim numAudit As Integer? = mtxtAuditNumber.AsInteger

        ' The link is 7, a semicolon and the audit number. Every link is cleared otherwise,
        ' because the same detail controls are reused for each row and would keep the previous
        ' row's link.
        If numAudit.HasValue And utlReport.ShowDrillDowns Then
            txtDate.HyperLink = 7 & ";" & numAudit.Value
            txtNumber.HyperLink = 7 & ";" & numAudit.Value
            txtDescription.HyperLink = 7 & ";" & numAudit.Value
            txtDetailSales.HyperLink = 7 & ";" & numAudit.Value
            txtDetailTax.HyperLink = 7 & ";" & numAudit.Value
            txtDetailTaxCollected.HyperLink = 7 & ";" & numAudit.Value
        Else
            txtDate.HyperLink = String.Empty
            txtNumber.HyperLink = String.Empty
            txtDescription.HyperLink = String.Empty
            txtDetailSales.HyperLink = String.Empty
            txtDetailTax.HyperLink = String.Empty
            txtDetailTaxCollected.HyperLink = String.Empty
        End If

    End Sub

    Private Sub TaxReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart

        ' The tax name is needed before the captions below are built, and before the header's
        ' report name is built.
        mstrTaxName = mgrGXBusinessInformation.GetTaxName(mintTaxType)
        SetDataFields()
        ' The French captions keep the <TAX> placeholder, so they must be set before the Replace
        ' that fills it in.
        FillFrenchCaptions()

        lblTotals.Text = Replace(lblTotals.Text, "<TAX>", mstrTaxName)
        lblHeaderTaxCollected.Text = utlMsg.GetString(1094150380, mstrTaxName, "", "")
        lblHeaderTaxCredit.Text = utlMsg.GetString(-1068769747, mstrTaxName, "", "")

        ' Resetting here keeps totals from carrying over if the report is run again.
        mdecSalesSum = 0
        mdecTaxPaidSum = 0
        mdecTaxCollected = 0

    End Sub

    Private Sub FillFrenchCaptions()

        ' English captions are left as they are; only other languages get the French text.
        If prxLanguage.IsEnglish Then Exit Sub

        lblTotals.Text = "Totaux pour déclaration de <TAX>"
        lblHeaderTaxCredit.Text = "Crédit de taxe sur les intrants"
        lblHeaderSales.Text = "Ventes et autres revenus"
        lblHeaderDescription.Text = "Description"
        lblHeaderDocNumber.Text = "Numéro"
        lblHeaderDate.Text = "Date"
        lblHeaderTaxCollected.Text = "<TAX> recouvrée"

    End Sub

    Private Sub SetDataFields()
        ' The amount format puts negative values in parentheses.
        utlReport.SetField(txtDetailSales, menmCols.Amount, "#,##0.00;(#,##0.00)")
        utlReport.SetField(txtDetailTax, menmCols.Amount, "#,##0.00;(#,##0.00)")
        utlReport.SetField(txtDetailTaxCollected, menmCols.Amount, "#,##0.00;(#,##0.00)")

        utlReport.SetFieldDate(txtDate, menmCols.TransactionDate)
        utlReport.SetField(txtNumber, menmCols.Reference, "")
        utlReport.SetField(txtDescription, menmCols.Description, "")

        ' These hidden fields carry row data that is used for logic but not displayed.
        mtxtAccountID = utlReport.CreateHiddenField(Detail, menmCols.AccountID, "")
        mtxtAuditNumber = utlReport.CreateHiddenField(Detail, menmCols.AuditNumber, "")
        mtxtColumn = utlReport.CreateHiddenField(Detail, menmCols.Column, "")

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        Dim oSubHeader As New rptCommonHeaderSubReport()
        oSubHeader.ReportName = utlMsg.GetString(4759456, mstrTaxName, "", "")
        oSubHeader.PrintWidth = Me.PrintWidth
        ' The sub-header's data rows are, in order: return date, return number and registration
        ' number.
        oSubHeader.agxDataSource = New clsLinqStringList() { _
                 New clsLinqStringList(mstrReturnDate), _
                 New clsLinqStringList(mstrReturnNumber), _
                 New clsLinqStringList(mstrRegNo)}

        subHeader.Report = oSubHeader
    End Sub
    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, Me.PrintWidth)
    End Sub
End Class
