''' <summary>
''' Collects report choices on a dialog and turns them into one of several income and expense
''' reports or charts, which it hands to the shared report viewer. InitializeReport prepares the
''' controls once. Generate validates the chosen dates, the fiscal year and the enterprise
''' selection, then sends control by report type and style to one builder method. Each builder
''' gathers its data through utlRptLinq, sets the report's header properties and passes the report
''' to mfrmReportViewer. The enterprise grid keeps each enterprise object in a hidden column, which
''' GetSelectedEnterprises reads back at generate time. The mblnLoading flag stops the checkbox
''' handler from changing enabled states while the form is being set up.
''' </summary>
Friend Class frmIncExpRptDlg
    Inherits agxReportForm

#Region " Members "

    ''' <summary>
    ''' Column indexes of flxMain. FormatGrid adds its columns in exactly this order, so adding,
    ''' removing or reordering a column means updating these values to match.
    ''' </summary>
    Private Enum menmCols
        intID = 0
        intSelected = 1
        intEnterprise = 2
        intObj = 3
    End Enum

    ''' <summary>
    ''' True only during InitializeReport, so chkUseEnterprises_agxCheckedChanged ignores changes
    ''' made while the form is being set up.
    ''' </summary>
    Private mblnLoading As Boolean

#End Region

#Region "Public  Mehods   ********************************************************"
    Public Overrides Function InitializeReport() As Boolean

        ' On any exception the error is recorded through glbError and the method returns False;
        ' otherwise it returns True.
        Try
            mblnLoading = True

            ' Captions are set first. LoadCombos follows because it also reads localized strings
            ' and fills the style list from the type list's current value.
            SetGUIStrings()
            LoadCombos()

            'always save grid till last
            FormatGrid()
            ' FillGrid writes rows into the columns FormatGrid just defined, so FormatGrid must
            ' run first.
            FillGrid()
            ' The split group starts disabled. Only the enterprise checkbox handler enables it,
            ' and that handler is ignored during loading.
            grpEntSplit.Enabled = False

            ' Runs after the grid is filled so that, with enterprises turned off in preferences,
            ' the filled grid and its controls are hidden.
            ShowHidePreferences()

            ' From here on, checkbox changes made by the user update the enabled state of the
            ' enterprise controls.
            mblnLoading = False

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function
#End Region

#Region "Private Mehods  ********************************************************"
    Private Sub Form_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        ' Highlighting is turned on once the form is shown, linking btnSelectAll to the checkbox
        ' column of the grid.
        flxMain.agxTurnOnHighlighting(btnSelectAll, menmCols.intSelected)
    End Sub
    Private Sub ShowHidePreferences()
        ' With enterprises turned off, the checkbox is also unchecked, so Generate reads
        ' blnUseEnterprises as False and never filters by enterprise.
        If Not mgrGXPreferences.Settings.ShowEnterprises Then
            chkUseEnterprises.Checked = False
            chkUseEnterprises.Visible = False
            flxMain.Visible = False
            btnSelectAll.Visible = False
            lblEnterpriseHeader.Visible = False
        End If
    End Sub

    Private Sub SetGUIStrings()

        lblReportType.agxText = utlMsg.GetString(1963400865, "", "", "")
        lblReportStyle.agxText = utlMsg.GetString(-1976474592, "", "", "")
        grpAcctMethod.Text = utlMsg.GetString(-214095299, "", "", "")
        optAccrual.Text = utlMsg.GetString(-2006231636, "", "", "")
        optCash.Text = utlMsg.GetString(-1492780840, "", "", "")
        ' grpDateNew and grpDate get the same caption, because cboReportStyle_AEModified shows
        ' only one of them at a time.
        grpDateNew.Text = utlMsg.GetString(-1902590565, "", "", "")
        grpDate.Text = utlMsg.GetString(-1902590565, "", "", "")
        optQtr1.Text = utlMsg.GetString(-1177595572, "", "", "")
        optQtr2.Text = utlMsg.GetString(-1177595569, "", "", "")
        optQtr3.Text = utlMsg.GetString(-1177595570, "", "", "")
        optQtr4.Text = utlMsg.GetString(-1177595575, "", "", "")
        grpDepreciation.Text = utlMsg.GetString(-1316585564, "", "", "")
        optUser.Text = utlMsg.GetString(-151479569, "", "", "")
        optMaximum.Text = utlMsg.GetString(-1481198582, "", "", "")
        optNone.Text = utlMsg.GetString(978078402, "", "", "")
        optAllPeriods.Text = utlMsg.GetString(1390669328, "", "", "")
        lblEnterpriseHeader.Text = utlMsg.GetString(514892481, "", "", "")
        chkUseEnterprises.Text = utlMsg.GetString(-737637155, "", "", "")
        btnSelectAll.Text = utlMsg.GetString(2143106574, "", "", "")
    End Sub

    ''' <summary>
    ''' Fills the report type list with its four types, then builds the style list for whichever
    ''' type the combo now holds.
    ''' </summary>
    Private Sub LoadCombos()
        Dim lstItems As New List(Of GARDENIA.AEListItemInteger)

        lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportType.Summary, utlMsg.GetString(724406405, "", "", "")))
        lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportType.Detail, utlMsg.GetString(-1420783098, "", "", "")))
        lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportType.LineChart, utlMsg.GetString(1875741779, "", "", "")))
        lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportType.BarChart, utlMsg.GetString(544719478, "", "", "")))
        cboReportType.AESetup(lstItems, True)

        ' The style list depends on the type, so it must be built after cboReportType has a value.
        LoadStyleCombo(cboReportType.AEValue)

    End Sub

    ''' <summary>
    ''' Rebuilds cboReportStyle with the styles valid for the given report type. A type not matched
    ''' below leaves the list empty.
    ''' </summary>
    Private Sub LoadStyleCombo(ByVal intReportType As mgrGXStatic.genmIncExpReportType)
        Dim lstItems As New List(Of GARDENIA.AEListItemInteger)

        Select Case intReportType
            ' Table reports, both summary and detail, offer General and FiveYear. They also offer
            ' Enterprise, but only when enterprises are enabled in preferences.
            Case mgrGXStatic.genmIncExpReportType.Detail, mgrGXStatic.genmIncExpReportType.Summary
                lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportStyle.General, utlMsg.GetString(-1071061069, "", "", "")))
                lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportStyle.FiveYear, utlMsg.GetString(235268374, "", "", "")))
                If mgrGXPreferences.Settings.ShowEnterprises Then
                    lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportStyle.Enterprise, utlMsg.GetString(-594934224, "", "", "")))
                End If

            ' Chart reports offer General plus separate five-year income and expense styles. The
            ' Enterprise style is never offered for charts.
            Case mgrGXStatic.genmIncExpReportType.LineChart, mgrGXStatic.genmIncExpReportType.BarChart
                lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportStyle.General, utlMsg.GetString(-1071061069, "", "", "")))
                lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportStyle.FiveYearIncome, utlMsg.GetString(1503484564, "", "", "")))
                lstItems.Add(New GARDENIA.AEListItemInteger(mgrGXStatic.genmIncExpReportStyle.FiveYearExpense, utlMsg.GetString(-1670934679, "", "", "")))
        End Select

        cboReportStyle.AESetup(lstItems, True)

    End Sub

    ''' <summary>
    ''' Sets up the enterprise selection grid: one fixed header row, no data rows yet, and four
    ''' columns added in menmCols order.
    ''' </summary>
    Private Sub FormatGrid()

        With flxMain
            .agxInitializeGrid()
            .agxSelectionOff()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            ' Columns added with width 0 and visibility False hold the ID and the enterprise
            ' object. The user sees only the checkbox and the name.
            .agxExtendLastCol = True

            'IDs
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
            'selected
            .agxAddCol(agxFlexGrid.meStyle.iCheckBox, String.Empty, 20, True)
            'enterprise name
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(2112292390, "", "", ""), 85, True)
            'unsorted enterprise
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
        End With

    End Sub

    ''' <summary>
    ''' Loads the period selector and fills the grid with the enterprises that can be chosen.
    ''' </summary>
    Private Sub FillGrid()

        ' Links the period grid to the start and end date boxes and to the all-periods and quarter
        ' option buttons.
        cflxMonths.agxInitializeGrid(txtStartDate, txtEndDate, optAllPeriods, optQtr1, optQtr2, optQtr3, optQtr4)

        'get enterprise data
        Dim lstEnterprises As List(Of clsGXEnterprises) = mgrGXEnterprises.GetListActive()
        ' Only active enterprises with at least one split are listed. For example, an active
        ' enterprise with a split count of 0 never appears in the grid.
        Dim lstEnterprisesWithSplits As New List(Of clsGXEnterprises)
        For Each objEnterprise As clsGXEnterprises In lstEnterprises
            If mgrGXEnterprises.GetSplitCountByEnterpriseID(objEnterprise.EnterpriseID) > 0 Then
                lstEnterprisesWithSplits.Add(objEnterprise)
            End If
        Next

        'fill grid

        Dim intRow As Integer
        With flxMain
            ' Redraw stays off while the rows are added and is turned back on after the last row.
            .agxRedrawOff()
            .agxClearRows()

            For Each objEnterprise As clsGXEnterprises In lstEnterprisesWithSplits

                intRow = .agxAddRow()
                .Item(intRow, menmCols.intID) = objEnterprise.EnterpriseID
                ' Every enterprise starts checked, so by default all listed enterprises are
                ' selected.
                .agxSetCellCheck(intRow, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Checked)
                .Item(intRow, menmCols.intEnterprise) = objEnterprise.Description
                ' The whole enterprise object is kept in the hidden column so
                ' GetSelectedEnterprises can return it without a second lookup.
                .Item(intRow, menmCols.intObj) = objEnterprise

            Next
            .agxRedrawOn()
        End With


    End Sub

    ''' <summary>
    ''' Validates the dialog's inputs and calls one builder. It returns that builder's result, or
    ''' False when a check fails or when no branch matches.
    ''' </summary>
    Public Overrides Function Generate() As Boolean

        ' The selection is read from the grid even when enterprises are not used; the builders
        ' then ignore it, except GenerateEnterpriseReport.
        Dim lstEnterprises As List(Of clsGXEnterprises) = GetSelectedEnterprises()
        Dim lstInvAdjustmentAccountIDs As List(Of String) = mgrGXAccounts.GetInventoryAdjustmentAccountIDs()
        ' The capital gains and capital loss account IDs are added to the inventory adjustment ID
        ' list, and the combined list goes to every builder.
        lstInvAdjustmentAccountIDs.Add(mgrGXMandatoryAccountSettings.Settings().CapitalGainsAccountID)
        lstInvAdjustmentAccountIDs.Add(mgrGXMandatoryAccountSettings.Settings().CapitalLossAccountID)
        Dim blnUseEnterprises As Boolean = chkUseEnterprises.AEValue
        ' Starts as the current fiscal year. The date-range branch below replaces it with the year
        ' that holds the chosen end date.
        Dim objCurrentYear As clsGXFiscalYears = mgrGXFiscalYears.GetCurrentFiscalYear()
        Dim dteStartDate As DateTime
        Dim dteEndDate As DateTime

        'check dates and years

        'only do this if we select dates from the fiscal year
        ' dateFrom and dateTo will be hidden so user cant change so it is ok
        If (Not cboReportStyle.AEValue = mgrGXStatic.genmIncExpReportStyle.General) And (Not cboReportStyle.AEValue = mgrGXStatic.genmIncExpReportStyle.Enterprise) Then

            'confirm date ranges
            If txtStartDate.AEValue > txtEndDate.AEValue Then
                ' Raised when the start date is later than the end date, for the FiveYear and
                ' five-year chart styles, which use the txtStartDate and txtEndDate boxes.
                glbError.SetError(1669250650, "", "", "")
                ' The start date is pulled back to the end date so the fields are valid the next
                ' time the user generates.
                txtStartDate.AEValue = txtEndDate.AEValue
                Return False
            End If

            dteStartDate = txtStartDate.AEValue
            dteEndDate = txtEndDate.AEValue
        Else

            'confirm date ranges
            If AgxDateRange1.agxDateFrom > AgxDateRange1.agxDateTo Then
                ' General and Enterprise styles take their dates from AgxDateRange1. The same
                ' start-after-end rule applies here, but the fields are left as they are.
                glbError.SetError(1669250650, "", "", "")
                Return False
            End If

            dteStartDate = AgxDateRange1.agxDateFrom
            dteEndDate = AgxDateRange1.agxDateTo
            ' The fiscal year is looked up from the end date. For example, an end date inside the
            ' previous fiscal year makes every later step use that year.
            objCurrentYear = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dteEndDate)
            ' A missing fiscal year stops the General style but not the Enterprise style, because
            ' GenerateEnterpriseReport does not take a fiscal year.
            If objCurrentYear Is Nothing AndAlso Not cboReportStyle.AEValue = mgrGXStatic.genmIncExpReportStyle.Enterprise Then
                utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                Return False
            End If

        End If
        'check enterprises and generate

        If blnUseEnterprises Then

            ' CheckEnterprises runs only when enterprises are used. If it returns False, the
            ' pending error is cleared before the method stops.
            If Not CheckEnterprises() Then
                glbError.ClearError()
                Return False
            End If

        End If


        'run
        If Not (cboReportType.AEValue = mgrGXStatic.genmIncExpReportType.BarChart Or cboReportType.AEValue = mgrGXStatic.genmIncExpReportType.LineChart) Then

            If blnUseEnterprises Then

                ' Table reports filtered by enterprise need at least one checked row. Chart
                ' reports skip this check.
                If lstEnterprises.Count = 0 Then
                    utlMsg.ShowMessage(210883464, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                    Return False
                End If

            End If

            'rates
            Dim strRate As String
            ' The rate code is derived from the option buttons: Maximum gives "M", User gives "U",
            ' and anything else, including None, gives "N".
            If optMaximum.Checked Then
                strRate = "M"
            ElseIf optUser.Checked Then
                strRate = "U"
            Else
                strRate = "N"
            End If

            ' A style that matches none of these cases falls through, and the function returns its
            ' default value, False.
            Select Case cboReportStyle.AEValue
                Case mgrGXStatic.genmIncExpReportStyle.General
                    Return GenerateCurrentYearReport(strRate, dteStartDate, dteEndDate, objCurrentYear, blnUseEnterprises, lstEnterprises, lstInvAdjustmentAccountIDs)

                Case mgrGXStatic.genmIncExpReportStyle.FiveYear
                    Return GenerateFiveYearReport(strRate, dteStartDate, dteEndDate, objCurrentYear, blnUseEnterprises, lstEnterprises, lstInvAdjustmentAccountIDs)

                Case mgrGXStatic.genmIncExpReportStyle.Enterprise
                    ' The Enterprise style takes neither the rate code nor the fiscal year, and it
                    ' always filters by the selected enterprises.
                    Return GenerateEnterpriseReport(dteStartDate, dteEndDate, lstEnterprises, lstInvAdjustmentAccountIDs)
            End Select
        Else

            Select Case cboReportStyle.AEValue
                Case mgrGXStatic.genmIncExpReportStyle.FiveYearIncome, mgrGXStatic.genmIncExpReportStyle.FiveYearExpense
                    ' Five-year chart styles work on period numbers taken from the two dates
                    ' instead of on the dates themselves.
                    Dim intFirstPeriod As Integer = mgrGXFiscalYears.GetPeriodForDateFix(dteStartDate)
                    Dim intLastPeriod As Integer = mgrGXFiscalYears.GetPeriodForDateFix(dteEndDate)

                    Return GenerateChartFiveYearReport(intFirstPeriod, intLastPeriod, objCurrentYear, blnUseEnterprises, lstEnterprises, lstInvAdjustmentAccountIDs)

                Case Else
                    ' Any other chart style, which from LoadStyleCombo can only be General, builds
                    ' a single-range chart.
                    Return GenerateChartIEReport(dteStartDate, dteEndDate, objCurrentYear, blnUseEnterprises, lstEnterprises, lstInvAdjustmentAccountIDs)

            End Select

        End If


    End Function

    ''' <summary>
    ''' Returns True when the income and expense account check passes. Otherwise it asks the user
    ''' whether to continue anyway.
    ''' </summary>
    Private Function CheckEnterprises() As Boolean

        'make sure each account has an enterprise
        If mgrGXAccounts.CheckAccountsIncomeExpenseNoEnterprises() Then
            Return True
        End If

        ' The dialog is created from the current error and offers OK, Cancel and a link to the
        ' chart of accounts. The Using block disposes it after use.
        Using objMessage As New frmMessage

        objMessage.AESetupFromError()
        objMessage.AEAddButtonOK()
        objMessage.AEAddButtonCancel()
        objMessage.AEAddLink(utlMsg.GetString(413993723, "", "", ""), mgrGXObserver.enmObserverLaunch.ChartOfAccounts)

        ' OK continues generating despite the warning.
        If objMessage.ShowDialog = DialogResult.OK Then
            Return True
        Else
            ' Any result other than OK opens the linked chart of accounts and stops generating.
            objMessage.AEFireLink()
            Return False
        End If
        End Using


    End Function

    ''' <summary>
    ''' Builds the single-period income and expense report. For cash accounting it adds inventory
    ''' adjustments for the fiscal year and the one before it; for accrual accounting it adds a
    ''' total drawn from balances.
    ''' </summary>
    Private Function GenerateCurrentYearReport(ByVal strRate As String, ByVal dteStartDate As Date, ByVal dteEndDate As Date, ByVal objYear As clsGXFiscalYears, ByVal blnUseEnterprises As Boolean, ByVal lstSelectedEnterprises As List(Of clsGXEnterprises), ByVal lstInvAdjustAccountIDs As List(Of String)) As Boolean

        ' Balances are keyed by account ID for the chosen range, and later lines look up accounts
        ' in this dictionary by key. Those keys must be present, or the lookup throws.
        Dim dicBal As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalancesCash(dteStartDate, dteEndDate)

        'rebuild list using linq
        Dim lstData As List(Of clsGXAccountBalance) = _
            utlRptLinq.GetReportData_IncomeExpenseGeneral(dteStartDate, dteEndDate, cboReportType.AEValue = mgrGXStatic.genmIncExpReportType.Detail, _
                                                          optCash.Checked, If(blnUseEnterprises = False, Nothing, lstSelectedEnterprises.ConvertAll(Of String)(Function(e) e.EnterpriseID)), _
                                                          lstInvAdjustAccountIDs)

        ' An empty or missing data list shows the same message as a missing fiscal year and builds
        ' no report.
        If lstData Is Nothing OrElse lstData.Count = 0 Then
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If

        Dim rptNew As New rptIncomeExpense
        rptNew.DataSource = lstData

        If optCash.Checked Then
            rptNew.AccountingMethod = utlMsg.GetString(393799200, "", "", "")
            rptNew.IsCashAccounting = True
            'Inventory Adjustments
            Dim objCurOpt As clsGXOptionalMandatoryInventoryAdjustments = mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(objYear.FiscalYearID)
            If IsNothing(objCurOpt) Then
                rptNew.OptCurInvAdj = Decimal.Zero
                rptNew.MandCurInvAdj = Decimal.Zero
            Else
                rptNew.OptCurInvAdj = objCurOpt.OptionalInventoryAdjustmentAmount
                rptNew.MandCurInvAdj = objCurOpt.MandatoryInventoryAdjustmentAmount
            End If
            objCurOpt = Nothing

            ' The previous fiscal year is taken from objYear, and its FiscalYearID is read
            ' directly, so a previous year must exist.
            Dim objPrvOpt As clsGXOptionalMandatoryInventoryAdjustments = _
                mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(mgrGXFiscalYears.GetPreviousFiscalYear(objYear).FiscalYearID)
            If IsNothing(objPrvOpt) Then
                rptNew.OptPrvInvAdj = Decimal.Zero
                rptNew.MandPrvInvAdj = Decimal.Zero
            Else
                rptNew.OptPrvInvAdj = objPrvOpt.OptionalInventoryAdjustmentAmount
                rptNew.MandPrvInvAdj = objPrvOpt.MandatoryInventoryAdjustmentAmount
            End If
            objPrvOpt = Nothing

            'Gain/loss
            Dim objSettings As clsGXMandatoryAccountSettings = mgrGXMandatoryAccountSettings.Settings
            ' Cash reports take capital gain and capital loss from CashBalance, while accrual
            ' reports below use Balance.
            rptNew.CapitalGainIncome = dicBal(objSettings.CapitalGainsAccountID).CashBalance
            rptNew.CapitalLossExpense = dicBal(objSettings.CapitalLossAccountID).CashBalance
            objSettings = Nothing
            rptNew.WarningMessage = utlMsg.GetString(-408640088, "", "", "") & vbNewLine & utlMsg.GetString(-811924615, "", "", "") & vbNewLine & utlMsg.GetString(754159326, "", "", "")
        Else
            ' The accrual branch zeroes the four cash-only adjustment fields and instead computes
            ' one combined InventoryAdjustment.
            rptNew.AccountingMethod = utlMsg.GetString(1638515908, "", "", "")
            rptNew.IsCashAccounting = False
            rptNew.OptCurInvAdj = Decimal.Zero
            rptNew.MandCurInvAdj = Decimal.Zero
            rptNew.OptPrvInvAdj = Decimal.Zero
            rptNew.MandPrvInvAdj = Decimal.Zero
            'Inventory Adjustments
            Dim decInvAdjustment As Decimal = 0D
            ' Accounts of type "J" are read here, and their balances are summed into
            ' decInvAdjustment.
            Dim lstAccounts As List(Of clsGXAccounts) = mgrGXAccounts.GetAccountsByType("J", True)

            If blnUseEnterprises Then
                For Each objEnterprise In lstSelectedEnterprises
                    For Each objAccount In lstAccounts
                        Dim objSplits As clsGXEnterpriseSplits = prvGXEnterpriseSplits.GetByKey(objAccount.AccountID, objEnterprise.EnterpriseID)
                        If objSplits IsNot Nothing Then
                            ' The balance is weighted by the enterprise's split percent. For
                            ' example, a balance of 1000 with a split of 25 adds 250. An account
                            ' with no split for an enterprise adds nothing for it.
                            decInvAdjustment += dicBal(objAccount.AccountID).Balance * (objSplits.Percent / 100)
                        End If
                    Next
                Next
            Else
                For Each objAccount In lstAccounts
                    ' Without enterprises, each account's full balance is added.
                    decInvAdjustment += dicBal(objAccount.AccountID).Balance
                Next
            End If

            rptNew.InventoryAdjustment = decInvAdjustment

            'Gain/loss
            Dim objSettings As clsGXMandatoryAccountSettings = mgrGXMandatoryAccountSettings.Settings
            rptNew.CapitalGainIncome = dicBal(objSettings.CapitalGainsAccountID).Balance
            rptNew.CapitalLossExpense = dicBal(objSettings.CapitalLossAccountID).Balance
            objSettings = Nothing
            rptNew.WarningMessage = utlMsg.GetString(-408640087, "", "", "") & vbNewLine & utlMsg.GetString(-811924614, "", "", "") & vbNewLine & utlMsg.GetString(754159327, "", "", "")

        End If
        'Deprecaition Expense
        utlRptLinq.GetDepreciationExpense(strRate, objYear.FiscalYearID, rptNew.DepreciationExp, rptNew.DepExp10_1)

        'Add some generic data fields
        rptNew.EnterpriseNames = If(blnUseEnterprises, GetEnterpriseNamesList(lstSelectedEnterprises), String.Empty)

        ' MinDate and MaxDate are the exact chosen range, and IsDetail follows the report type
        ' combo.
        rptNew.DateString = utlReport.DateRange(dteStartDate, dteEndDate)
        rptNew.MinDate = dteStartDate
        rptNew.MaxDate = dteEndDate
        rptNew.IsDetail = (cboReportType.AEValue = mgrGXStatic.genmIncExpReportType.Detail)

        mfrmReportViewer.SetActiveReport(rptNew, utlMsg.GetString(-887078551, "", "", ""))

        Return mfrmReportViewer.HasContent
    End Function

    ''' <summary>
    ''' Builds the five-year table report. For cash accounting it fills two five-element arrays,
    ''' OptInvAdj and MandInvAdj, with inventory adjustment changes year by year.
    ''' </summary>
    Private Function GenerateFiveYearReport(ByVal strRate As String, ByVal dteStartDate As Date, ByVal dteEndDate As Date, ByVal objYear As clsGXFiscalYears, ByVal blnUseEnterprises As Boolean, ByVal lstSelectedEnterprises As List(Of clsGXEnterprises), ByVal lstInvAdjustAccountIDs As List(Of String)) As Boolean

        ' Five elements, indexes 0 to 4, one per year. They stay zero under accrual accounting.
        Dim decOpt(4) As Decimal
        Dim decMand(4) As Decimal

        mgrGXBalances.GetAccountBalances(dteStartDate, dteEndDate)

        'rebuild list using linq
        Dim lstData As List(Of clsLinqIncExp5Year) = _
            utlRptLinq.GetReportData_IncomeExpense5Year(dteStartDate, dteEndDate, cboReportType.AEValue = mgrGXStatic.genmIncExpReportType.Detail, _
                                                         optCash.Checked, If(blnUseEnterprises = False, Nothing, lstSelectedEnterprises.ConvertAll(Of String)(Function(e) e.EnterpriseID)), _
                                                         lstInvAdjustAccountIDs)

        If lstData Is Nothing OrElse lstData.Count = 0 Then
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If

        Dim rptNew As New rptIncomeExpense5Year

        rptNew.DataSource = lstData

        'Deprecaition Expense
        Dim decDepreciationTotal As Decimal = utlRptLinq.GetDepreciationExpenseTotal(strRate, objYear.FiscalYearID)

        If optCash.Checked Then
            rptNew.AccountingMethod = utlMsg.GetString(393799200, "", "", "")
            rptNew.IsCashAccounting = True

            'Inventory Adjustments
            Dim cur As clsGXOptionalMandatoryInventoryAdjustments = _
                            mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(objYear.FiscalYearID)

            Dim prv As clsGXOptionalMandatoryInventoryAdjustments
            ' i counts back from the report year. Element i - 1 holds cur minus prv, where cur is
            ' the year after prv.
            For i As Integer = 1 To 5
                ' The fiscal year is located as at the report year's end moved back i years.
                Dim objCurrentTemp As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(objYear.FiscalYearEnd.AddYears(-i))
                If objCurrentTemp Is Nothing Then

                    If cur Is Nothing Then
                        ' With no earlier fiscal year, the element takes cur's amounts, or zero
                        ' when cur is missing. Setting cur to Nothing then keeps later differences
                        ' from reusing those amounts.
                        decMand(i - 1) = Decimal.Zero
                        decOpt(i - 1) = Decimal.Zero
                    Else
                        decMand(i - 1) = cur.MandatoryInventoryAdjustmentAmount
                        decOpt(i - 1) = cur.OptionalInventoryAdjustmentAmount
                    End If
                    cur = Nothing
                    Continue For
                End If

                ' A missing record for the earlier year means its amounts are treated as zero.
                prv = mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(objCurrentTemp.FiscalYearID)
                If prv Is Nothing Then
                    'its ok to have nothing in the previous year as they didnt have it when we started to track 
                    'so just use what is this year

                    If cur Is Nothing Then
                        decMand(i - 1) = Decimal.Zero
                        decOpt(i - 1) = Decimal.Zero
                    Else
                        decMand(i - 1) = cur.MandatoryInventoryAdjustmentAmount
                        decOpt(i - 1) = cur.OptionalInventoryAdjustmentAmount
                    End If
                Else

                    If cur Is Nothing Then
                        decMand(i - 1) = -prv.MandatoryInventoryAdjustmentAmount
                        decOpt(i - 1) = -prv.OptionalInventoryAdjustmentAmount
                    Else
                        ' Example: mandatory 500 in the current year and 300 in the prior year
                        ' gives 200 for element 0. cur then becomes the prior year, so a
                        ' next-earlier 100 gives 200 for element 1.
                        decMand(i - 1) = cur.MandatoryInventoryAdjustmentAmount - prv.MandatoryInventoryAdjustmentAmount
                        decOpt(i - 1) = cur.OptionalInventoryAdjustmentAmount - prv.OptionalInventoryAdjustmentAmount
                    End If
                End If
                ' Moves back one year, so the next pass compares this earlier year with the one
                ' before it.
                cur = prv

            Next

            rptNew.WarningMessage = utlMsg.GetString(-408640088, "", "", "") & vbNewLine & utlMsg.GetString(-811924615, "", "", "") & vbNewLine & utlMsg.GetString(754159326, "", "", "")
        Else

            ' Accrual reports leave both arrays at zero and only set the method text and warning.
            rptNew.AccountingMethod = utlMsg.GetString(1638515908, "", "", "")
            rptNew.IsCashAccounting = False

            rptNew.WarningMessage = utlMsg.GetString(-408640087, "", "", "") & vbNewLine & utlMsg.GetString(-811924614, "", "", "") & vbNewLine & utlMsg.GetString(754159327, "", "", "")

        End If

        'add some generic data fields
        If dteStartDate.Month = 1 And dteEndDate.Month = 12 Then
            ' A January to December span needs no month label. Any other span is shown as the two
            ' month names, for example "April - September".
            rptNew.DateString = String.Empty
        Else
            rptNew.DateString = Format(dteStartDate, "MMMM") & " - " & Format(dteEndDate, "MMMM")
        End If
        rptNew.FiscalYear = objYear.FiscalYearEnd.Year
        rptNew.EnterpriseNames = If(blnUseEnterprises, GetEnterpriseNamesList(lstSelectedEnterprises), String.Empty)
        rptNew.DepreciationExpense = decDepreciationTotal
        rptNew.OptInvAdj = decOpt
        rptNew.MandInvAdj = decMand
        ' The lower bound is moved back four years, so with the end date the report spans five
        ' years.
        rptNew.MinDate = dteStartDate.AddYears(-4)
        rptNew.MaxDate = dteEndDate
        rptNew.IsDetail = (cboReportType.AEValue = mgrGXStatic.genmIncExpReportType.Detail)

        mfrmReportViewer.SetActiveReport(rptNew, utlMsg.GetString(908277825, "", "", ""))

        Return mfrmReportViewer.HasContent

    End Function

    ''' <summary>
    ''' Builds the side-by-side enterprise report for at most five enterprises. It always filters by
    ''' the selected enterprises, whether or not the checkbox is set.
    ''' </summary>
    Private Function GenerateEnterpriseReport(ByVal dteStartDate As Date, ByVal dteEndDate As Date, ByVal lstSelectedEnterprises As List(Of clsGXEnterprises), ByVal lstInvAdjustAccountIDs As List(Of String)) As Boolean
        Dim strNames(4) As String

        'due to length, only allow 5 enterprises
        If lstSelectedEnterprises.Count > 5 Then
            ' Six or more selected enterprises show a message and build no report.
            utlMsg.ShowMessage(-1986409782, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If

        'assemble data
        Dim lstData As List(Of clsLinqIncExpEnterprise) = _
                    utlRptLinq.GetReportData_IncomeExpenseEnterprises(dteStartDate, dteEndDate, cboReportType.AEValue = mgrGXStatic.genmIncExpReportType.Detail, _
                                                         optCash.Checked, lstSelectedEnterprises.ConvertAll(Of String)(Function(e) e.EnterpriseID), lstInvAdjustAccountIDs)


        If lstData Is Nothing OrElse lstData.Count = 0 Then
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If

        'run
        Dim rptNew As New rptIncomeExpenseEnterprise


        If optCash.Checked Then
            rptNew.AccountingMethod = utlMsg.GetString(393799200, "", "", "")
            rptNew.IsCash = True
        Else
            rptNew.AccountingMethod = utlMsg.GetString(1638515908, "", "", "")
            rptNew.IsCash = False
        End If

        ' The report receives enterprise names as a list, one per column, unlike the other
        ' builders, which pass one comma-joined string.
        rptNew.EnterpriseNames = lstSelectedEnterprises.ConvertAll(Of String)(Function(e) e.Description)
        rptNew.IsDetail = cboReportType.AEValue = mgrGXStatic.genmIncExpReportType.Detail
        rptNew.DateString = utlReport.DateRange(dteStartDate, dteEndDate)
        rptNew.MinDate = dteStartDate
        rptNew.MaxDate = dteEndDate
        rptNew.DataSource = lstData

        mfrmReportViewer.SetActiveReport(rptNew, utlMsg.GetString(-747701034, "", "", ""))

        Return mfrmReportViewer.HasContent

    End Function
    ''' <summary>
    ''' Builds a chart for one date range. utlRptCharts draws the image from the type, the style and
    ''' the data.
    ''' </summary>
    Private Function GenerateChartIEReport(ByVal dteStartDate As Date, ByVal dteEndDate As Date, ByVal objYear As clsGXFiscalYears, ByVal blnUseEnterprises As Boolean, ByVal lstSelectedEnterprises As List(Of clsGXEnterprises), ByVal lstInvAdjustAccountIDs As List(Of String)) As Boolean

        Dim lstData As List(Of clsLinqIncExpChart) = _
            utlRptLinq.GetReportData_IncomeExpenseChart(dteStartDate, dteEndDate, objYear, optCash.Checked, _
                                                        If(blnUseEnterprises = False, Nothing, lstSelectedEnterprises.ConvertAll(Of String)(Function(e) e.EnterpriseID)), _
                                                        lstInvAdjustAccountIDs)

        ' No rows means no chart. The user sees the same no-data message as the table reports.
        If lstData.Count <= 0 Then
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If

        Dim rptNew As New rptIncomeExpenseChart

        If optCash.Checked Then
            rptNew.AccountingMethod = utlMsg.GetString(393799200, "", "", "")
            rptNew.IsCashAccounting = True
        Else
            rptNew.AccountingMethod = utlMsg.GetString(1638515908, "", "", "")
            rptNew.IsCashAccounting = False
        End If

        rptNew.ReportStyle = cboReportStyle.AEValue
        rptNew.EnterpriseNames = If(blnUseEnterprises, GetEnterpriseNamesList(lstSelectedEnterprises), String.Empty)
        rptNew.DateStr = utlReport.DateRange(dteStartDate, dteEndDate)
        ' The image is built from both combos, so a line chart and a bar chart with the same data
        ' differ only here.
        rptNew.Image = utlRptCharts.CreateChart(cboReportType.AEValue, cboReportStyle.AEValue, lstData)

        mfrmReportViewer.SetActiveReport(rptNew, utlMsg.GetString(-496149173, "", "", ""))

        Return mfrmReportViewer.HasContent

    End Function

    ''' <summary>
    ''' Builds a five-year income or expense chart from a period range. The style chooses income
    ''' when it is FiveYearIncome and expense otherwise.
    ''' </summary>
    Private Function GenerateChartFiveYearReport(ByVal intFirstPeriod As Integer, ByVal intLastPeriod As Integer, ByVal objYear As clsGXFiscalYears, ByVal blnUseEnterprises As Boolean, ByVal lstSelectedEnterprises As List(Of clsGXEnterprises), ByVal lstInvAdjustAccountIDs As List(Of String)) As Boolean

        Dim lstData As List(Of clsLinqIncExp5YearChart) = _
            utlRptLinq.GetReportData_IncomeExpense5YearChart(intFirstPeriod, intLastPeriod, optCash.Checked, cboReportStyle.AEValue = mgrGXStatic.genmIncExpReportStyle.FiveYearIncome, _
                                                        If(blnUseEnterprises = False, Nothing, lstSelectedEnterprises.ConvertAll(Of String)(Function(e) e.EnterpriseID)), _
                                                        lstInvAdjustAccountIDs)

        If lstData.Count <= 0 Then
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If

        Dim rptNew As New rptIncomeExpenseChart

        If optCash.Checked Then
            rptNew.AccountingMethod = utlMsg.GetString(393799200, "", "", "")
            rptNew.IsCashAccounting = True
        Else
            rptNew.AccountingMethod = utlMsg.GetString(1638515908, "", "", "")
            rptNew.IsCashAccounting = False
        End If

        ' The header shows the fiscal year's drop-down text rather than a date range.
        rptNew.DateStr = objYear.DropDownString
        rptNew.ReportStyle = cboReportStyle.AEValue
        rptNew.EnterpriseNames = If(blnUseEnterprises, GetEnterpriseNamesList(lstSelectedEnterprises), String.Empty)
        rptNew.Image = utlRptCharts.CreateChart(cboReportType.AEValue, cboReportStyle.AEValue, lstData)

        mfrmReportViewer.SetActiveReport(rptNew, utlMsg.GetString(-821291501, "", "", ""))

        Return mfrmReportViewer.HasContent

    End Function

    ''' <summary>
    ''' Returns the enterprise objects of every checked grid row, in grid order. The list is empty
    ''' when nothing is checked.
    ''' </summary>
    Private Function GetSelectedEnterprises() As List(Of clsGXEnterprises)
        Dim objEnterprise As clsGXEnterprises
        Dim lstSelected As New List(Of clsGXEnterprises)

        With flxMain
            For intRow As Integer = .agxFirstRow To .agxLastRow
                If .agxGetCellCheck(intRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                    ' The object stored by FillGrid in the hidden column is cast back; no database
                    ' lookup is needed.
                    objEnterprise = CType(.Item(intRow, menmCols.intObj), clsGXEnterprises)
                    lstSelected.Add(objEnterprise)
                End If
            Next
        End With

        Return lstSelected
    End Function

    ''' <summary>
    ''' Returns a comma-separated list of enterprise names
    ''' </summary>
    Private Function GetEnterpriseNamesList(ByVal lstSelectedEnterprises As List(Of clsGXEnterprises)) As String
        ' Example: enterprises described as "Corn" and "Hogs" give "Corn, Hogs". An empty list
        ' gives an empty string.
        Return String.Join(", ", lstSelectedEnterprises.ConvertAll(Of String)(Function(e) e.Description).ToArray)
    End Function

#End Region

#Region "Control Events   ********************************************************"

    ''' <summary>
    ''' Shows the depreciation options only for table reports and rebuilds the style list for the
    ''' new type.
    ''' </summary>
    Private Sub cboReportType_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReportType.AEModified
        Select Case cboReportType.AEValue
            Case mgrGXStatic.genmIncExpReportType.LineChart, mgrGXStatic.genmIncExpReportType.BarChart
                grpDepreciation.Visible = False
            Case Else
                grpDepreciation.Visible = True
        End Select

        ' The current style is saved before the list is rebuilt, and restoring it is only
        ' attempted. For example, General exists for both tables and charts, but FiveYear has no
        ' match in the chart list.
        Dim intLast As Integer = cboReportStyle.AEValue
        LoadStyleCombo(cboReportType.AEValue)
        cboReportStyle.AETrySet(intLast)

    End Sub

    ''' <summary>
    ''' Switches which date group and depreciation options are visible for the chosen style.
    ''' </summary>
    Private Sub cboReportStyle_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboReportStyle.AEModified
        Select Case cboReportStyle.AEValue
            Case mgrGXStatic.genmIncExpReportStyle.FiveYearIncome, mgrGXStatic.genmIncExpReportStyle.FiveYearExpense
                ' Five-year styles use the fiscal-year date group. Enterprise and General use the
                ' date-range group. Depreciation shows only for General and FiveYear.
                grpDate.Visible = True
                grpDateNew.Visible = False
                grpDepreciation.Visible = False
            Case mgrGXStatic.genmIncExpReportStyle.Enterprise
                grpDate.Visible = False
                grpDateNew.Visible = True
                grpDepreciation.Visible = False
            Case mgrGXStatic.genmIncExpReportStyle.FiveYear
                grpDate.Visible = True
                grpDateNew.Visible = False
                grpDepreciation.Visible = True
            Case Else

                grpDate.Visible = False
                grpDateNew.Visible = True
                grpDepreciation.Visible = True

        End Select


        ' Choosing the Enterprise style toggles the select-all state of the grid rather than
        ' setting it, so the result depends on the current selection.
        If cboReportStyle.AEValue = mgrGXStatic.genmIncExpReportStyle.Enterprise Then
            flxMain.agxSelectAllToggle()
        End If


    End Sub

    Private Sub chkUseEnterprises_agxCheckedChanged(sender As Object, e As EventArgs) Handles chkUseEnterprises.AEModified
        ' The split group, the select-all button and the grid follow the checkbox only after
        ' loading; during InitializeReport they keep the states set there.
        If Not mblnLoading Then
            grpEntSplit.Enabled = chkUseEnterprises.AEValue
            btnSelectAll.Enabled = chkUseEnterprises.AEValue
            flxMain.Enabled = chkUseEnterprises.AEValue
        End If
    End Sub

#End Region

End Class
