''' <summary>
''' Builds a bank reconciliation report. Callers push the account number, header values and summary
''' balances through write-only properties, then the report engine drives the section event
''' handlers. At report start, the detail fields and the grouping on the cleared flag are bound, and
''' the labels are replaced with French text when the language is not English. Each detail row is
''' split into a deposit or withdrawal column by its column code. Running totals build up in two
''' fields until a group footer prints and resets them. The page header builds a shared header
''' sub-report from the stored account name and statement date, so those properties must be set
''' before the run.
''' </summary>
Friend Class rptBankRec
    Implements IAEActiveReport

#Region " Enumerations "
    Private mstrTitleBank As String
    Private mstrTitleStatementDate As String

#End Region

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Public properties "
    Public WriteOnly Property BankAcctNo() As String
        Set(ByVal Value As String)
            txtBankAcctNo.Text = Value
        End Set
    End Property

    Public WriteOnly Property BankAcctName() As String
        Set(ByVal value As String)
            mstrTitleBank = value
        End Set
    End Property

    ''' <summary>
    ''' A missing date leaves the header's second line blank instead of holding a formatted date.
    ''' </summary>
    Public WriteOnly Property StatementDate As Date?
        Set(value As Date?)
            If value.HasValue Then
                mstrTitleStatementDate = value.Value.ToString(glbCulture.GetReportHeaderDateFormat)
            Else
                mstrTitleStatementDate = String.Empty
            End If
        End Set
    End Property

    Public WriteOnly Property BankBalance() As Decimal
        Set(ByVal Value As Decimal)
            txtBankBal.Value = Value
        End Set
    End Property

    Public WriteOnly Property StatementBalance() As Decimal
        Set(ByVal Value As Decimal)
            txtStatementBal.Value = Value
        End Set
    End Property

    Public WriteOnly Property OutstandingDeposits() As Decimal
        Set(ByVal Value As Decimal)
            txtOutstandingDeposits.Value = Value
        End Set
    End Property

    Public WriteOnly Property OutstandingWithdrawals() As Decimal
        Set(ByVal Value As Decimal)
            txtOutstandingWithdrawals.Value = Value
        End Set
    End Property

    Public WriteOnly Property ReconciledBalance() As Decimal
        Set(ByVal Value As Decimal)
            txtRecBal.Value = Value
        End Set
    End Property

    Public WriteOnly Property Difference() As Decimal
        Set(ByVal Value As Decimal)
            txtDifference.Value = Value
        End Set
    End Property

#End Region

#Region " Member variables "
    ''' <summary>
    ''' Running sums for the current group. Only Detail_Format adds to them, and only
    ''' GroupFooter4_Format reads and clears them.
    ''' </summary>
    Private mdecSumDepositAmount As Decimal
    Private mdecSumChequeAmount As Decimal

#End Region

#Region " Event handlers "

	Private Sub BankRecReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
		SetDataFields()
		SetGuiStrings()

	End Sub


	Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
		' A code of "D" puts the amount under deposits and "C" puts it under withdrawals. For
		' example, amount 150 with code "C" shows 150 in withdrawals and 0 in deposits. Any other
		' code zeroes both, so the row adds nothing to the totals.
		If CStr(txtColumn.Value) = "D" Then
			txtDeposits.Value = txtAmount.Value
			txtWithdrawals.Value = 0
		ElseIf CStr(txtColumn.Value) = "C" Then
			txtWithdrawals.Value = txtAmount.Value
			txtDeposits.Value = 0
		Else
			txtDeposits.Value = 0
			txtWithdrawals.Value = 0
		End If

		' Zero cells are hidden so each row shows only the side it belongs to.
		If CDec(txtDeposits.Value) = 0 Then
			txtDeposits.Visible = False
		Else
			txtDeposits.Visible = True
		End If

		If CDec(txtWithdrawals.Value) = 0 Then
			txtWithdrawals.Visible = False
		Else
			txtWithdrawals.Visible = True
		End If

		' Both columns are added on every row; the side that was zeroed adds 0, so only the chosen
		' side changes a total.
		mdecSumDepositAmount += CDec(txtDeposits.Value)
		mdecSumChequeAmount += CDec(txtWithdrawals.Value)


	End Sub

	Private Sub GroupHeader2_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader2.Format
		' The header text is chosen by the cleared flag, which SetDataFields makes the grouping
		' key, so each group is either all cleared or all not cleared.
		If CBool(txtItemCleared.Value) Then
			txtGroupHeaderDesc.Value = (utlMsg.GetString(-1593173689, "", "", ""))
		Else
			txtGroupHeaderDesc.Value = (utlMsg.GetString(-299166059, "", "", ""))
		End If
	End Sub

	Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.BeforePrint
		' Links are set only when the row has a positive audit number and drill-downs are enabled.
		' Otherwise they are cleared explicitly, because the same controls render every row and
		' would keep the previous row's link.
		If CInt(mtxtAuditNumber.Value) > 0 And ShowDrillDowns Then
			txtDate.HyperLink = String.Format("{0};{1}", 7, mtxtAuditNumber.Value)
			txtNumber.HyperLink = String.Format("{0};{1}", 7, mtxtAuditNumber.Value)
			txtDescription.HyperLink = String.Format("{0};{1}", 7, mtxtAuditNumber.Value)
			txtDeposits.HyperLink = String.Format("{0};{1}", 7, mtxtAuditNumber.Value)
			txtWithdrawals.HyperLink = String.Format("{0};{1}", 7, mtxtAuditNumber.Value)
		Else
			txtDate.HyperLink = String.Empty
			txtNumber.HyperLink = String.Empty
			txtDescription.HyperLink = String.Empty
			txtDeposits.HyperLink = String.Empty
			txtWithdrawals.HyperLink = String.Empty
		End If

	End Sub

	Private Sub GroupFooter4_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter4.Format
		' The sums are copied to the footer and then reset, so the next group starts from zero.
		' For example, deposits of 100 and 50 in one group show 150, and the next group starts
		' again at 0.
		txtSumDepositAmount.Value = mdecSumDepositAmount
		txtSumChequeAmount.Value = mdecSumChequeAmount

		mdecSumDepositAmount = 0
		mdecSumChequeAmount = 0

	End Sub


#End Region

#Region " Procedures "
	Private Sub SetGuiStrings()
		If Not prxLanguage.IsEnglish Then
			Text7.Text = "Totaux"
			Text14.Text = "Différence"
			Text13.Text = "Solde redressé"
			Text12.Text = "Moins encours des retraits"
			Text11.Text = "Plus dépôts non encaissés"
			Text10.Text = "Solde du relevé bancaire"
			Text9.Text = "Solde du compte "
			Text8.Text = "Sommaire de rapprochement bancaire"
			Text6.Text = "Dépôts"
			Text5.Text = "Retraits"
			Text4.Text = "Description"
			Text3.Text = "Référence"
			Text2.Text = "Date"
		End If

	End Sub

	Private Sub SetDataFields()

		' Binds each display control to a history column; the third argument is passed empty for
		' every field.
		SetField(txtDate, clsLinqBankRecHistory.enmCols.TransactionDate, "")
		SetField(txtNumber, clsLinqBankRecHistory.enmCols.Reference, "")
		SetField(txtDescription, clsLinqBankRecHistory.enmCols.Description, "")

		SetField(txtColumn, clsLinqBankRecHistory.enmCols.Column, "")
		SetField(txtAmount, clsLinqBankRecHistory.enmCols.Amount, "")

		SetField(txtItemCleared, clsLinqBankRecHistory.enmCols.ItemCleared, "")

		' The audit number is held in a hidden control so Detail_BeforePrint can read it for each
		' row.
		mtxtAuditNumber = CreateHiddenField(Detail, clsLinqBankRecHistory.enmCols.Audit, "")


		SetGroupHeader(GroupHeader2, clsLinqBankRecHistory.enmCols.ItemCleared)

	End Sub
#End Region

#Region " Interface implementation "

    Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone makes a shallow copy, so the clone refers to the same objects held in
        ' the original's fields.
        Return CType(MyBase.MemberwiseClone, rptBankRec)
    End Function

    ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return MyBase.Document
        End Get
    End Property

    Sub agxRun() Implements IAEActiveReport.agxRun
        MyBase.Run()
    End Sub

    ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return MyBase.State
        End Get
    End Property

    Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return MyBase.DataSource
        End Get
        Set(ByVal Value As Object)
            MyBase.DataSource = Value
        End Set
    End Property

    'Set sub-report data
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        ' A new sub-report is built each time the page header formats. Its data is a two-item
        ' list, with the account name first and the statement date text second.
        Dim repSub As New rptCommonHeaderSubReport
        repSub.ReportName = utlMsg.GetString(-1616065708, "", "", "")
        repSub.PrintWidth = PrintWidth


        repSub.agxDataSource = New clsLinqStringList() {New clsLinqStringList(mstrTitleBank),
                                                        New clsLinqStringList(mstrTitleStatementDate)}

        subHeader.Report = repSub

    End Sub

#End Region

    ''' <summary>
    ''' Handles the same ReportStart event as BankRecReport_ReportStart and adds the shared footer
    ''' sized to the report's print width.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub
End Class
