' An ActiveReports section report lays out income and expense accounts in up to five enterprise
' columns plus an account balance column. ReportStart binds the fields and zeroes three sets of
' running totals. Detail_Format adds each row's amounts to the income, expense or inventory
' adjustment set, chosen by the row's category and type code. GroupFooter4 shows the set that
' matches the last detail row, and ReportFooter combines all three into net figures. Callers must
' set the write-only properties before running, because the page header, drill-down links and
' header subreport read them.
#Region "Namespaces"

Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel


#End Region

Partial Friend Class rptIncomeExpenseEnterprise
    Implements IAEActiveReport

    ''' <summary>
    ''' Set through IsCash. When True, drill-down links use the cash report type, net income leaves
    ''' out inventory adjustments, and the adjustment rows in the report footer are hidden.
    ''' </summary>
    Private mblnIsCashAccounting As Boolean
    ''' <summary>
    ''' When True, detail rows with class code "P" have their amounts zeroed before they are added
    ''' to the running totals.
    ''' </summary>
    Private mblnIsDetail As Boolean
    ''' <summary>
    ''' Index 0 fills the rightmost header, txtHeader5, which sits above txtCol5, the column bound
    ''' to EnterpriseOneBalance.
    ''' </summary>
    Private mlstEnterpriseNames As List(Of String)
    ''' <summary>
    ''' Appended with default ToString formatting to every drill-down link built in
    ''' Detail_BeforePrint.
    ''' </summary>
    Private mdtmMinDate As DateTime
    Private mdtmMaxDate As DateTime
    ''' <summary>
    ''' Category and type code of the row handled most recently. GroupFooter4 chooses its totals by
    ''' the rows it just accumulated, not by whatever the hidden fields hold when the footer
    ''' formats.
    ''' </summary>
    Private mintLastCategory As Integer
    Private mstrLastType As String
    ''' <summary>
    ''' Income running totals. Suffixes 1 to 5 follow txtCol1 to txtCol5, and Bal follows
    ''' txtAcctBal. They are zeroed only in ReportStart, so they add up over the whole report, not
    ''' per group.
    ''' </summary>
    Private mdecRunningIncome1 As Decimal
    Private mdecRunningIncome2 As Decimal
    Private mdecRunningIncome3 As Decimal
    Private mdecRunningIncome4 As Decimal
    Private mdecRunningIncome5 As Decimal
    Private mdecRunningIncomeBal As Decimal
    ''' <summary>
    ''' Expense running totals, with the same column mapping as the income set, for category 5 rows.
    ''' </summary>
    Private mdecRunningExpense1 As Decimal
    Private mdecRunningExpense2 As Decimal
    Private mdecRunningExpense3 As Decimal
    Private mdecRunningExpense4 As Decimal
    Private mdecRunningExpense5 As Decimal
    Private mdecRunningExpenseBal As Decimal
    ''' <summary>
    ''' Running totals for every row that is neither income nor expense, such as category 4 with
    ''' type "J". The report footer shows them as inventory adjustments.
    ''' </summary>
    Private mdecRunningInvAdj1 As Decimal
    Private mdecRunningInvAdj2 As Decimal
    Private mdecRunningInvAdj3 As Decimal
    Private mdecRunningInvAdj4 As Decimal
    Private mdecRunningInvAdj5 As Decimal
    Private mdecRunningInvAdjBal As Decimal
    ''' <summary>
    ''' Hidden bound fields created in SetDataFields. Every Format handler reads them, so
    ''' SetDataFields must run before any section formats.
    ''' </summary>
    Private mtxtClassCode As TextBox
    Private mtxtAccountCategory As TextBox
    Private mtxtTypeCode As TextBox

    ''' <summary>
    ''' Display text only. It is passed to the header subreport as the second data entry, while the
    ''' amount logic depends on IsCash.
    ''' </summary>
    Public WriteOnly Property AccountingMethod As String
        Set(value As String)
            mstrAccountingMethod = value
        End Set
    End Property

    Public WriteOnly Property IsDetail As Boolean
        Set(value As Boolean)
            mblnIsDetail = value
        End Set
    End Property

    Public WriteOnly Property EnterpriseNames As List(Of String)
        Set(value As List(Of String))
            mlstEnterpriseNames = value
        End Set
    End Property

    Public WriteOnly Property MinDate As Date
        Set(value As Date)
            mdtmMinDate = value
        End Set
    End Property

    Public WriteOnly Property MaxDate As Date
        Set(value As Date)
            mdtmMaxDate = value
        End Set
    End Property

    ''' <summary>
    ''' Passed to the header subreport as its first data entry.
    ''' </summary>
    Public WriteOnly Property DateString As String
        Set(value As String)
            mstrDateString = value
        End Set
    End Property


    Private mstrAccountingMethod As String
    Private mstrDateString As String
    Private mtxtAccountNo As TextBox


    ''' <summary>
    ''' Separate from AccountingMethod. This flag drives the calculations and the drill-down type.
    ''' </summary>
    Public WriteOnly Property IsCash As Boolean
        Set(value As Boolean)
            mblnIsCashAccounting = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the headers from right to left. For example, with three names, txtHeader5 gets
    ''' names(0), txtHeader4 gets names(1), txtHeader3 gets names(2), and txtHeader2 and txtHeader1
    ''' are blanked. EnterpriseNames must be set before the page header formats.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        If (mlstEnterpriseNames.Count = 5) Then
            Me.txtHeader1.Text = mlstEnterpriseNames(4)
        Else
            Me.txtHeader1.Text = String.Empty
        End If

        If (mlstEnterpriseNames.Count >= 4) Then
            Me.txtHeader2.Text = mlstEnterpriseNames(3)
        Else
            Me.txtHeader2.Text = String.Empty
        End If

        If (mlstEnterpriseNames.Count >= 3) Then
            Me.txtHeader3.Text = mlstEnterpriseNames(2)
        Else
            Me.txtHeader3.Text = String.Empty
        End If

        If (mlstEnterpriseNames.Count >= 2) Then
            Me.txtHeader4.Value = mlstEnterpriseNames(1)
        Else
            Me.txtHeader4.Text = String.Empty
        End If

        If (mlstEnterpriseNames.Count >= 1) Then
            Me.txtHeader5.Text = mlstEnterpriseNames(0)
        Else
            Me.txtHeader5.Text = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Uses the same category and type test as Detail_Format, so each group's title matches the
    ''' total set its rows go into: category 4 without type "J", category 5, or everything else.
    ''' </summary>
    Private Sub GroupHeader2_Format(sender As Object, e As EventArgs) Handles GroupHeader2.Format

        If (CInt(mtxtAccountCategory.Value) = 4 And CStr(mtxtTypeCode.Value) <> "J") Then
            Me.lblGroupTitle.Value = utlMsg.GetString(1789831368, "", "", "")
        ElseIf (CInt(mtxtAccountCategory.Value) = 5) Then
            Me.lblGroupTitle.Value = utlMsg.GetString(1092742960, "", "", "")
        Else
            Me.lblGroupTitle.Value = utlMsg.GetString(2022309229, "", "", "")
        End If

    End Sub

    ''' <summary>
    ''' Adjusts the description and amounts for the row, then adds the displayed amounts to one set
    ''' of running totals. The zeroing must come before the accumulation so that zeroed rows add
    ''' nothing.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        ' Class "S" rows are indented four spaces under their heading.
        If (CStr(mtxtClassCode.Value) = "S") Then
            Me.txtDescription.Text = "    " & CStr(Me.txtDescription.Value)
        End If

        ' In detail mode, "P" rows show zero in every amount column and contribute nothing to the
        ' totals. For example, a "P" row carrying 100 in column 1 shows 0 and adds 0.
        If (CStr(mtxtClassCode.Value) = "P" And mblnIsDetail = True) Then
            Me.txtCol1.Value = 0D
            Me.txtCol2.Value = 0D
            Me.txtCol3.Value = 0D
            Me.txtCol4.Value = 0D
            Me.txtCol5.Value = 0D
            Me.txtAcctBal.Value = 0D
        End If

        ' Chooses the bucket. Category 4 with type "J" falls through to the inventory adjustment
        ' set, as does any category other than 4 or 5, such as 3.
        If (CInt(mtxtAccountCategory.Value) = 4 And CStr(mtxtTypeCode.Value) <> "J") Then

            mdecRunningIncome1 = mdecRunningIncome1 + CDec(Me.txtCol1.Value)
            mdecRunningIncome2 = mdecRunningIncome2 + CDec(Me.txtCol2.Value)
            mdecRunningIncome3 = mdecRunningIncome3 + CDec(Me.txtCol3.Value)
            mdecRunningIncome4 = mdecRunningIncome4 + CDec(Me.txtCol4.Value)
            mdecRunningIncome5 = mdecRunningIncome5 + CDec(Me.txtCol5.Value)
            mdecRunningIncomeBal = mdecRunningIncomeBal + CDec(Me.txtAcctBal.Value)

        ElseIf (CInt(mtxtAccountCategory.Value) = 5) Then

            mdecRunningExpense1 = mdecRunningExpense1 + CDec(Me.txtCol1.Value)
            mdecRunningExpense2 = mdecRunningExpense2 + CDec(Me.txtCol2.Value)
            mdecRunningExpense3 = mdecRunningExpense3 + CDec(Me.txtCol3.Value)
            mdecRunningExpense4 = mdecRunningExpense4 + CDec(Me.txtCol4.Value)
            mdecRunningExpense5 = mdecRunningExpense5 + CDec(Me.txtCol5.Value)
            mdecRunningExpenseBal = mdecRunningExpenseBal + CDec(Me.txtAcctBal.Value)

        Else

            mdecRunningInvAdj1 = mdecRunningInvAdj1 + CDec(Me.txtCol1.Value)
            mdecRunningInvAdj2 = mdecRunningInvAdj2 + CDec(Me.txtCol2.Value)
            mdecRunningInvAdj3 = mdecRunningInvAdj3 + CDec(Me.txtCol3.Value)
            mdecRunningInvAdj4 = mdecRunningInvAdj4 + CDec(Me.txtCol4.Value)
            mdecRunningInvAdj5 = mdecRunningInvAdj5 + CDec(Me.txtCol5.Value)
            mdecRunningInvAdjBal = mdecRunningInvAdjBal + CDec(Me.txtAcctBal.Value)

        End If

        ' Remembered here so the group footer that follows can choose its totals by this row.
        mintLastCategory = CInt(mtxtAccountCategory.Value)
        mstrLastType = CStr(mtxtTypeCode.Value)

    End Sub

    ''' <summary>
    ''' Shows the total set that matches the last detail row. The totals are never reset between
    ''' groups, so if two groups feed the expense set, the second footer shows the sum of both
    ''' groups.
    ''' </summary>
    Private Sub GroupFooter4_Format(sender As Object, e As EventArgs) Handles GroupFooter4.Format

        If (mintLastCategory = 4 And mstrLastType <> "J") Then

            Me.lblGroupFooter.Value = utlMsg.GetString(862669912, "", "", "")
            Me.txtTotal1.Value = mdecRunningIncome1
            Me.txtTotal2.Value = mdecRunningIncome2
            Me.txtTotal3.Value = mdecRunningIncome3
            Me.txtTotal4.Value = mdecRunningIncome4
            Me.txtTotal5.Value = mdecRunningIncome5
            Me.txtTotalBal.Value = mdecRunningIncomeBal

        ElseIf (mintLastCategory = 5) Then

            Me.lblGroupFooter.Value = utlMsg.GetString(481752783, "", "", "")
            Me.txtTotal1.Value = mdecRunningExpense1
            Me.txtTotal2.Value = mdecRunningExpense2
            Me.txtTotal3.Value = mdecRunningExpense3
            Me.txtTotal4.Value = mdecRunningExpense4
            Me.txtTotal5.Value = mdecRunningExpense5
            Me.txtTotalBal.Value = mdecRunningExpenseBal

        Else

            Me.lblGroupFooter.Value = utlMsg.GetString(1446059672, "", "", "")
            Me.txtTotal1.Value = mdecRunningInvAdj1
            Me.txtTotal2.Value = mdecRunningInvAdj2
            Me.txtTotal3.Value = mdecRunningInvAdj3
            Me.txtTotal4.Value = mdecRunningInvAdj4
            Me.txtTotal5.Value = mdecRunningInvAdj5
            Me.txtTotalBal.Value = mdecRunningInvAdjBal

        End If

        ' Refreshes the last category and type from the current hidden fields after the footer is
        ' written.
        mintLastCategory = CInt(mtxtAccountCategory.Value)
        mstrLastType = CStr(mtxtTypeCode.Value)

    End Sub

    ''' <summary>
    ''' Writes the totals and the derived net figures. Net before adjustments is income minus
    ''' expense. For example, income 1000, expense 600 and adjustments -50 give 400 before
    ''' adjustments. Accrual net is 350; cash net is 400, and the adjustment rows are hidden.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

        Me.txtTotalIncome1.Value = mdecRunningIncome1
        Me.txtTotalIncome2.Value = mdecRunningIncome2
        Me.txtTotalIncome3.Value = mdecRunningIncome3
        Me.txtTotalIncome4.Value = mdecRunningIncome4
        Me.txtTotalIncome5.Value = mdecRunningIncome5
        Me.txtTotalIncomeBal.Value = mdecRunningIncomeBal

        Me.txtTotalExpense1.Value = mdecRunningExpense1
        Me.txtTotalExpense2.Value = mdecRunningExpense2
        Me.txtTotalExpense3.Value = mdecRunningExpense3
        Me.txtTotalExpense4.Value = mdecRunningExpense4
        Me.txtTotalExpense5.Value = mdecRunningExpense5
        Me.txtTotalExpenseBal.Value = mdecRunningExpenseBal

        Me.txtNetBeforeAdj1.Value = mdecRunningIncome1 - mdecRunningExpense1
        Me.txtNetBeforeAdj2.Value = mdecRunningIncome2 - mdecRunningExpense2
        Me.txtNetBeforeAdj3.Value = mdecRunningIncome3 - mdecRunningExpense3
        Me.txtNetBeforeAdj4.Value = mdecRunningIncome4 - mdecRunningExpense4
        Me.txtNetBeforeAdj5.Value = mdecRunningIncome5 - mdecRunningExpense5
        Me.txtNetBeforeAdjBal.Value = mdecRunningIncomeBal - mdecRunningExpenseBal

        Me.txtInventoryAdj1.Value = mdecRunningInvAdj1
        Me.txtInventoryAdj2.Value = mdecRunningInvAdj2
        Me.txtInventoryAdj3.Value = mdecRunningInvAdj3
        Me.txtInventoryAdj4.Value = mdecRunningInvAdj4
        Me.txtInventoryAdj5.Value = mdecRunningInvAdj5
        Me.txtInventoryAdjBal.Value = mdecRunningInvAdjBal

        ' Only non-cash accounting adds inventory adjustments into net income.
        If (mblnIsCashAccounting = False) Then
            Me.txtNet1.Value = (mdecRunningIncome1 - mdecRunningExpense1) + mdecRunningInvAdj1
            Me.txtNet2.Value = (mdecRunningIncome2 - mdecRunningExpense2) + mdecRunningInvAdj2
            Me.txtNet3.Value = (mdecRunningIncome3 - mdecRunningExpense3) + mdecRunningInvAdj3
            Me.txtNet4.Value = (mdecRunningIncome4 - mdecRunningExpense4) + mdecRunningInvAdj4
            Me.txtNet5.Value = (mdecRunningIncome5 - mdecRunningExpense5) + mdecRunningInvAdj5
            Me.txtNetBal.Value = (mdecRunningIncomeBal - mdecRunningExpenseBal) + mdecRunningInvAdjBal
        Else
            Me.txtNet1.Value = (mdecRunningIncome1 - mdecRunningExpense1)
            Me.txtNet2.Value = (mdecRunningIncome2 - mdecRunningExpense2)
            Me.txtNet3.Value = (mdecRunningIncome3 - mdecRunningExpense3)
            Me.txtNet4.Value = (mdecRunningIncome4 - mdecRunningExpense4)
            Me.txtNet5.Value = (mdecRunningIncome5 - mdecRunningExpense5)
            Me.txtNetBal.Value = (mdecRunningIncomeBal - mdecRunningExpenseBal)
            ' Under cash accounting the net-before-adjustments and inventory adjustment rows would
            ' repeat the net line or show unused figures, so they are hidden.
            Me.lblNetBeforeAdj.Visible = False
            Me.txtNetBeforeAdj1.Visible = False
            Me.txtNetBeforeAdj2.Visible = False
            Me.txtNetBeforeAdj3.Visible = False
            Me.txtNetBeforeAdj4.Visible = False
            Me.txtNetBeforeAdj5.Visible = False
            Me.txtNetBeforeAdjBal.Visible = False
            Me.lblInventoryAdj.Visible = False
            Me.txtInventoryAdj1.Visible = False
            Me.txtInventoryAdj2.Visible = False
            Me.txtInventoryAdj3.Visible = False
            Me.txtInventoryAdj4.Visible = False
            Me.txtInventoryAdj5.Visible = False
            Me.txtInventoryAdjBal.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Builds a drill-down link of the form "reporttype;account;mindate;maxdate" on the description
    ''' and every amount control of the row. Rows without an account number, or runs with
    ''' drill-downs turned off, get empty links. This keeps the reused controls from carrying a link
    ''' set for an earlier row.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint

        ' VB's And evaluates both sides, so the account number text is trimmed even when
        ' drill-downs are off.
        If (mtxtAccountNo.Text.Trim().Length > 0 And utlReport.ShowDrillDowns) Then

            ' Cash and non-cash runs differ only in the report type at the start of the link.
            If (mblnIsCashAccounting) Then
                Me.txtDescription.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDateCash & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol1.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDateCash & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol2.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDateCash & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol3.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDateCash & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol4.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDateCash & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol5.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDateCash & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtAcctBal.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDateCash & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
            Else
                Me.txtDescription.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDate & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol1.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDate & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol2.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDate & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol3.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDate & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol4.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDate & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtCol5.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDate & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
                Me.txtAcctBal.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDate & ";" & mtxtAccountNo.Text & ";" & mdtmMinDate.ToString & ";" & mdtmMaxDate.ToString
            End If

        Else

            Me.txtDescription.HyperLink = String.Empty
            Me.txtCol1.HyperLink = String.Empty
            Me.txtCol2.HyperLink = String.Empty
            Me.txtCol3.HyperLink = String.Empty
            Me.txtCol4.HyperLink = String.Empty
            Me.txtCol5.HyperLink = String.Empty
            Me.txtAcctBal.HyperLink = String.Empty

        End If

    End Sub

    ''' <summary>
    ''' SetDataFields creates the hidden fields the Format handlers read, so it has to run here,
    ''' before any section formats. The totals are zeroed so each run starts from nothing.
    ''' </summary>
    Private Sub IncomeExpenseEnterpriseReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        SetGuiStrings()
        SetDataFields()
        mdecRunningIncome1 = 0
        mdecRunningIncome2 = 0
        mdecRunningIncome3 = 0
        mdecRunningIncome4 = 0
        mdecRunningIncome5 = 0
        mdecRunningIncomeBal = 0
        mdecRunningExpense1 = 0
        mdecRunningExpense2 = 0
        mdecRunningExpense3 = 0
        mdecRunningExpense4 = 0
        mdecRunningExpense5 = 0
        mdecRunningExpenseBal = 0
        mdecRunningInvAdj1 = 0
        mdecRunningInvAdj2 = 0
        mdecRunningInvAdj3 = 0
        mdecRunningInvAdj4 = 0
        mdecRunningInvAdj5 = 0
        mdecRunningInvAdjBal = 0

    End Sub

#Region "agx Interfaces"

    ''' <summary>
    ''' Category and type code are hidden fields on GroupHeader2, and class code and account number
    ''' on Detail. Amount columns are bound in reverse: txtCol1 gets EnterpriseFiveBalance and
    ''' txtCol5 gets EnterpriseOneBalance, matching the right-to-left header order. The report is
    ''' grouped by Category.
    ''' </summary>
    Private Sub SetDataFields()

        mtxtAccountCategory = utlReport.CreateHiddenField(Me.GroupHeader2, clsLinqIncExpEnterprise.enmCols.Category, String.Empty)
        mtxtTypeCode = utlReport.CreateHiddenField(Me.GroupHeader2, clsLinqIncExpEnterprise.enmCols.TypeCode, String.Empty)
        mtxtClassCode = utlReport.CreateHiddenField(Me.Detail, clsLinqIncExpEnterprise.enmCols.ClassCode, String.Empty)
        mtxtAccountNo = utlReport.CreateHiddenField(Me.Detail, clsLinqIncExpEnterprise.enmCols.AccountNumber, String.Empty)
        utlReport.SetField(Me.txtDescription, clsLinqIncExpEnterprise.enmCols.Description, String.Empty)
        utlReport.SetFieldCurrency(Me.txtCol1, clsLinqIncExpEnterprise.enmCols.EnterpriseFiveBalance, True, True)
        utlReport.SetFieldCurrency(Me.txtCol2, clsLinqIncExpEnterprise.enmCols.EnterpriseFourBalance, True, True)
        utlReport.SetFieldCurrency(Me.txtCol3, clsLinqIncExpEnterprise.enmCols.EnterpriseThreeBalance, True, True)
        utlReport.SetFieldCurrency(Me.txtCol4, clsLinqIncExpEnterprise.enmCols.EnterpriseTwoBalance, True, True)
        utlReport.SetFieldCurrency(Me.txtCol5, clsLinqIncExpEnterprise.enmCols.EnterpriseOneBalance, True, True)
        utlReport.SetFieldCurrency(Me.txtAcctBal, clsLinqIncExpEnterprise.enmCols.Balance, True, True)
        utlReport.SetGroupHeader(Me.GroupHeader2, clsLinqIncExpEnterprise.enmCols.Category)

    End Sub

    ''' <summary>
    ''' English keeps the designer text. Any other language replaces these labels with French text.
    ''' </summary>
    Private Sub SetGuiStrings()

        If Not (prxLanguage.IsEnglish) Then

            Me.lblTotalIncome.Text = "Total des revenus"
            Me.lblMessage.Text = "Remarquez que si tous les secteurs d'activité n'ont pas été sélectionnés pour ce rapport, la somme des montants de l'entreprise peut ne pas être égale au montant du solde du compte dans une ligne."
            Me.lblInventoryAdj.Text = "Rajustements de l'inventaire"
            Me.lblNetIncome.Text = "REVENU NET (PERTE)"
            Me.lblTotalExpenses.Text = "Total des dépenses"
            Me.lblDescription.Text = "Description "
            Me.lblNetBeforeAdj.Text = "Revenu net avant rajustements"
            Me.txtHeaderBal.Text = "Soldes de comptes"

        End If

    End Sub

    ''' <summary>
    ''' MemberwiseClone makes a shallow copy, so the clone shares the enterprise name list and
    ''' hidden field objects with the original.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone

        Return CType(Me.MemberwiseClone, IAEActiveReport)

    End Function

    ''' <summary>
    ''' Exposes the rendered section document through the shared report interface.
    ''' </summary>
    Public ReadOnly Property agxDocument() As Document.SectionDocument Implements IAEActiveReport.agxDocument

        Get

            Return Me.Document

        End Get

    End Property

    ''' <summary>
    ''' Runs the report synchronously, which raises ReportStart and the Format and BeforePrint
    ''' handlers above.
    ''' </summary>
    Public Sub agxRun() Implements IAEActiveReport.agxRun

        Me.Run()

    End Sub

    ''' <summary>
    ''' Reports the base report state, such as whether a run is in progress.
    ''' </summary>
    Public ReadOnly Property agxState() As SectionReport.ReportState Implements IAEActiveReport.agxState

        Get

            Return MyBase.State

        End Get

    End Property

    ''' <summary>
    ''' Passes the data source through to the base report. The Category, TypeCode and other columns
    ''' bound in SetDataFields come from it.
    ''' </summary>
    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource

        Get

            Return MyBase.DataSource

        End Get

        Set(value As Object)

            MyBase.DataSource = value

        End Set

    End Property

#End Region

    ''' <summary>
    ''' Builds the common header subreport for each report header. It gets the report name, the
    ''' print width, and two data entries: the date string, then the accounting method.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        ' Create instance of headerSubReport
        Dim rpt As New rptCommonHeaderSubReport
        rpt.ReportName = utlMsg.GetString(-1544084950, "", "", "")
        rpt.PrintWidth = PrintWidth

        ' pass any data to header subreport in new var array (clsLinqStringList(CStr('title'))
        ' .... title and data can be blank
        rpt.agxDataSource = {New clsLinqStringList(mstrDateString), New clsLinqStringList(mstrAccountingMethod)}

        ' Explicitly assign as standard SectionReport here
        subHeader.Report = rpt
    End Sub

    ''' <summary>
    ''' A second ReportStart handler, which sets up the report footer info, date and rich text
    ''' footer at the report's print width.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' sets report footer properties
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, Me.PrintWidth)
    End Sub

End Class
