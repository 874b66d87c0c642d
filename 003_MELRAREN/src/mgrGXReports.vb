' Builds benchmarking figures from account balances and can render each set as an ActiveReports
' document: production unit costs, average sale prices, efficiency measures, financial ratios and
' cost of production. Each Gen method rebuilds one summary list field and sets the current title.
' When asked, it also runs a report whose Document becomes CurrentDocument, and callers read the
' results through the read-only properties. Multi-year methods start at a fiscal year and walk
' back with GetPreviousFiscalYear, putting each year in a slot from 0 (starting year) to 4
' (oldest) and prepending each year's name to a comma-separated grid header. The Init methods load
' the income and expense lists, which GetIncomeTotal, GenEfficiencyMeasures and
' GenCostOfProduction read, so they must run before those methods. The chart setup methods read
' the summary lists, so they run after the matching Gen method has filled its list.
Imports GARDENIA
Imports C1.Win.C1Chart
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Export.Word
Imports GrapeCity.ActiveReports.Export.Xml
Imports GrapeCity.ActiveReports.Export.Excel
Imports GrapeCity.ActiveReports.Export.Html.Section

''' <summary>
''' Holds the results of the most recent report generation. Every Gen method overwrites its own
''' summary list and mstrCurrentTitle, and overwrites mobjCurrentDocument only when its
''' blnCreateReport argument is True, so these fields always reflect the last call of each kind.
''' </summary>
Friend Class mgrGXReports

#Region "Enums"

    ''' <summary>
    ''' The values 1 to 7 match the ratio IDs handled by the Select Case in GenFinancialRatios,
    ''' which picks each ratio's numerator and denominator.
    ''' </summary>
    Public Enum enmRatios
        intRAcidTest = 1
        intRCurrent = 2
        intRDebtStructure = 3
        intRDebtToAsset = 4
        intREquity = 5
        intRDebtToEquity = 6
        intRCapitalTurnover = 7
    End Enum

#End Region

#Region "Variables"

    ''' <summary>
    ''' Set by every Gen method when it creates a report, and by the by-account and by-enterprise
    ''' production unit costing methods as well. It is left unchanged when the by-account method
    ''' finds no rows.
    ''' </summary>
    Private mstrCurrentTitle As String

    Private mobjCurrentDataSet As DataSet = Nothing
    Private mobjCurrentDataView As DataView = Nothing
    ''' <summary>
    ''' Filled only by the Init methods. The income and expense lists are read during report
    ''' building, so the Init calls must come first.
    ''' </summary>
    Private marlAssets As List(Of clsGXAccounts)
    Private marlLiabilities As List(Of clsGXAccounts)

    ''' <summary>
    ''' Read by both GetIncomeTotal overloads to decide whether a balance belongs to an income
    ''' account, and marlExpense is the account source for the expense categories in
    ''' GenEfficiencyMeasures and GenCostOfProduction.
    ''' </summary>
    Private marlIncome As List(Of clsGXAccounts)
    Private marlExpense As List(Of clsGXAccounts)

    ''' <summary>
    ''' Shared by all three production unit costing methods, so each call replaces the rows left by
    ''' the previous one, whichever of the three made them.
    ''' </summary>
    Private mlstPUCSummary As List(Of clsLinqBenchmarking_PUC)
    Private mlstASPSummary As List(Of clsLinqBenchmarking_ASP)

    Private mlstEMSummary As List(Of clsLinqBenchmarking_EM)

    Private mlstFRSummary As List(Of clsLinqBenchmarking_FR)

    Private mlstCOPSummary As List(Of clsLinqBenchmarking_COP)

    ''' <summary>
    ''' Replaced only when a Gen method is called with blnCreateReport True. The by-account
    ''' production unit costing method sets it to Nothing when it has no rows.
    ''' </summary>
    Private mobjCurrentDocument As SectionDocument = Nothing

#End Region

#Region "Properties"

    ''' <summary>
    ''' Returns the document produced by the last report run. It can still be the document from an
    ''' earlier call, because generating data without creating a report leaves it unchanged.
    ''' </summary>
    Public ReadOnly Property CurrentDocument() As SectionDocument
        Get
            Return Me.mobjCurrentDocument
        End Get
    End Property

    Public ReadOnly Property CurrentTitle() As String
        Get
            Return mstrCurrentTitle
        End Get
    End Property

    Public ReadOnly Property CurrentDataSet() As DataSet
        Get
            Return Me.mobjCurrentDataSet
        End Get
    End Property

    Public ReadOnly Property CurrentDataView() As DataView
        Get
            Return Me.mobjCurrentDataView
        End Get
    End Property

    ''' <summary>
    ''' Looks up the table named "Table" in the current data set, and returns Nothing if the set has
    ''' no table by that name.
    ''' </summary>
    Public ReadOnly Property CurrentDataTable() As DataTable
        Get
            Return Me.mobjCurrentDataSet.Tables("Table")
        End Get
    End Property

    ''' <summary>
    ''' Returns the live list object, not a copy. A later Gen call assigns a new list to the field,
    ''' so a reference a caller already holds keeps the old rows.
    ''' </summary>
    Public ReadOnly Property lstPUCSummary() As List(Of clsLinqBenchmarking_PUC)
        Get
            Return mlstPUCSummary
        End Get
    End Property

    Public ReadOnly Property lstASPSummary() As List(Of clsLinqBenchmarking_ASP)
        Get
            Return mlstASPSummary
        End Get
    End Property

    Public ReadOnly Property lstEMSummary() As List(Of clsLinqBenchmarking_EM)
        Get
            Return mlstEMSummary
        End Get
    End Property

    Public ReadOnly Property lstFRSummary() As List(Of clsLinqBenchmarking_FR)
        Get
            Return mlstFRSummary
        End Get
    End Property

    Public ReadOnly Property lstCOPSummary() As List(Of clsLinqBenchmarking_COP)
        Get
            Return mlstCOPSummary
        End Get
    End Property

    ''' <summary>
    ''' Returns the list loaded by InitAssetAccounts, which is Nothing until that method has run.
    ''' </summary>
    Public ReadOnly Property GetAssetAccounts() As List(Of clsGXAccounts)
        Get
            Return Me.marlAssets
        End Get
    End Property

    Public ReadOnly Property GetLiabilityAccounts() As List(Of clsGXAccounts)
        Get
            Return Me.marlLiabilities
        End Get
    End Property

    Public ReadOnly Property GetIncomeAccounts() As List(Of clsGXAccounts)
        Get
            Return Me.marlIncome
        End Get
    End Property

    Public ReadOnly Property GetExpenseAccounts() As List(Of clsGXAccounts)
        Get
            Return Me.marlExpense
        End Get
    End Property

#End Region

#Region "Methods - Initialization"

    ''' <summary>
    ''' Loads all four account lists in one call. The income and expense lists in particular must be
    ''' loaded before any efficiency, ratio or cost report runs.
    ''' </summary>
    Public Sub InitAll()

        InitAssetAccounts()
        InitLiabilityAccounts()
        InitIncomeAccounts()
        InitExpenseAccounts()

    End Sub

    Public Sub InitAssetAccounts()

        ' Replaces the whole list with each call, so calling this again picks up accounts added
        ' since the last load.
        marlAssets = mgrGXAccounts.GetRptListAssets()

    End Sub

    Public Sub InitLiabilityAccounts()

        marlLiabilities = mgrGXAccounts.GetRptListLiabilities()

    End Sub

    Public Sub InitIncomeAccounts()

        marlIncome = mgrGXAccounts.GetRptAcctNoListIncome()

    End Sub

    Public Sub InitExpenseAccounts()

        marlExpense = mgrGXAccounts.GetRptAcctNoListExpense()

    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Finds how many fiscal years the list holds from the current one onward, counting the current
    ''' year itself. It returns Count minus the current year's index minus 1. For example, with six
    ''' years and the current one at index 1, it returns 6 - 1 - 1 = 4.
    ''' </summary>
    Private Function GetFiveYearsNumber() As Integer
        Dim fys = mgrGXFiscalYears.GetFiscalYears()
        For Each fy In fys
            If fy.FiscalYearID = mgrGXBusinessInformation.Settings.CurrentFiscalYearID Then
                ' The result depends on the order in which GetFiscalYears returns the years.
                ' Callers turn it into a year limit with Math.Min(4, result - 1).
                Return fys.Count - fys.IndexOf(fy) - 1
            End If
        Next
        ' Returned when no year matches CurrentFiscalYearID. Callers then get -1 from Math.Min(4,
        ' 0 - 1), and a For loop from 0 to -1 does not run.
        Return 0
    End Function

#Region "Production Unit Costing"

    ''' <summary>
    ''' Render production unit costing summary
    ''' </summary>
    ''' <param name="lstIncomeSelected"></param>
    ''' <param name="lstExpenseSelected"></param>
    ''' <param name="lstExcludes"></param>
    ''' <param name="decQuantity">Quantity</param>
    ''' <param name="strQuantityLabel">Quantity string for label</param>
    ''' <param name="blnShowFiveYear">Shows summary of five years</param>
    ''' <param name="blnUseCash">Uses cash or accrual</param>
    ''' <param name="blnCreateReport">render report now</param>
    ''' <param name="strFiscalYearID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GenProductionUnitCostingSummary(ByRef lstIncomeSelected As List(Of clsGXAccounts), ByRef lstExpenseSelected As List(Of clsGXAccounts), ByVal lstExcludes As List(Of String), ByVal decQuantity As Decimal, ByVal strQuantityLabel As String, ByVal blnShowFiveYear As Boolean, blnUseCash As Boolean, blnCreateReport As Boolean, strFiscalYearID As String) As Boolean
        ' Adds up per-unit income and per-unit expense across the selected accounts for each year,
        ' then adds a net row. The result is always three rows, and each row has one balance slot
        ' per year.
        mlstPUCSummary = New List(Of clsLinqBenchmarking_PUC)

        Dim objPUCSumI As New clsLinqBenchmarking_PUC
        Dim objPUCSumE As New clsLinqBenchmarking_PUC
        Dim decI As Decimal = 0
        Dim decE As Decimal = 0
        Dim intYears As Integer = 0

        '5 years or current fiscal year
        Dim objFY As clsGXFiscalYears = Nothing
        If blnShowFiveYear Then
            ' Caps the walk-back at index 4, which gives five years. If the fiscal-year count is 6
            ' or more, the limit is 4. If the count is 3, the limit is 2, so indexes 0 to 2 are
            ' read.
            intYears = Math.Min(4, GetFiveYearsNumber() - 1)
            objFY = mgrGXFiscalYears.GetCurrentFiscalYear()
        Else
            ' In single-year mode intYears stays 0, so the loop below runs once for the chosen
            ' fiscal year.
            objFY = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        End If

        Dim dicBalance As Dictionary(Of String, clsGXAccountBalance)
        Dim intCount As Integer = 0
        Dim strHeader As String = ""
        ' objFY keeps the starting year for the report's EndDate, while objCurrentFY steps back
        ' one year per pass.
        Dim objCurrentFY = objFY

        ' After a full loop, intCount equals intYears + 1. After Exit For, it holds the index of
        ' the last year read, and that value becomes TotalYears.
        For intCount = 0 To intYears
            'dictionary key - accountid
            'value - less information than list
            dicBalance = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, True)

            ' The totals restart for each year, because each year's sums go into their own slot
            ' through MapBalancesTo5YearObject.
            decI = 0
            decE = 0

            For Each objKvpValue As clsGXAccountBalance In dicBalance.Values
                'true if value in list
                Dim strAcctId As String = objKvpValue.AccountID
                ' A balance counts only if its type code matches, its account is in the caller's
                ' selected list, and its class code is D or S. Other class codes never add to the
                ' totals.
                If objKvpValue.TypeCode = "I" AndAlso lstIncomeSelected.Exists(Function(x) x.AccountID = strAcctId) AndAlso (objKvpValue.ClassCode = "D" Or objKvpValue.ClassCode = "S") Then
                    If decQuantity <> 0 Then
                        ' Each account is divided by the quantity and rounded before it is added.
                        ' For example, an income balance of 5000 with a quantity of 200 adds 25.
                        ' If the quantity is zero, nothing is added and no division happens.
                        decI += utlCmn.Round(objKvpValue.GetBalance(blnUseCash) / decQuantity)
                    End If
                ElseIf objKvpValue.TypeCode = "E" AndAlso lstExpenseSelected.Exists(Function(x) x.AccountID = strAcctId) AndAlso (objKvpValue.ClassCode = "D" Or objKvpValue.ClassCode = "S") AndAlso decQuantity <> 0 Then
                    decE += utlCmn.Round(objKvpValue.GetBalance(blnUseCash) / decQuantity)
                End If
            Next

            ' Year index 0 fills the current-year balance, and index 4 fills the oldest slot.
            ' Income and expense use separate objects, so their slots line up year for year.
            clsLinqBenchmarking_PUC.MapBalancesTo5YearObject(intCount, decI, objPUCSumI)
            clsLinqBenchmarking_PUC.MapBalancesTo5YearObject(intCount, decE, objPUCSumE)

            ' Prepending puts the oldest year first. If the current year is named A and the
            ' previous one B, the header becomes ", B, A", with a leading comma and space.
            strHeader = ", " & objCurrentFY.DropDownString & strHeader

            'get the next fiscal years, continue if possible
            objCurrentFY = mgrGXFiscalYears.GetPreviousFiscalYear(objCurrentFY)
            ' Stops early when there is no earlier fiscal year, so fewer than intYears + 1 years
            ' may be filled.
            If objCurrentFY Is Nothing Then
                Exit For
            End If

        Next

        ' The rows are added only after every year has been summed, so the list ends with exactly
        ' income, expense and net.
        mlstPUCSummary = New List(Of clsLinqBenchmarking_PUC)

        objPUCSumI.GroupBy = "I"
        objPUCSumI.Category = utlMsg.GetString(utlMsgBase.Reports.PUCI_Quantity, strQuantityLabel, "", "")
        objPUCSumI.GridHeader = strHeader
        ' The income and expense rows carry the same header and year count, so a grid can show
        ' them side by side.
        objPUCSumI.TotalYears = intCount
        'account name, account category name
        mlstPUCSummary.Add(objPUCSumI)

        objPUCSumE.GroupBy = "E"
        objPUCSumE.Category = utlMsg.GetString(utlMsgBase.Reports.PUCE_Quantity, strQuantityLabel, "", "")
        objPUCSumE.GridHeader = strHeader
        objPUCSumE.TotalYears = intCount
        mlstPUCSummary.Add(objPUCSumE)

        ' The net row takes income minus expense for each year slot. With 25 income and 15 expense
        ' per unit, the net is 10.
        Dim objPUCSumN = New clsLinqBenchmarking_PUC("N", utlMsg.GetString(utlMsgBase.Reports.PUCN_Quantity, strQuantityLabel, "", ""), objPUCSumI.Balance - objPUCSumE.Balance, objPUCSumI.BalanceMinus1 - objPUCSumE.BalanceMinus1, objPUCSumI.BalanceMinus2 - objPUCSumE.BalanceMinus2, objPUCSumI.BalanceMinus3 - objPUCSumE.BalanceMinus3, objPUCSumI.BalanceMinus4 - objPUCSumE.BalanceMinus4, strHeader, intCount)
        mlstPUCSummary.Add(objPUCSumN)

        ' When blnCreateReport is False, only the summary list is rebuilt, and CurrentDocument
        ' keeps its previous value.
        If blnCreateReport Then
            mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.RptProductionUnitCostingSummary, "", "", "")
            Dim rptReport As New ProductionUnitCostingSummaryReport
            rptReport.Quantity = decQuantity.ToString
            rptReport.QuantityLabel = strQuantityLabel
            rptReport.AccountingMethod = GetAccountingMethod(blnUseCash)
            rptReport.ShowFiveYear = blnShowFiveYear
            rptReport.Years = intYears
            rptReport.EndDate = objFY.FiscalYearEnd
            rptReport.DataSource = mlstPUCSummary
            rptReport.Run()
            mobjCurrentDocument = rptReport.Document
        End If

        Return True

    End Function

    Public Function GenProductionUnitCostingByAccount(ByRef lstIncomeSelected As List(Of clsGXAccounts), ByRef lstExpenseSelected As List(Of clsGXAccounts), ByVal lstExcludes As List(Of String), ByVal decQuantity As Decimal, ByVal strQuantityLabel As String, ByVal blnShowFiveYear As Boolean, blnUseCash As Boolean, blnCreateReport As Boolean, strFiscalYearID As String) As Boolean
        ' Builds one row per selected income or expense account with class code D, S or P. Each
        ' row holds the account's balance per unit for each year, so the report can list the
        ' accounts one by one, grouped into income and expense.
        mlstPUCSummary = New List(Of clsLinqBenchmarking_PUC)

        Dim objPUCSumI As New clsLinqBenchmarking_PUC
        Dim objPUCSumE As New clsLinqBenchmarking_PUC

        'for five year or current fiscal year
        Dim intYears As Integer = 0

        Dim objFY As clsGXFiscalYears = Nothing
        If blnShowFiveYear Then
            ' Uses the same five-year cap as the summary method. Each year's balances go into
            ' their own dictionary so that they can be looked up per account afterwards.
            intYears = Math.Min(4, GetFiveYearsNumber() - 1)
            objFY = mgrGXFiscalYears.GetCurrentFiscalYear()
        Else
            objFY = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        End If

        Dim intCount As Integer = 0
        Dim strHeader As String = ""

        Dim dicBalancesCurrent As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus1 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus2 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus3 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus4 As New Dictionary(Of String, clsGXAccountBalance)
        Dim objCurrentFY = objFY

        ' Year 0 goes into dicBalancesCurrent and year N into dicBalancesMinusN. After a full
        ' loop, intCount is intYears + 1 and becomes each row's TotalYears.
        If blnShowFiveYear Then
            For intCount = 0 To intYears
                Select Case intCount
                    Case 0
                        dicBalancesCurrent = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                    Case 1
                        dicBalancesMinus1 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                    Case 2
                        dicBalancesMinus2 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                    Case 3
                        dicBalancesMinus3 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                    Case 4
                        dicBalancesMinus4 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                End Select

                strHeader = ", " & objCurrentFY.DropDownString & strHeader

                'get the next fiscal years, continue if possible
                objCurrentFY = mgrGXFiscalYears.GetPreviousFiscalYear(objCurrentFY)
                If objCurrentFY Is Nothing Then
                    Exit For
                End If

            Next
        Else
            ' The single-year path reads only the chosen fiscal year. intCount stays 0 here, so
            ' TotalYears is 0 for every row.
            dicBalancesCurrent = mgrGXBalances.GetIncomeExpenseBalances(objFY.FiscalYearBegin, objFY.FiscalYearEnd, lstExcludes, blnUseCash, True)
            strHeader = ", " & objCurrentFY.DropDownString & strHeader
        End If

        Dim objAccount As clsGXAccounts
        Dim objAccountBalance As clsGXAccountBalance
        For Each objAccount In lstIncomeSelected
            ' Class P accounts get a row with identifying text but no balance, because the balance
            ' block below accepts only D and S.
            If objAccount.ClassCode = "D" Or objAccount.ClassCode = "S" Or objAccount.ClassCode = "P" Then
                objPUCSumI = New clsLinqBenchmarking_PUC

                'account sort, category name
                objPUCSumI.GroupBy = "I"

                objPUCSumI.ClassCode = objAccount.ClassCode
                objPUCSumI.AccountID = objAccount.AccountID
                objPUCSumI.AccountNumber = objAccount.AccountNumber
                ' Class D and P rows show the base account number. Class S rows leave it empty, so
                ' the report does not repeat the base number on each sub-account.
                objPUCSumI.ReportAccountID = If(objAccount.ClassCode = "D" Or objAccount.ClassCode = "P", objAccount.AccountNumberBase.ToString, "")
                ' A positive sub-number is zero-padded to two digits in front of the description.
                ' For example, sub-number 3 with description Fuel gives "03 Fuel". A zero or
                ' negative sub-number shows the description alone.
                objPUCSumI.ReportDescription = If(objAccount.AccountNumberSub <= 0, objAccount.Description, objAccount.AccountNumberSub.ToString.PadLeft(2, "0"c) & " " & objAccount.Description)
                objPUCSumI.GridHeader = strHeader
                objPUCSumI.TotalYears = intCount

                ' Balances are filled only when the current-year dictionary has the account and
                ' the quantity is not zero. Otherwise the row is still added with its default
                ' balances.
                If (objAccount.ClassCode = "D" Or objAccount.ClassCode = "S") AndAlso dicBalancesCurrent.ContainsKey(objAccount.AccountID) AndAlso decQuantity <> 0 Then
                    objAccountBalance = dicBalancesCurrent.Item(objAccount.AccountID)
                    ' When decQuantity is 0 this block is skipped and the balances stay 0, since
                    ' Decimal division by zero throws DivideByZeroException.
                    objPUCSumI.Balance = objAccountBalance.GetBalance(blnUseCash) / decQuantity
                    If blnShowFiveYear Then

                        If intYears >= 1 Then
                            ' Earlier years are read with Item, so any account found in the
                            ' current year must also be present in each earlier-year dictionary
                            ' that is used.
                            objAccountBalance = dicBalancesMinus1.Item(objAccount.AccountID)
                            objPUCSumI.BalanceMinus1 = objAccountBalance.GetBalance(blnUseCash) / decQuantity
                        End If

                        If intYears >= 2 Then
                            objAccountBalance = dicBalancesMinus2.Item(objAccount.AccountID)
                            objPUCSumI.BalanceMinus2 = objAccountBalance.GetBalance(blnUseCash) / decQuantity
                        End If

                        If intYears >= 3 Then
                            objAccountBalance = dicBalancesMinus3.Item(objAccount.AccountID)
                            objPUCSumI.BalanceMinus3 = objAccountBalance.GetBalance(blnUseCash) / decQuantity
                        End If

                        If intYears = 4 Then
                            objAccountBalance = dicBalancesMinus4.Item(objAccount.AccountID)
                            objPUCSumI.BalanceMinus4 = objAccountBalance.GetBalance(blnUseCash) / decQuantity
                        End If
                    End If
                End If

                ' Every qualifying account adds a row whether or not it had a balance, so the
                ' report lists all selected accounts.
                mlstPUCSummary.Add(objPUCSumI)
            End If

        Next

        ' The same rules as for income apply, with GroupBy "E" marking the expense section.
        For Each objAccount In lstExpenseSelected
            If objAccount.ClassCode = "D" Or objAccount.ClassCode = "S" Or objAccount.ClassCode = "P" Then
                objPUCSumE = New clsLinqBenchmarking_PUC

                'account sort, category name
                objPUCSumE.GroupBy = "E"

                objPUCSumE.ClassCode = objAccount.ClassCode
                objPUCSumE.AccountID = objAccount.AccountID
                objPUCSumE.AccountNumber = objAccount.AccountNumber
                objPUCSumE.ReportAccountID = If(objAccount.ClassCode = "D" Or objAccount.ClassCode = "P", objAccount.AccountNumberBase.ToString, "")
                objPUCSumE.ReportDescription = If(objAccount.AccountNumberSub <= 0, objAccount.Description, objAccount.AccountNumberSub.ToString.PadLeft(2, "0"c) & " " & objAccount.Description)
                objPUCSumE.GridHeader = strHeader
                objPUCSumE.TotalYears = intCount

                If (objAccount.ClassCode = "D" Or objAccount.ClassCode = "S") AndAlso dicBalancesCurrent.ContainsKey(objAccount.AccountID) AndAlso decQuantity <> 0 Then
                    objAccountBalance = dicBalancesCurrent.Item(objAccount.AccountID)
                    objPUCSumE.Balance = objAccountBalance.GetBalance(blnUseCash) / decQuantity

                    If blnShowFiveYear Then

                        If intYears >= 1 Then
                            objAccountBalance = dicBalancesMinus1.Item(objAccount.AccountID)
                            objPUCSumE.BalanceMinus1 = objAccountBalance.GetBalance(blnUseCash) / decQuantity
                        End If

                        If intYears >= 2 Then
                            objAccountBalance = dicBalancesMinus2.Item(objAccount.AccountID)
                            objPUCSumE.BalanceMinus2 = objAccountBalance.GetBalance(blnUseCash) / decQuantity
                        End If

                        If intYears >= 3 Then
                            objAccountBalance = dicBalancesMinus3.Item(objAccount.AccountID)
                            objPUCSumE.BalanceMinus3 = objAccountBalance.GetBalance(blnUseCash) / decQuantity
                        End If

                        If intYears = 4 Then
                            objAccountBalance = dicBalancesMinus4.Item(objAccount.AccountID)
                            objPUCSumE.BalanceMinus4 = objAccountBalance.GetBalance(blnUseCash) / decQuantity
                        End If
                    End If
                End If

                mlstPUCSummary.Add(objPUCSumE)
            End If
        Next

        ' The second OrderBy replaces the first as the primary key. LINQ ordering is stable, so
        ' the rows are grouped by GroupBy in descending order, with "I" before "E", and stay in
        ' account-number order within each group.
        mlstPUCSummary = mlstPUCSummary.OrderBy(Function(x) x.AccountNumber).OrderByDescending(Function(s) s.GroupBy).ToList

        If blnCreateReport Then
            ' With no rows, no report is run, CurrentDocument becomes Nothing and the method still
            ' returns True.
            If mlstPUCSummary.Count = 0 Then
                mobjCurrentDocument = Nothing
                Return True
            End If

            ' The same report type serves the by-enterprise method, and ShowByEnterprise False
            ' selects the per-account layout.
            Dim rptReport As New ProductionUnitCostingAccountReport
            mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.RptProductionUnitCostingByAccount, "", "", "")

            rptReport.Title = utlMsg.GetString(utlMsgBase.Reports.RptProductionUnitCostingByAccount, "", "", "")
            rptReport.Quantity = decQuantity.ToString
            rptReport.QuantityLabel = strQuantityLabel
            rptReport.AccountingMethod = GetAccountingMethod(blnUseCash)
            rptReport.ShowByEnterprise = False
            rptReport.ShowFiveYear = blnShowFiveYear
            rptReport.Years = intYears
            rptReport.EndDate = objFY.FiscalYearEnd
            rptReport.DataSource = mlstPUCSummary
            rptReport.IncomeLabel = utlMsg.GetString(utlMsgBase.Reports.PUCI_Quantity, decQuantity.ToString, strQuantityLabel, "")
            rptReport.ExpenseLabel = utlMsg.GetString(utlMsgBase.Reports.PUCE_Quantity, decQuantity.ToString, strQuantityLabel, "")
            rptReport.NetIncomeLabel = utlMsg.GetString(utlMsgBase.Reports.PUCN_Quantity, decQuantity.ToString, strQuantityLabel, "")
            rptReport.Run()
            mobjCurrentDocument = rptReport.Document
        End If

        Return True

    End Function

    Public Function GenProductionUnitCostingByEnterprise(ByRef lstIncomeSelected As List(Of clsGXAccounts), ByRef lstExpenseSelected As List(Of clsGXAccounts), ByVal lstExcludes As List(Of String), ByRef lstEnterprisesSelected As List(Of clsGXEnterprises), ByVal decQuantity As Decimal, ByVal strQuantityLabel As String, ByVal blnShowFiveYear As Boolean, blnUseCash As Boolean, blnCreateReport As Boolean, strFiscalYearID As String, dicEnterpriseSplitsPUC As Dictionary(Of String, clsGXEnterpriseSplits)) As Boolean
        ' Builds one income row and one expense row per selected enterprise. Each row sums the
        ' enterprise's share of each split account's balance per unit, for each year.
        mlstPUCSummary = New List(Of clsLinqBenchmarking_PUC)

        Dim objPUCSumIorE As New clsLinqBenchmarking_PUC

        'for five year or current fiscal year
        Dim intYears As Integer = 0

        Dim objFY As clsGXFiscalYears = Nothing
        If blnShowFiveYear Then
            intYears = Math.Min(4, GetFiveYearsNumber() - 1)
            objFY = mgrGXFiscalYears.GetCurrentFiscalYear()
        Else
            objFY = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        End If

        Dim intCount As Integer = 0
        Dim strHeader As String = ""

        Dim dicBalancesCurrent As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus1 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus2 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus3 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus4 As New Dictionary(Of String, clsGXAccountBalance)
        Dim objCurrentFY = objFY

        'load the calculations
        Dim lstSelectedEnterpriseIDs As List(Of String)
        lstSelectedEnterpriseIDs = (From x In lstEnterprisesSelected Select x.EnterpriseID).ToList

        If blnShowFiveYear Then
            ' Computes the same cap as the earlier assignment, so the value is unchanged when the
            ' five-year branch runs.
            intYears = Math.Min(4, GetFiveYearsNumber() - 1)
            For intCount = 0 To intYears
                Select Case intCount
                    Case 0
                        dicBalancesCurrent = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                    Case 1
                        dicBalancesMinus1 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                    Case 2
                        dicBalancesMinus2 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                    Case 3
                        dicBalancesMinus3 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                    Case 4
                        dicBalancesMinus4 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
                End Select

                strHeader = ", " & objCurrentFY.DropDownString & strHeader

                'get the next fiscal years, continue if possible
                objCurrentFY = mgrGXFiscalYears.GetPreviousFiscalYear(objCurrentFY)
                If objCurrentFY Is Nothing Then
                    Exit For
                End If

            Next
        Else
            dicBalancesCurrent = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, lstExcludes, blnUseCash, False)
            strHeader = ", " & objCurrentFY.DropDownString & strHeader
        End If

        Dim objPUCSumAccount As clsLinqBenchmarking_PUC
        Dim lstGXAccounts As List(Of clsGXAccounts)
        Dim strAccountID As String = ""

        ' Every selected enterprise gets an income row, even one with no matching accounts, in
        ' which case its balances stay at their defaults.
        For Each objEnterprise In lstEnterprisesSelected
            'get accounts summary
            strAccountID = objEnterprise.EnterpriseID
            objPUCSumAccount = New clsLinqBenchmarking_PUC

            'account sort, category name
            objPUCSumAccount.GroupBy = "I"

            objPUCSumAccount.EnterpriseName = objEnterprise.Description
            objPUCSumAccount.GridHeader = strHeader
            objPUCSumAccount.TotalYears = intCount

            ' Keeps only the split entries for this enterprise. Only accounts that have such an
            ' entry are summed into its row.
            Dim lstEnterpriseSplits = dicEnterpriseSplitsPUC.Values.Where(Function(x) x.EnterpriseID = strAccountID).ToList

            ' The enterprise's accounts are the selected income accounts that appear among its
            ' split entries, ordered by account number.
            lstGXAccounts = lstIncomeSelected.FindAll(Function(x) lstEnterpriseSplits.Exists(Function(y) y.AccountID = x.AccountID)).OrderBy(Function(z) z.AccountNumber).ToList

            Dim decPercent As Decimal
            For Each objAccount In lstGXAccounts
                If (objAccount.ClassCode = "D" Or objAccount.ClassCode = "S") AndAlso dicBalancesCurrent.ContainsKey(objAccount.AccountID) AndAlso decQuantity <> 0 Then
                    decPercent = 0
                    ' Split entries are keyed by account ID and enterprise ID joined by a comma. A
                    ' missing key leaves the percent at 0 in the income loop.
                    If dicEnterpriseSplitsPUC.ContainsKey(objAccount.AccountID & "," & objEnterprise.EnterpriseID) Then
                        decPercent = dicEnterpriseSplitsPUC(objAccount.AccountID & "," & objEnterprise.EnterpriseID).Percent
                    End If
                    ' Turns the stored percent into a fraction, so 40 becomes 0.4.
                    decPercent = decPercent / 100

                    Dim objAcctBalCurrent As clsGXAccountBalance = dicBalancesCurrent.Item(objAccount.AccountID)
                    ' Each account's share is rounded to 2 decimals before it is added. For
                    ' example, a balance of 10000 at 40% with a quantity of 500 gives 10000 × 0.4
                    ' / 500 = 8.00.
                    objPUCSumAccount.Balance += utlCmn.Round((objAcctBalCurrent.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                    If blnShowFiveYear Then
                        ' The earlier-year dictionaries are read with Item, so a split account
                        ' found in the current year must be present in each earlier year that is
                        ' used.
                        If intYears >= 1 Then
                            Dim objAcctBalCurrentMinus1 As clsGXAccountBalance = dicBalancesMinus1.Item(objAccount.AccountID)
                            objPUCSumAccount.BalanceMinus1 += utlCmn.Round((objAcctBalCurrentMinus1.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                        End If
                        If intYears >= 2 Then
                            Dim objAcctBalCurrentMinus2 As clsGXAccountBalance = dicBalancesMinus2.Item(objAccount.AccountID)
                            objPUCSumAccount.BalanceMinus2 += utlCmn.Round((objAcctBalCurrentMinus2.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                        End If
                        If intYears >= 3 Then
                            Dim objAcctBalCurrentMinus3 As clsGXAccountBalance = dicBalancesMinus3.Item(objAccount.AccountID)
                            objPUCSumAccount.BalanceMinus3 += utlCmn.Round((objAcctBalCurrentMinus3.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                        End If
                        If intYears = 4 Then
                            Dim objAcctBalCurrentMinus4 As clsGXAccountBalance = dicBalancesMinus4.Item(objAccount.AccountID)
                            objPUCSumAccount.BalanceMinus4 += utlCmn.Round((objAcctBalCurrentMinus4.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                        End If
                    End If
                End If
            Next

            mlstPUCSummary.Add(objPUCSumAccount)
        Next

        ' The expense rows mirror the income rows, with GroupBy "E".
        For Each objEnterprise In lstEnterprisesSelected
            'get accounts summary
            strAccountID = objEnterprise.EnterpriseID
            objPUCSumAccount = New clsLinqBenchmarking_PUC

            'account sort, category name
            objPUCSumAccount.GroupBy = "E"

            objPUCSumAccount.EnterpriseName = objEnterprise.Description
            objPUCSumAccount.GridHeader = strHeader
            objPUCSumAccount.TotalYears = intCount

            Dim lstEnterpriseSplits = dicEnterpriseSplitsPUC.Values.Where(Function(x) x.EnterpriseID = strAccountID).ToList

            lstGXAccounts = lstExpenseSelected.FindAll(Function(x) lstEnterpriseSplits.Exists(Function(y) y.AccountID = x.AccountID)).OrderBy(Function(z) z.AccountNumber).ToList

            For Each objAccount In lstGXAccounts
                If (objAccount.ClassCode = "D" Or objAccount.ClassCode = "S") AndAlso dicBalancesCurrent.ContainsKey(objAccount.AccountID) AndAlso decQuantity <> 0 Then
                    ' The default here is 100. An account whose key is missing counts in full for
                    ' this enterprise, while the income loop uses 0.
                    Dim decPercent As Decimal = 100  'default for non-split accounts

                    If dicEnterpriseSplitsPUC.ContainsKey(objAccount.AccountID & "," & objEnterprise.EnterpriseID) Then
                        decPercent = dicEnterpriseSplitsPUC(objAccount.AccountID & "," & objEnterprise.EnterpriseID).Percent
                    End If
                    decPercent = decPercent / 100

                    Dim objAcctBalCurrent As clsGXAccountBalance = dicBalancesCurrent.Item(objAccount.AccountID)
                    objPUCSumAccount.Balance += utlCmn.Round((objAcctBalCurrent.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                    If blnShowFiveYear Then
                        If intYears >= 1 Then
                            Dim objAcctBalCurrentMinus1 As clsGXAccountBalance = dicBalancesMinus1.Item(objAccount.AccountID)
                            objPUCSumAccount.BalanceMinus1 += utlCmn.Round((objAcctBalCurrentMinus1.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                        End If
                        If intYears >= 2 Then
                            Dim objAcctBalCurrentMinus2 As clsGXAccountBalance = dicBalancesMinus2.Item(objAccount.AccountID)
                            objPUCSumAccount.BalanceMinus2 += utlCmn.Round((objAcctBalCurrentMinus2.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                        End If
                        If intYears >= 3 Then
                            Dim objAcctBalCurrentMinus3 As clsGXAccountBalance = dicBalancesMinus3.Item(objAccount.AccountID)
                            objPUCSumAccount.BalanceMinus3 += utlCmn.Round((objAcctBalCurrentMinus3.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                        End If
                        If intYears = 4 Then
                            Dim objAcctBalCurrentMinus4 As clsGXAccountBalance = dicBalancesMinus4.Item(objAccount.AccountID)
                            objPUCSumAccount.BalanceMinus4 += utlCmn.Round((objAcctBalCurrentMinus4.GetBalance(blnUseCash) * decPercent) / decQuantity, 2)
                        End If
                    End If
                End If
            Next

            mlstPUCSummary.Add(objPUCSumAccount)
        Next

        ' The stable ordering puts all "I" rows before all "E" rows, with each group in
        ' alphabetical order of enterprise name.
        mlstPUCSummary = mlstPUCSummary.OrderBy(Function(x) x.EnterpriseName).OrderByDescending(Function(s) s.GroupBy).ToList

        If blnCreateReport Then
            Dim rptReport As New ProductionUnitCostingAccountReport
            mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.RptProductionUnitCostingByEnterprise, "", "", "")

            rptReport.Title = utlMsg.GetString(utlMsgBase.Reports.RptProductionUnitCostingByEnterprise, "", "", "")
            rptReport.Quantity = decQuantity.ToString
            rptReport.QuantityLabel = strQuantityLabel
            rptReport.AccountingMethod = GetAccountingMethod(blnUseCash)
            rptReport.ShowFiveYear = blnShowFiveYear
            rptReport.Years = intYears
            rptReport.ShowByEnterprise = True
            rptReport.EndDate = objFY.FiscalYearEnd
            ' Binds the property, which returns the same list just sorted into mlstPUCSummary.
            ' Unlike the by-account method, an empty list still runs the report.
            rptReport.DataSource = lstPUCSummary
            rptReport.IncomeLabel = utlMsg.GetString(utlMsgBase.Reports.PUCI_Quantity, decQuantity.ToString, strQuantityLabel, "")
            rptReport.ExpenseLabel = utlMsg.GetString(utlMsgBase.Reports.PUCE_Quantity, decQuantity.ToString, strQuantityLabel, "")
            rptReport.NetIncomeLabel = utlMsg.GetString(utlMsgBase.Reports.PUCN_Quantity, decQuantity.ToString, strQuantityLabel, "")
            rptReport.Run()
            mobjCurrentDocument = rptReport.Document
        End If

        Return True

    End Function

#End Region

#Region "Getting Started"

    Public Function GenAverageSalePrice(ByRef lstIncomeSelected As List(Of clsGXAccounts), dtmStartDate As Date, dtmEndDate As Date, blnShowFiveYear As Boolean, blnShowZero As Boolean, blnCreateReport As Boolean, ByRef intYears As Integer, ByRef strGridHeader As String) As Boolean

        ' Builds average-sale-price rows for the postable selected income accounts. Each row shows
        ' a formatted amount per year, and added parent rows head groups of sub-accounts. The year
        ' count and grid header go back to the caller through the ByRef arguments.
        mlstASPSummary = New List(Of clsLinqBenchmarking_ASP)

        Dim objASPSummary As New clsLinqBenchmarking_ASP

        Dim lstASPIncomeParent As New List(Of Integer)
        Dim intCount As Integer = 0

        '5 years or current fiscal year
        Dim objFY As clsGXFiscalYears = Nothing
        If blnShowFiveYear Then
            ' intCount holds the highest year index to read, and intYears counts the years
            ' actually walked. In single-year mode intCount stays 0 and objFY is Nothing, so only
            ' the date-range branch runs.
            intCount = Math.Min(4, GetFiveYearsNumber() - 1)
            objFY = mgrGXFiscalYears.GetCurrentFiscalYear()
        Else
            objFY = Nothing
        End If

        ' Both ByRef outputs are cleared first, so the caller's previous values never leak into
        ' the header.
        intYears = 0
        strGridHeader = ""
        Dim dicBalancesCurrent As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus1 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus2 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus3 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus4 As New Dictionary(Of String, clsGXAccountBalance)
        Dim objAcctBalCurrent As New clsGXAccountBalance
        Dim objCurrentFY = objFY

        If blnShowFiveYear Then
            ' intYears is increased only after a year is read. After Exit While, it holds the
            ' index of the last year read. After a full run, it is intCount + 1.
            While intYears <= intCount
                Select Case intYears
                    Case 0
                        If blnShowFiveYear Then
                            dicBalancesCurrent = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, False, False)
                        Else
                            dicBalancesCurrent = mgrGXBalances.GetIncomeExpenseBalances(dtmStartDate, dtmEndDate, Nothing, False, False)
                        End If
                    Case 1
                        dicBalancesMinus1 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, False, False)
                    Case 2
                        dicBalancesMinus2 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, False, False)
                    Case 3
                        dicBalancesMinus3 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, False, False)
                    Case 4
                        dicBalancesMinus4 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, False, False)

                End Select

                ' Prepending leaves the oldest year first in the header, with a leading ", ".
                strGridHeader = ", " & objCurrentFY.DropDownString & strGridHeader
                'get the next fiscal years, continue if possible
                objCurrentFY = mgrGXFiscalYears.GetPreviousFiscalYear(objCurrentFY)
                If objCurrentFY Is Nothing Then
                    Exit While
                End If
                intYears += 1
            End While
        Else

            ' The single-year query uses the caller's date range, and its header shows only the
            ' end date's year. blnShowZero is passed, negated, to this query only.
            dicBalancesCurrent = mgrGXBalances.GetIncomeExpenseBalances(dtmStartDate, dtmEndDate, Nothing, False, Not blnShowZero)
            'for single year report

            strGridHeader = ", " & CStr(dtmEndDate.Year) & strGridHeader
        End If


        ' Non-postable accounts never get a row of their own here. They can only come in as parent
        ' rows in the pass below.
        For Each objAccount As clsGXAccounts In lstIncomeSelected
            If objAccount.IsPostable Then
                objASPSummary = New clsLinqBenchmarking_ASP
                objASPSummary.ClassCode = objAccount.ClassCode
                objASPSummary.AccountID = objAccount.AccountID
                objASPSummary.AccountNumber = objAccount.AccountNumber
                objASPSummary.AccountNumberBase = objAccount.AccountNumberBase
                ' Only class D rows show the base number as their report ID.
                objASPSummary.ReportAccountID = If(objAccount.ClassCode = "D", objAccount.AccountNumberBase.ToString, "")
                objASPSummary.ReportDescription = If(objAccount.AccountNumberSub <= 0, objAccount.Description, objAccount.AccountNumberSub.ToString.PadLeft(2, "0"c) & " " & objAccount.Description)
                objASPSummary.GridHeader = strGridHeader
                objASPSummary.TotalYears = intYears

                ' Amount strings are set only when the current year has the account. Earlier years
                ' are then read with Item, so those dictionaries must hold it as well.
                If dicBalancesCurrent.ContainsKey(objAccount.AccountID) Then
                    objAcctBalCurrent = dicBalancesCurrent.Item(objAccount.AccountID)
                    objASPSummary.AmountStringYear = objAcctBalCurrent.GetAvgUnitValueString

                    If blnShowFiveYear Then
                        ' The limit is intCount, the requested highest index, not the number of
                        ' years actually walked.
                        If intCount >= 1 Then
                            objAcctBalCurrent = dicBalancesMinus1.Item(objAccount.AccountID)
                            objASPSummary.AmountStringYearMinus1 = objAcctBalCurrent.GetAvgUnitValueString
                        End If
                        If intCount >= 2 Then
                            objAcctBalCurrent = dicBalancesMinus2.Item(objAccount.AccountID)
                            objASPSummary.AmountStringYearMinus2 = objAcctBalCurrent.GetAvgUnitValueString
                        End If
                        If intCount >= 3 Then
                            objAcctBalCurrent = dicBalancesMinus3.Item(objAccount.AccountID)
                            objASPSummary.AmountStringYearMinus3 = objAcctBalCurrent.GetAvgUnitValueString
                        End If
                        If intCount = 4 Then
                            objAcctBalCurrent = dicBalancesMinus4.Item(objAccount.AccountID)
                            objASPSummary.AmountStringYearMinus4 = objAcctBalCurrent.GetAvgUnitValueString
                        End If
                    End If

                End If
                'Don't show duplicate grandparent 'sub totals' when one of its children is shown 
                'but don't show blank records that have no balance
                If blnShowZero OrElse objASPSummary.AmountStringYear & objASPSummary.AmountStringYearMinus1 & objASPSummary.AmountStringYearMinus2 & objASPSummary.AmountStringYearMinus3 & objASPSummary.AmountStringYearMinus4 <> String.Empty Then
                    ' A row is kept when blnShowZero is True or when any of its five amount
                    ' strings is non-empty.
                    mlstASPSummary.Add(objASPSummary)
                    'add to a collection to insert sub totals before the subtotal detail
                    If objAccount.ClassCode = "S" Then

                        ' A kept class S row records its parent number as AccountNumberBase × 100.
                        ' For example, base 41 gives 4100. Each parent is recorded once.
                        If Not lstASPIncomeParent.Contains(objAccount.AccountNumberBase * 100) Then
                            lstASPIncomeParent.Add(objAccount.AccountNumberBase * 100)
                        End If

                    End If
                End If
            End If
        Next

        'insert subtotals before detail
        For Each intParent In lstASPIncomeParent
            ' A parent row is added only if a selected income account has exactly that number. The
            ' row carries that account's base number as its report ID and empty amount strings.
            If lstIncomeSelected.Exists(Function(x) x.AccountNumber = intParent) Then
                Dim objItem As clsGXAccounts = lstIncomeSelected.Find(Function(y) y.AccountNumber = intParent)

                objASPSummary = New clsLinqBenchmarking_ASP(objItem.ClassCode, objItem.AccountID, objItem.AccountNumber, objItem.AccountNumberBase, objItem.AccountNumberBase.ToString, objItem.Description, "", "", "", "", "", strGridHeader, intYears)

                mlstASPSummary.Add(objASPSummary)
            End If
        Next

        ' The sort by account number places each added parent row according to its number, among
        ' the rows already collected.
        mlstASPSummary = mlstASPSummary.OrderBy(Function(x) x.AccountNumber).ToList

        If blnCreateReport Then
            Dim rptReport = New Sales5YearReport

            mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.ASP_title_summary, "", "", "")

            ' CurrentYearReport selects the single-period layout, whose caption is the caller's
            ' date range.
            rptReport.CurrentYearReport = Not blnShowFiveYear
            If blnShowFiveYear Then
                rptReport.DateString = utlMsg.GetString(utlMsgBase.Reports.RptFiveYearComparison, "", "", "")
            Else
                rptReport.DateString = utlReport.DateRange(dtmStartDate, dtmEndDate)
            End If

            ' Passes the requested highest year index, not the count walked, which can be smaller
            ' when earlier fiscal years run out.
            rptReport.Years = intCount

            rptReport.DataSource = mlstASPSummary
            rptReport.Run()
            mobjCurrentDocument = rptReport.Document
        End If

        Return True

    End Function

    Public Function GenEfficiencyMeasures(blnUseCash As Boolean, strFiscalYearID As String, lstExpenseCategoryAccounts As List(Of clsGXAccounts), lstEnterprises As List(Of clsGXEnterprises), dicEnterpriseSplits As Dictionary(Of String, clsGXEnterpriseSplits), lstExpenseCategories As List(Of AEListItemString), blnShowFiveYear As Boolean, blnCreateReport As Boolean) As Boolean
        ' Computes, per expense category, the expense total and its ratio to income for each year.
        ' Both sides are weighted by the enterprise splits of the selected enterprises. The method
        ' can also render a pie chart (one year) or a bar chart (five years) with the report.
        mlstEMSummary = New List(Of clsLinqBenchmarking_EM)

        ' One colour is taken per category, by its position in lstExpenseCategories. The same
        ' index is used later for the pie chart's series.
        Dim intColors As Integer() = GetColours()
        Dim intC As Integer
        Dim decICurrent As Decimal = 0
        Dim decIMinus1 As Decimal = 0
        Dim decIMinus2 As Decimal = 0
        Dim decIMinus3 As Decimal = 0
        Dim decIMinus4 As Decimal = 0
        Dim decECurrent As Decimal = 0
        Dim decEMinus1 As Decimal = 0
        Dim decEMinus2 As Decimal = 0
        Dim decEMinus3 As Decimal = 0
        Dim decEMinus4 As Decimal = 0

        Dim objEMSummary As New clsLinqBenchmarking_EM()
        Dim intCount As Integer = 0
        Dim strHeader As String = ""

        Dim dicBalancesCurrent As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus1 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus2 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus3 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus4 As New Dictionary(Of String, clsGXAccountBalance)
        Dim objAcctBalCurrent As New clsGXAccountBalance

        '5 years or current fiscal year
        Dim intYears As Integer = 0
        Dim objFY As clsGXFiscalYears = Nothing
        If blnShowFiveYear Then
            intYears = Math.Min(4, GetFiveYearsNumber() - 1)
            objFY = mgrGXFiscalYears.GetCurrentFiscalYear()
        Else
            objFY = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        End If

        ' Gathers every split entry that belongs to one of the selected enterprises. These entries
        ' decide what share of each split account counts.
        Dim lstEnterpriseSplits As New List(Of clsGXEnterpriseSplits)

        For Each objEnterprise In lstEnterprises
            lstEnterpriseSplits.AddRange(dicEnterpriseSplits.Values.Where(Function(x) x.EnterpriseID = objEnterprise.EnterpriseID).ToList())
        Next

        Dim decPercent As Decimal

        If blnShowFiveYear Then
            Dim objCurrentFY = objFY

            For intCount = 0 To intYears
                Select Case intCount
                    Case 0
                        dicBalancesCurrent = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, blnUseCash, True)
                        ' Each year's income is the split-weighted total from GetIncomeTotal, so
                        ' it depends on the selected enterprises. Every category row carries the
                        ' same income figures.
                        decICurrent = GetIncomeTotal(dicBalancesCurrent, lstEnterprises, blnUseCash)
                    Case 1
                        dicBalancesMinus1 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, blnUseCash, False)
                        decIMinus1 = GetIncomeTotal(dicBalancesMinus1, lstEnterprises, blnUseCash)
                    Case 2
                        dicBalancesMinus2 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, blnUseCash, False)
                        decIMinus2 = GetIncomeTotal(dicBalancesMinus2, lstEnterprises, blnUseCash)
                    Case 3
                        dicBalancesMinus3 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, blnUseCash, False)
                        decIMinus3 = GetIncomeTotal(dicBalancesMinus3, lstEnterprises, blnUseCash)
                    Case 4
                        dicBalancesMinus4 = mgrGXBalances.GetIncomeExpenseBalances(objCurrentFY.FiscalYearBegin, objCurrentFY.FiscalYearEnd, Nothing, blnUseCash, False)
                        decIMinus4 = GetIncomeTotal(dicBalancesMinus4, lstEnterprises, blnUseCash)
                End Select

                strHeader = ", " & objCurrentFY.DropDownString & strHeader

                'get the next fiscal years, continue if possible
                objCurrentFY = mgrGXFiscalYears.GetPreviousFiscalYear(objCurrentFY)
                If objCurrentFY Is Nothing Then
                    Exit For
                End If

            Next
        Else

            ' The single-year path reads the chosen fiscal year, and its header uses that year's
            ' end-date year.
            dicBalancesCurrent = mgrGXBalances.GetIncomeExpenseBalances(objFY.FiscalYearBegin, objFY.FiscalYearEnd, Nothing, blnUseCash, True)
            strHeader = ", " & CStr(objFY.FiscalYearEnd.Year) & strHeader

            decICurrent = GetIncomeTotal(dicBalancesCurrent, lstEnterprises, blnUseCash)

        End If

        intC = 0

        ' Builds one summary row per category. The expense totals restart for each category.
        For Each itemBase As AEListItemString In lstExpenseCategories
            objEMSummary = New clsLinqBenchmarking_EM
            decECurrent = 0
            decEMinus1 = 0
            decEMinus2 = 0
            decEMinus3 = 0
            decEMinus4 = 0

            ' Expense accounts come from marlExpense, which InitExpenseAccounts loads, and are
            ' matched to the category by ExpenseCategory.
            For Each objAccount In marlExpense
                If objAccount.IsPostable Then
                    Dim strAccountID As String = objAccount.AccountID

                    If objAccount.ExpenseCategory = itemBase.ID Then
                        'check if this account is split by enterprise, if not split, assume 100%
                        If (From x In dicEnterpriseSplits.Values Select x.AccountID).ToList.Exists(Function(x) x = strAccountID) Then
                            ' An account that appears in any split gets 0%, and an unsplit account
                            ' gets 100%. If the account is split among the selected enterprises,
                            ' the percent becomes the sum of their shares. For example, with a
                            ' 60/40 split and only the 60% enterprise selected, the result is 60,
                            ' or 0.6 as a fraction.
                            decPercent = 0
                        Else
                            decPercent = 100
                        End If
                        'check if it is an account that is split
                        If lstEnterpriseSplits.Exists(Function(x) x.AccountID = strAccountID) Then
                            'if split, sum the percent column
                            decPercent = (From y In lstEnterpriseSplits Where y.AccountID = strAccountID Select y.Percent).Sum
                        End If

                        'decPercent  = 100 for non split accounts; or sum of splits for split accounts 
                        decPercent = decPercent / 100

                        If dicBalancesCurrent.ContainsKey(strAccountID) Then
                            objAcctBalCurrent = dicBalancesCurrent.Item(strAccountID)
                            ' Each weighted balance is rounded to 2 decimals before it is added to
                            ' the category total.
                            decECurrent += utlCmn.Round(objAcctBalCurrent.GetBalance(blnUseCash) * decPercent, 2)


                        End If
                        If blnShowFiveYear Then
                            ' Earlier years are checked with ContainsKey, so an account missing
                            ' from an older year is skipped instead of being looked up.
                            If intYears >= 1 AndAlso dicBalancesMinus1.ContainsKey(strAccountID) Then
                                objAcctBalCurrent = dicBalancesMinus1.Item(strAccountID)
                                decEMinus1 += utlCmn.Round(objAcctBalCurrent.GetBalance(blnUseCash) * decPercent, 2)
                            End If
                            If intYears >= 2 AndAlso dicBalancesMinus2.ContainsKey(strAccountID) Then
                                objAcctBalCurrent = dicBalancesMinus2.Item(strAccountID)
                                decEMinus2 += utlCmn.Round(objAcctBalCurrent.GetBalance(blnUseCash) * decPercent, 2)
                            End If
                            If intYears >= 3 AndAlso dicBalancesMinus3.ContainsKey(strAccountID) Then
                                objAcctBalCurrent = dicBalancesMinus3.Item(strAccountID)
                                decEMinus3 += utlCmn.Round(objAcctBalCurrent.GetBalance(blnUseCash) * decPercent, 2)
                            End If
                            If intYears = 4 AndAlso dicBalancesMinus4.ContainsKey(strAccountID) Then
                                objAcctBalCurrent = dicBalancesMinus4.Item(strAccountID)
                                decEMinus4 += utlCmn.Round(objAcctBalCurrent.GetBalance(blnUseCash) * decPercent, 2)
                            End If
                        End If
                    End If
                End If

            Next

            ' The constructor receives the category name, its colour, five income values, five
            ' expense values, five utlCmn.Ratio(expense, income) results, the header and the year
            ' count.
            objEMSummary = New clsLinqBenchmarking_EM(itemBase.Text, intColors(intC), decICurrent, decIMinus1, decIMinus2, decIMinus3, decIMinus4, decECurrent, decEMinus1, decEMinus2, decEMinus3, decEMinus4, utlCmn.Ratio(decECurrent, decICurrent), utlCmn.Ratio(decEMinus1, decIMinus1), utlCmn.Ratio(decEMinus2, decIMinus2), utlCmn.Ratio(decEMinus3, decIMinus3), utlCmn.Ratio(decEMinus4, decIMinus4), strHeader, intCount)
            mlstEMSummary.Add(objEMSummary)
            intC += 1
        Next

        intCount = 0
        Dim objEMSummary1 As New clsLinqBenchmarking_EM
        If mlstEMSummary IsNot Nothing Then
            ' This reads TotalYears from the first row. After a full loop that value is intYears +
            ' 1, so the result here is the highest year index, which the bar chart uses as its
            ' limit.
            intCount = mlstEMSummary(0).TotalYears - 1
        End If

        If blnCreateReport Then
            Dim chtGraph As New C1Chart
            If blnShowFiveYear Then
                ' The five-year view becomes a bar chart and the single-year view a pie chart.
                ' Either chart is rendered to a 740 × 370 bitmap and embedded in the report.
                SetupEfficiencyMeasuresBarChart(chtGraph, intCount)
                mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.RptEfficiencyMeasuresFiveYearReport, "", "", "")
            Else
                SetupEfficiencyMeasuresPieChart(chtGraph)
                mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.RptEfficiencyMeasuresReport, "", "", "")
            End If

            Dim strReportBasis As String
            If blnUseCash Then
                strReportBasis = utlMsg.GetString(utlMsgBase.Reports.RptAcctMethodCash, "", "", "") & " "
            Else
                strReportBasis = utlMsg.GetString(utlMsgBase.Reports.RptAcctMethodAccrual, "", "", "") & " "
            End If

            Dim rptEfficiencyMeasuresReport As New EfficiencyMeasuresReport

            rptEfficiencyMeasuresReport.Title = mstrCurrentTitle
            ' The chart is never shown on screen. Only the image produced by GetImage reaches the
            ' report.
            rptEfficiencyMeasuresReport.Chart = chtGraph.GetImage(System.Drawing.Imaging.ImageFormat.Bmp, New System.Drawing.Size(740, 370))
            rptEfficiencyMeasuresReport.Options = strReportBasis
            rptEfficiencyMeasuresReport.ShowFiveYear = blnShowFiveYear
            rptEfficiencyMeasuresReport.Years = intYears
            rptEfficiencyMeasuresReport.DataSource = mlstEMSummary

            rptEfficiencyMeasuresReport.Run()
            mobjCurrentDocument = rptEfficiencyMeasuresReport.Document


        End If
        Return True

    End Function

    ''' <summary>
    ''' Draws one pie slice per efficiency row, sized by its current-year ratio. Only non-zero
    ''' slices get a label, which shows the slice's percentage of the ratio total.
    ''' </summary>
    Public Sub SetupEfficiencyMeasuresPieChart(ByRef ctl As C1.Win.C1Chart.C1Chart)
        Dim intColors As Integer() = GetColours()
        ctl.Reset()
        ctl.Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
        ctl.Style.BackColor = Color.Transparent
        ctl.Header.Text = utlMsg.GetString(utlMsgBase.Reports.EM_title_cur_graphheader, "", "", "")
        ctl.Header.Style.Font = New Font("Arial", 10.0!, FontStyle.Bold)
        ctl.Header.Visible = False

        'labels
        ctl.ChartLabels.DefaultLabelStyle.BackColor = SystemColors.Info
        ctl.ChartLabels.DefaultLabelStyle.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.ThinLine
        ctl.ChartLabels.DefaultLabelStyle.Font = New Font("Arial", 8.0!)
        ctl.ChartLabels.LabelsCollection.Clear()

        'pie
        ctl.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Pie
        ctl.ChartGroups(0).ChartData.SeriesList.Clear()
        ctl.ChartArea.PlotArea.View3D.Depth = 16
        ctl.ChartArea.PlotArea.View3D.Elevation = 57

        'check if 0 ratio for all
        Dim intC As Integer
        Dim decRatioSum As Decimal = 0
        ' The ratio total is the denominator for every label's percentage.
        For Each objSummary In mlstEMSummary
            decRatioSum += objSummary.Ratio
        Next
        If decRatioSum = 0 Then
            ctl.Header.Visible = False
        End If

        'pie data
        intC = 0
        ' Each row becomes its own one-point series at X = 1, which makes it one pie slice. Series
        ' are added in row order, so a series index equals the row index.
        For Each oEMSum In mlstEMSummary
            Dim m_serData As C1.Win.C1Chart.ChartDataSeries = ctl.ChartGroups(0).ChartData.SeriesList.AddNewSeries
            m_serData.PointData.Length = 1
            ' The ratio is converted to Single because chart points are PointF values.
            m_serData.PointData(0) = New PointF(1, Convert.ToSingle(oEMSum.Ratio))
            m_serData.LineStyle.Color = Color.FromArgb(intColors(intC))
            m_serData.Label = oEMSum.Category
            ' Zero slices get no label, so a label's percentage is computed only for a non-zero
            ' ratio.
            If oEMSum.Ratio <> 0 Then
                Dim lbl As C1.Win.C1Chart.Label = ctl.ChartLabels.LabelsCollection.AddNewLabel
                lbl.AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndex

                With lbl.AttachMethodData
                    .GroupIndex = 0
                    .PointIndex = 0
                    ' Attaches the label to the series that has the same index as this row.
                    .SeriesIndex = intC
                End With

                ' The percentage is the share of the ratio total, rounded to whole numbers. For
                ' example, ratios 0.2, 0.3 and 0.5 give 20%, 30% and 50%.
                lbl.Text = oEMSum.Category & " (" & utlCmn.Round((oEMSum.Ratio / decRatioSum) * 100, 0) & "%)"

                lbl.Compass = C1.Win.C1Chart.LabelCompassEnum.West
                lbl.Connected = True
                lbl.Offset = 30
                lbl.Visible = True
            End If
            intC += 1
        Next
    End Sub

    ''' <summary>
    ''' Draws a grouped bar chart with one bar per year for each category. intTotalYears is the
    ''' highest year index, from 0 to 4, and decides how many year series are added.
    ''' </summary>
    Public Sub SetupEfficiencyMeasuresBarChart(ByRef ctl As C1.Win.C1Chart.C1Chart, intTotalYears As Integer)
        Dim dtmCurrentEnd As Date = mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearEnd
        Dim intEndYear As Integer = dtmCurrentEnd.Year
        Dim intColors As Integer() = GetColours()
        Dim intC As Integer

        Dim csT As New C1.Win.C1Chart.ChartLineStyle
        Dim cs1 As New C1.Win.C1Chart.ChartLineStyle
        Dim cs2 As New C1.Win.C1Chart.ChartLineStyle
        Dim cs3 As New C1.Win.C1Chart.ChartLineStyle
        Dim cs4 As New C1.Win.C1Chart.ChartLineStyle
        Dim sdT As New C1.Win.C1Chart.ChartDataSeries
        Dim sd1 As New C1.Win.C1Chart.ChartDataSeries
        Dim sd2 As New C1.Win.C1Chart.ChartDataSeries
        Dim sd3 As New C1.Win.C1Chart.ChartDataSeries
        Dim sd4 As New C1.Win.C1Chart.ChartDataSeries

        Dim dataT() As Decimal
        Dim data1() As Decimal
        Dim data2() As Decimal
        Dim data3() As Decimal
        Dim data4() As Decimal

        Dim dataTD() As Decimal
        Dim data1D() As Decimal
        Dim data2D() As Decimal
        Dim data3D() As Decimal
        Dim data4D() As Decimal

        ' Each array has one slot per category. The X arrays hold category positions and the D
        ' arrays hold the ratios.
        ReDim dataT(lstEMSummary.Count - 1)
        ReDim data1(lstEMSummary.Count - 1)
        ReDim data2(lstEMSummary.Count - 1)
        ReDim data3(lstEMSummary.Count - 1)
        ReDim data4(lstEMSummary.Count - 1)

        ReDim dataTD(lstEMSummary.Count - 1)
        ReDim data1D(lstEMSummary.Count - 1)
        ReDim data2D(lstEMSummary.Count - 1)
        ReDim data3D(lstEMSummary.Count - 1)
        ReDim data4D(lstEMSummary.Count - 1)

        'reset
        ctl.Reset()
        ctl.Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
        ctl.Style.BackColor = Color.Transparent
        ctl.Header.Text = utlMsg.GetString(utlMsgBase.Reports.EM_title_cur_graphheader, "", "", "")
        ctl.Header.Style.Font = New Font("Arial", 10.0!, FontStyle.Bold)
        ctl.Header.Visible = False

        'axis
        ctl.ChartArea.AxisX.AnnoMethod = C1.Win.C1Chart.AnnotationMethodEnum.ValueLabels
        ctl.ChartArea.AxisX.AnnotationRotation = 15
        ctl.ChartArea.AxisX.GridMajor.Visible = False

        ctl.ChartArea.AxisY.AnnoMethod = C1.Win.C1Chart.AnnotationMethodEnum.Values
        ctl.ChartArea.AxisY.AnnoFormat = C1.Win.C1Chart.FormatEnum.NumericPercentage
        ctl.ChartArea.AxisY.GridMajor.Visible = False


        ctl.ChartGroups.Group0.ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
        ctl.ChartGroups.Group0.ChartData.SeriesList.Clear()

        ' Category n sits at X position n + 1, which matches the value label added for it, so the
        ' axis shows category names.
        Dim cnt As Integer = 0
        For Each objEMSummary In mlstEMSummary
            Dim intT As Integer = intTotalYears
            ' Year index 4 (oldest) goes into the T arrays and year index 0 (current) into the 4
            ' arrays. Indexes above intTotalYears leave their arrays at zero.
            For intC = 0 To intT
                Select Case intC
                    Case 4
                        dataT(cnt) = New Decimal(cnt + 1)
                        dataTD(cnt) = objEMSummary.RatioMinus4
                    Case 3
                        data1(cnt) = New Decimal(cnt + 1)
                        data1D(cnt) = objEMSummary.RatioMinus3
                    Case 2
                        data2(cnt) = New Decimal(cnt + 1)
                        data2D(cnt) = objEMSummary.RatioMinus2
                    Case 1
                        data3(cnt) = New Decimal(cnt + 1)
                        data3D(cnt) = objEMSummary.RatioMinus1
                    Case 0
                        data4(cnt) = New Decimal(cnt + 1)
                        data4D(cnt) = objEMSummary.Ratio
                End Select
            Next

            ctl.ChartArea.AxisX.ValueLabels.Add(cnt + 1, objEMSummary.Category)

            cnt += 1
        Next

        ' Every other palette entry is used, starting at 3. With the default 14 steps, entry 3 is
        ' RGB (85, 104, 145) and entry 11 is (205, 208, 225).
        csT.Color = Color.FromArgb(intColors(3))
        cs1.Color = Color.FromArgb(intColors(5))
        cs2.Color = Color.FromArgb(intColors(7))
        cs3.Color = Color.FromArgb(intColors(9))
        cs4.Color = Color.FromArgb(intColors(11))

        sdT.LineStyle = csT
        sd1.LineStyle = cs1
        sd2.LineStyle = cs2
        sd3.LineStyle = cs3
        sd4.LineStyle = cs4

        With ctl.ChartGroups.Group0.ChartData
            ' Series are added from the oldest year down to the current one. intTotalYears - intC
            ' is the index of the series just added. For example, with intTotalYears 2, year 2
            ' becomes series 0 and the current year becomes series 2.
            For intC = intTotalYears To 0 Step -1
                Select Case intC
                    Case 4
                        .SeriesList.Add(sdT)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(dataT)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(dataTD)
                    Case 3
                        .SeriesList.Add(sd1)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(data1)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(data1D)
                    Case 2
                        .SeriesList.Add(sd2)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(data2)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(data2D)
                    Case 1
                        .SeriesList.Add(sd3)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(data3)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(data3D)
                    Case 0
                        .SeriesList.Add(sd4)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(data4)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(data4D)
                End Select
            Next
        End With
    End Sub

#End Region

#Region "Analyzing Business Performance"

    ''' <summary>
    ''' Render financial ratios for the last five years
    ''' </summary>
    ''' <param name="blnUseCash">Uses cash or accrual toggle</param>
    ''' <param name="blnUseBook">Uses book value or fair market value toggle</param>
    ''' <remarks></remarks>
    Public Function GenFinancialRatios(blnUseCash As Boolean, blnUseBook As Boolean, dtmStartDate As Date, dtmEndDate As Date, arlCurrentAssetsAccounts As List(Of clsGXAccounts), arlCurrentLiabilityAccounts As List(Of clsGXAccounts), arlCashEquivalentAccounts As List(Of clsGXAccounts), blnShowFiveYear As Boolean, blnCreateReport As Boolean, ByRef maxYears As Integer, ByRef strGridHeader As String) As Boolean

        ' Computes seven balance-sheet and income ratios, identified 1 to 7, for one date range or
        ' for up to five fiscal years. Ratio values accumulate in one object per ratio ID. The
        ' year count and grid header go back to the caller through the ByRef arguments.
        mlstFRSummary = New List(Of clsLinqBenchmarking_FR)

        Dim decCurrentAssets As Decimal
        Dim decCashEquivalent As Decimal
        Dim decCapital As Decimal
        Dim decAssets As Decimal
        Dim decLiabilities As Decimal
        Dim decEquity As Decimal
        Dim decIncome As Decimal
        Dim decBalance As Decimal = 0

        'Get list of assets
        Dim lstGXAssets = mgrGXAccounts.GetActiveAccounts(100000, 299999)
        ' Only the accounts in the range passed to GetActiveAccounts, from 100000 to 299999, are
        ' examined for assets and liabilities.
        Dim strAssets As String = String.Empty

        Dim dicRatios As New Dictionary(Of Integer, clsLinqBenchmarking_FR)
        Dim objFRSummary As New clsLinqBenchmarking_FR
        Dim intCount As Integer = 0
        Dim dicBalancesCurrent As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus1 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus2 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus3 As New Dictionary(Of String, clsGXAccountBalance)
        Dim dicBalancesMinus4 As New Dictionary(Of String, clsGXAccountBalance)
        Dim objAcctBalCurrent As New clsGXAccountBalance

        '5 years or current fiscal year
        Dim objFY As clsGXFiscalYears = Nothing
        If blnShowFiveYear Then
            ' maxYears is set only in five-year mode. In single-year mode it keeps the value the
            ' caller passed in, and that value still limits the loop below.
            maxYears = Math.Min(4, GetFiveYearsNumber() - 1)
            objFY = mgrGXFiscalYears.GetCurrentFiscalYear()
        Else
            objFY = mgrGXFiscalYears.GetCurrentFiscalYear()
        End If
        Dim lstRatios As List(Of AEListItemInteger) = mgrGXStatic.StIList(mgrGXStatic.genmIStatic.FinancialRatio)
        Dim objCurrentFY = objFY
        Dim dtmStartDateYear As Date
        Dim dtmEndDateYear As Date
        ' Five-year mode starts from the current fiscal year's dates. Single-year mode uses the
        ' caller's date range for its first pass.
        If blnShowFiveYear Then
            dtmStartDateYear = objCurrentFY.FiscalYearBegin
            dtmEndDateYear = objCurrentFY.FiscalYearEnd
        Else
            dtmStartDateYear = dtmStartDate
            dtmEndDateYear = dtmEndDate
        End If

        For intCount = 0 To maxYears
            decCashEquivalent = 0
            decCurrentAssets = 0
            decCapital = 0
            decAssets = 0
            decLiabilities = 0
            decEquity = 0
            decIncome = 0

            ' Balances come from GetAccountBalancesCash whatever blnUseCash is. blnUseCash only
            ' affects the income total and the caption.
            dicBalancesCurrent = mgrGXBalances.GetAccountBalancesCash(dtmStartDateYear, dtmEndDateYear)

            decIncome = GetIncomeTotal(dicBalancesCurrent, blnUseCash)
            ' strGridHeader is not cleared first, so each year's name is prepended to whatever
            ' text the caller passed in.
            strGridHeader = ", " & objCurrentFY.DropDownString & strGridHeader

            ' Only postable accounts with a balance in this year's dictionary count. Their
            ' category decides whether they go to assets or liabilities.
            For Each account As clsGXAccounts In lstGXAssets
                If account.IsPostable = True Then
                    Dim AccountID As String = account.AccountID

                    If dicBalancesCurrent.ContainsKey(AccountID) Then
                        objAcctBalCurrent = dicBalancesCurrent.Item(AccountID)
                        If account.AccountCategory = mgrGXStatic.genmAccountCategory.Assets Then
                            ' Assets start from GetBalance(False). When blnUseBook is False, type
                            ' A or C accounts use NetWorthBalance instead.
                            decBalance = objAcctBalCurrent.GetBalance(False)

                            If Not blnUseBook AndAlso (account.TypeCode = "A" Or account.TypeCode = "C") Then
                                decBalance = objAcctBalCurrent.NetWorthBalance
                            End If

                            decAssets += decBalance
                            If arlCurrentAssetsAccounts.Exists(Function(x) x.AccountID = AccountID) Then
                                ' Each asset balance is added to total assets, and also to current
                                ' assets or cash equivalents when the account is in the caller's
                                ' matching list. One account can count toward all three.
                                decCurrentAssets += decBalance
                            End If
                            If arlCashEquivalentAccounts.Exists(Function(x) x.AccountID = AccountID) Then
                                decCashEquivalent += decBalance
                            End If
                        End If
                        If account.AccountCategory = mgrGXStatic.genmAccountCategory.Liabilities Then
                            ' Liabilities use the plain Balance. decCapital collects only the
                            ' accounts listed as current liabilities, and it is the denominator of
                            ' ratios 1 and 2.
                            decLiabilities += objAcctBalCurrent.Balance
                            If arlCurrentLiabilityAccounts.Exists(Function(x) x.AccountID = AccountID) Then
                                decCapital += objAcctBalCurrent.Balance
                            End If
                        End If
                    End If

                End If
            Next

            ' Equity is derived as assets minus liabilities. It is the numerator of ratio 5 and
            ' the denominator of ratio 6.
            decEquity = decAssets - decLiabilities

            Dim decNumerator As Decimal = 0
            Dim decDenominator As Decimal = 0
            Dim decRatio As Decimal = 0
            ' Each item of the static list is used as a clsGXFinancialRatio, so the list must hold
            ' that type. Its ID picks the numerator and denominator below.
            For Each objRatio As clsGXFinancialRatio In lstRatios
                Select Case objRatio.ID
                    Case 1
                        'acidTestRatio
                        decNumerator = decCashEquivalent
                        decDenominator = decCapital
                    Case 2
                        'current Ratio
                        decNumerator = decCurrentAssets
                        decDenominator = decCapital
                    Case 3
                        'debt structure
                        decNumerator = decCapital
                        decDenominator = decLiabilities
                    Case 4
                        'debt to asset
                        decNumerator = decLiabilities
                        decDenominator = decAssets

                    Case 5
                        'equity
                        decNumerator = decEquity
                        decDenominator = decAssets

                    Case 6
                        'debt to equity
                        decNumerator = decLiabilities
                        decDenominator = decEquity

                    Case 7
                        'capital turnover
                        decNumerator = decIncome
                        decDenominator = decAssets

                End Select

                ' For the current ratio, for example, current assets of 50000 and
                ' current-liability capital of 25000 are passed as numerator and denominator.
                decRatio = utlCmn.Ratio(decNumerator, decDenominator)

                ' The first year creates the ratio's object. Each later year hands its index to
                ' MapBalancesToFinancialRatio, which records that year's values on the existing
                ' entry.
                If dicRatios.ContainsKey(objRatio.ID) Then
                    clsLinqBenchmarking_FR.MapBalancesToFinancialRatio(intCount, objRatio.ID, dicRatios, decDenominator, decNumerator, decRatio)
                Else
                    ' The descriptive text comes from the static ratio item. The numbers stored
                    ' here are the values of the first year processed.
                    objFRSummary = New clsLinqBenchmarking_FR
                    objFRSummary.RatioID = objRatio.ID
                    objFRSummary.RatioName = objRatio.Text
                    objFRSummary.RatioCategory = objRatio.Category
                    objFRSummary.RatioDescription = objRatio.Help
                    objFRSummary.DenominatorDescription = objRatio.Denominator
                    objFRSummary.NumeratorDescription = objRatio.Numerator
                    objFRSummary.Denominator = decDenominator
                    objFRSummary.Numerator = decNumerator
                    objFRSummary.Ratio = decRatio
                    objFRSummary.GridHeader = strGridHeader
                    objFRSummary.TotalYears = maxYears
                    dicRatios.Add(objRatio.ID, objFRSummary)
                End If
            Next

            'get the next fiscal years, continue if possible
            objCurrentFY = mgrGXFiscalYears.GetPreviousFiscalYear(objCurrentFY)
            If objCurrentFY Is Nothing Then
                Exit For
            Else
                ' From the second pass on, every year uses full fiscal-year dates, even when the
                ' first pass used the caller's range.
                dtmStartDateYear = objCurrentFY.FiscalYearBegin
                dtmEndDateYear = objCurrentFY.FiscalYearEnd
            End If

        Next

        ' Takes the ratios in dictionary order, which follows the order in which the IDs were
        ' first added.
        mlstFRSummary = dicRatios.Values.ToList

        ' After a full loop intCount is maxYears + 1. Capping it at maxYears keeps it at the
        ' highest year index actually read.
        intCount = Math.Min(intCount, maxYears)
        ' Only five-year mode builds a chart. The single-year report gets the data and options
        ' text alone.
        If blnCreateReport Then
            Dim ctlChart As New C1.Win.C1Chart.C1Chart
            If blnShowFiveYear Then
                SetupFinancialRatiosBarChart(ctlChart, intCount)
                mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.RptFinancialRatiosFiveYearReport, "", "", "")
            Else
                mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.RptFinancialRatiosReport, "", "", "")
            End If

            Dim strReportBasis As String
            If blnUseCash Then
                strReportBasis = utlMsg.GetString(utlMsgBase.Reports.RptAcctMethodCash, "", "", "") & " "
            Else
                strReportBasis = utlMsg.GetString(utlMsgBase.Reports.RptAcctMethodAccrual, "", "", "") & " "
            End If

            If blnUseBook Then
                strReportBasis = strReportBasis & utlMsg.GetString(utlMsgBase.Reports.RptBookValue, "", "", "") & " "
            Else
                strReportBasis = strReportBasis & utlMsg.GetString(utlMsgBase.Reports.RptFairMarketValues, "", "", "") & " "
            End If
            ' Single-year captions also show the caller's end date, after the basis and valuation
            ' text.
            If Not blnShowFiveYear Then
                strReportBasis = strReportBasis & utlMsg.GetString(utlMsgBase.Reports.RptAsAt, "", "", "") & " " & dtmEndDate
            End If

            ' The five-year report takes maxYears, the starting year's end date and the chart
            ' bitmap. The single-year report takes none of these.
            If blnShowFiveYear Then
                Dim rptFinancialRatioReport As New FinancialRatio5YearReport

                rptFinancialRatioReport.Title = mstrCurrentTitle
                rptFinancialRatioReport.Options = strReportBasis
                rptFinancialRatioReport.Years = maxYears
                rptFinancialRatioReport.EndDate = objFY.FiscalYearEnd
                rptFinancialRatioReport.Chart = ctlChart.GetImage(System.Drawing.Imaging.ImageFormat.Bmp, New System.Drawing.Size(740, 370))
                rptFinancialRatioReport.DataSource = mlstFRSummary

                rptFinancialRatioReport.Run()
                mobjCurrentDocument = rptFinancialRatioReport.Document
            Else
                Dim rptFinancialRatioReport As New FinancialRatioReport

                rptFinancialRatioReport.Title = mstrCurrentTitle
                rptFinancialRatioReport.Options = strReportBasis
                rptFinancialRatioReport.DataSource = mlstFRSummary

                rptFinancialRatioReport.Run()
                mobjCurrentDocument = rptFinancialRatioReport.Document
            End If


        End If

        Return True

    End Function

    ''' <summary>
    ''' Lays out the financial ratios the same way as the efficiency bar chart, with categories
    ''' replaced by ratio names, even palette entries from 2 to 10 and general numeric labels on the
    ''' Y axis.
    ''' </summary>
    Public Sub SetupFinancialRatiosBarChart(ByRef ctl As C1.Win.C1Chart.C1Chart, intTotalYears As Integer)
        Dim intColors As Integer() = GetColours()
        Dim intC As Integer

        Dim csT As New C1.Win.C1Chart.ChartLineStyle
        Dim cs1 As New C1.Win.C1Chart.ChartLineStyle
        Dim cs2 As New C1.Win.C1Chart.ChartLineStyle
        Dim cs3 As New C1.Win.C1Chart.ChartLineStyle
        Dim cs4 As New C1.Win.C1Chart.ChartLineStyle
        Dim sdT As New C1.Win.C1Chart.ChartDataSeries
        Dim sd1 As New C1.Win.C1Chart.ChartDataSeries
        Dim sd2 As New C1.Win.C1Chart.ChartDataSeries
        Dim sd3 As New C1.Win.C1Chart.ChartDataSeries
        Dim sd4 As New C1.Win.C1Chart.ChartDataSeries

        ' Each array has one slot per ratio row. Unfilled years stay at zero.
        Dim dataT(mlstFRSummary.Count - 1) As Decimal
        Dim data1(mlstFRSummary.Count - 1) As Decimal
        Dim data2(mlstFRSummary.Count - 1) As Decimal
        Dim data3(mlstFRSummary.Count - 1) As Decimal
        Dim data4(mlstFRSummary.Count - 1) As Decimal

        Dim dataTD(mlstFRSummary.Count - 1) As Decimal
        Dim data1D(mlstFRSummary.Count - 1) As Decimal
        Dim data2D(mlstFRSummary.Count - 1) As Decimal
        Dim data3D(mlstFRSummary.Count - 1) As Decimal
        Dim data4D(mlstFRSummary.Count - 1) As Decimal

        'reset
        ctl.Reset()
        ctl.Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
        ctl.Style.BackColor = Color.Transparent

        'axis
        ctl.ChartArea.AxisX.AnnoMethod = C1.Win.C1Chart.AnnotationMethodEnum.ValueLabels
        ctl.ChartArea.AxisX.AnnotationRotation = 15
        ctl.ChartArea.AxisX.GridMajor.Visible = False
        ctl.ChartArea.AxisY.AnnoMethod = C1.Win.C1Chart.AnnotationMethodEnum.Values
        ctl.ChartArea.AxisY.AnnoFormat = C1.Win.C1Chart.FormatEnum.NumericGeneral
        ctl.ChartArea.AxisY.GridMajor.Visible = False

        ctl.ChartGroups.Group0.ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
        ctl.ChartGroups.Group0.ChartData.SeriesList.Clear()

        Dim cnt As Integer = 0
        ' Ratio n is plotted at X position n + 1, under its name. Year index 4 goes into the T
        ' arrays and index 0 into the 4 arrays.
        For Each objFRSummary As clsLinqBenchmarking_FR In mlstFRSummary
            Dim intT As Integer = intTotalYears
            For intC = 0 To intT
                Select Case intC
                    Case 4
                        dataT(cnt) = New Decimal(cnt + 1)
                        dataTD(cnt) = objFRSummary.RatioMinus4

                    Case 3
                        data1(cnt) = New Decimal(cnt + 1)
                        data1D(cnt) = objFRSummary.RatioMinus3
                    Case 2
                        data2(cnt) = New Decimal(cnt + 1)
                        data2D(cnt) = objFRSummary.RatioMinus2
                    Case 1
                        data3(cnt) = New Decimal(cnt + 1)
                        data3D(cnt) = objFRSummary.RatioMinus1
                    Case 0
                        data4(cnt) = New Decimal(cnt + 1)
                        data4D(cnt) = objFRSummary.Ratio
                End Select
            Next
            ctl.ChartArea.AxisX.ValueLabels.Add(cnt + 1, objFRSummary.RatioName)

            cnt += 1
        Next

        ' With the default palette, entry 2 is RGB (70, 91, 135) and entry 10 is (190, 195, 215).
        csT.Color = Color.FromArgb(intColors(2))
        cs1.Color = Color.FromArgb(intColors(4))
        cs2.Color = Color.FromArgb(intColors(6))
        cs3.Color = Color.FromArgb(intColors(8))
        cs4.Color = Color.FromArgb(intColors(10))

        sdT.LineStyle = csT
        sd1.LineStyle = cs1
        sd2.LineStyle = cs2
        sd3.LineStyle = cs3
        sd4.LineStyle = cs4

        With ctl.ChartGroups.Group0.ChartData
            ' Series are added from the oldest year to the current one, so each series index is
            ' intTotalYears - intC.
            For intC = intTotalYears To 0 Step -1
                Select Case intC
                    Case 4
                        .SeriesList.Add(sdT)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(dataT)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(dataTD)
                    Case 3
                        .SeriesList.Add(sd1)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(data1)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(data1D)
                    Case 2
                        .SeriesList.Add(sd2)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(data2)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(data2D)
                    Case 1
                        .SeriesList.Add(sd3)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(data3)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(data3D)
                    Case 0
                        .SeriesList.Add(sd4)
                        .SeriesList(intTotalYears - intC).X.CopyDataIn(data4)
                        .SeriesList(intTotalYears - intC).Y.CopyDataIn(data4D)
                End Select
            Next
        End With
    End Sub

#End Region

#Region "Optimizing Resources"

    Public Function GenCostOfProduction(strCommodityId As String, intCropYear As Integer, decQuantity As Decimal, strQuantityLabel As String, lstExpenseCategoryAccounts As List(Of clsGXAccounts), lstExpenseCategories As List(Of AEListItemString), blnShowFiveYear As Boolean, blnCreateReport As Boolean) As Boolean

        ' Computes, per expense category, the cost per unit for one commodity and crop year. Only
        ' the current slot is filled. The earlier-year values, the year count and the header stay
        ' at zero or empty even in five-year mode.
        mlstCOPSummary = New List(Of clsLinqBenchmarking_COP)

        Dim objCOPSummary As clsLinqBenchmarking_COP

        Dim intColors As Integer() = GetColours()
        Dim intC As Integer
        Dim decDataE As Decimal = 0
        Dim decDataEMinus1 As Decimal = 0
        Dim decDataEMinus2 As Decimal = 0
        Dim decDataEMinus3 As Decimal = 0
        Dim decDataEMinus4 As Decimal = 0
        Dim objCommodity As clsGXCommodities = Nothing
        Dim objBalancesCurrent As New clsGXAccountBalance
        Dim dicBalancesCurrent As Dictionary(Of String, clsCommoditiesBalance)
        Dim intYears As Integer = 0
        Dim strGridHeader As String = ""
        Dim strKey As String

        'get commodity
        objCommodity = mgrGXCommodities.GetByKey(strCommodityId)

        'dictionary of balances i.e. income, expense statistics
        dicBalancesCurrent = prvCommoditiesBalance.GetDictionaryExpense(intCropYear)

        ' Colours are assigned by category position, the same way as in the efficiency measures
        ' report.
        intC = 0
        For Each itemBase As AEListItemString In lstExpenseCategories
            objCOPSummary = New clsLinqBenchmarking_COP
            decDataE = 0

            For Each account As clsGXAccounts In marlExpense
                If account.IsPostable Then
                    If account.ExpenseCategory = itemBase.ID Then
                        ' Commodity balances are keyed by account ID, crop year and commodity ID
                        ' joined by commas. Only an exact match on all three adds to the category.
                        strKey = account.AccountID & "," & intCropYear & "," & strCommodityId
                        If dicBalancesCurrent.ContainsKey(strKey) AndAlso decQuantity <> 0 Then
                            ' A zero decQuantity adds nothing, since Decimal division by zero throws.
                            ' Each account is rounded before it is added.
                            decDataE += utlCmn.Round((dicBalancesCurrent(strKey).Balance) / decQuantity)
                        End If
                    End If
                End If
            Next

            ' Every category gets a row, even with no matching balances, so the chart and report
            ' list all categories.
            objCOPSummary = New clsLinqBenchmarking_COP(itemBase.Text, intColors(intC), decDataE, decDataEMinus1, decDataEMinus2, decDataEMinus3, decDataEMinus4, decQuantity, strQuantityLabel, strGridHeader, intYears)

            intC += 1

            mlstCOPSummary.Add(objCOPSummary)
        Next

        If blnCreateReport Then
            Dim chtGraph As New C1Chart

            Dim rptReport As New CostOfProductionReport

            ' blnShowFiveYear changes only the chart type and the title. With no earlier-year
            ' data, the bar chart's four older series are all zero.
            If blnShowFiveYear Then
                SetupCostOfProductionBarChart(chtGraph)
                mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.RptCostOfProductionFiveYearReport, "", "", "")
            Else
                SetupCostOfProductionPieChart(chtGraph)
                mstrCurrentTitle = utlMsg.GetString(utlMsgBase.Reports.RptCostOfProductionReport, "", "", "")
            End If

            rptReport.Title = mstrCurrentTitle
            rptReport.Chart = chtGraph.GetImage(System.Drawing.Imaging.ImageFormat.Bmp, New System.Drawing.Size(740, 370))
            ' When the commodity is found, its description comes before the quantity and label.
            ' For example, 50 and a label of units give "Description - 50 units".
            If objCommodity Is Nothing Then
                rptReport.Category = CStr(decQuantity) & " " & strQuantityLabel
            Else
                rptReport.Category = mgrGXCommodities.GetByKey(strCommodityId).Description & " - " & CStr(decQuantity) & " " & strQuantityLabel
            End If
            rptReport.Options = String.Empty
            rptReport.QuantityLabel = strQuantityLabel
            rptReport.ShowFiveYear = blnShowFiveYear

            rptReport.DataSource = mlstCOPSummary

            rptReport.Run()
            mobjCurrentDocument = rptReport.Document
        End If

        Return True

    End Function

    ''' <summary>
    ''' Mirrors the efficiency pie chart, with each category's current expense per unit as its
    ''' slice. Labels show each slice's share of the expense total.
    ''' </summary>
    Public Sub SetupCostOfProductionPieChart(ByRef ctl As C1.Win.C1Chart.C1Chart)
        Dim intColors As Integer() = GetColours()
        ctl.Reset()
        ctl.Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
        ctl.Style.BackColor = Color.Transparent
        ctl.Header.Text = utlMsg.GetString(utlMsgBase.Reports.COP_title_graphheader, "", "", "")
        ctl.Header.Style.Font = New Font("Arial", 10.0!, FontStyle.Bold)
        ctl.Header.Visible = False

        'labels
        ctl.ChartLabels.DefaultLabelStyle.BackColor = SystemColors.Info
        ctl.ChartLabels.DefaultLabelStyle.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.ThinLine
        ctl.ChartLabels.DefaultLabelStyle.Font = New Font("Arial", 8.0!)
        ctl.ChartLabels.LabelsCollection.Clear()

        'pie
        ctl.ChartGroups(0).ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Pie
        ctl.ChartGroups(0).ChartData.SeriesList.Clear()
        ctl.ChartArea.PlotArea.View3D.Depth = 16
        ctl.ChartArea.PlotArea.View3D.Elevation = 57

        'check if 0 ratio for all
        Dim intC As Integer
        Dim decRatioSum As Decimal = 0
        ' The expense total is the denominator for every label's percentage.
        For Each objSummary In mlstCOPSummary
            decRatioSum += objSummary.Expense
        Next
        If decRatioSum = 0 Then
            ctl.Header.Visible = False
        End If

        'pie data
        intC = 0
        For Each objCostSummary In mlstCOPSummary
            Dim m_serData As C1.Win.C1Chart.ChartDataSeries = ctl.ChartGroups(0).ChartData.SeriesList.AddNewSeries
            m_serData.PointData.Length = 1
            m_serData.PointData(0) = New PointF(1, Convert.ToSingle(objCostSummary.Expense))
            m_serData.LineStyle.Color = Color.FromArgb(intColors(intC))
            m_serData.Label = objCostSummary.Category
            ' Only non-zero slices get a label, so the percentage division runs only for them.
            If objCostSummary.Expense <> 0 Then
                Dim lbl As C1.Win.C1Chart.Label = ctl.ChartLabels.LabelsCollection.AddNewLabel
                lbl.AttachMethod = C1.Win.C1Chart.AttachMethodEnum.DataIndex

                With lbl.AttachMethodData
                    .GroupIndex = 0
                    .PointIndex = 0
                    .SeriesIndex = intC
                End With

                ' For example, expenses of 30 and 70 give labels of 30% and 70%, rounded to whole
                ' numbers.
                lbl.Text = objCostSummary.Category & " (" & utlCmn.Round((objCostSummary.Expense / decRatioSum) * 100, 0) & "%)"

                lbl.Compass = C1.Win.C1Chart.LabelCompassEnum.West
                lbl.Connected = True
                lbl.Offset = 30
                lbl.Visible = True

            End If
            intC += 1
        Next
    End Sub

    ''' <summary>
    ''' Draws five series, oldest year first, with one bar per category in each. Every series is
    ''' added whatever the number of years.
    ''' </summary>
    Public Sub SetupCostOfProductionBarChart(ByRef ctl As C1.Win.C1Chart.C1Chart)
        Dim dtmCurrentEnd As Date = mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearEnd
        Dim intEndYear As Integer = dtmCurrentEnd.Year
        Dim intColors As Integer() = GetColours()
        Dim intC As Integer

        Dim csT As New C1.Win.C1Chart.ChartLineStyle
        Dim cs1 As New C1.Win.C1Chart.ChartLineStyle
        Dim cs2 As New C1.Win.C1Chart.ChartLineStyle
        Dim cs3 As New C1.Win.C1Chart.ChartLineStyle
        Dim cs4 As New C1.Win.C1Chart.ChartLineStyle
        Dim sdT As New C1.Win.C1Chart.ChartDataSeries
        Dim sd1 As New C1.Win.C1Chart.ChartDataSeries
        Dim sd2 As New C1.Win.C1Chart.ChartDataSeries
        Dim sd3 As New C1.Win.C1Chart.ChartDataSeries
        Dim sd4 As New C1.Win.C1Chart.ChartDataSeries

        Dim dataT(mlstCOPSummary.Count - 1) As Decimal
        Dim data1(mlstCOPSummary.Count - 1) As Decimal
        Dim data2(mlstCOPSummary.Count - 1) As Decimal
        Dim data3(mlstCOPSummary.Count - 1) As Decimal
        Dim data4(mlstCOPSummary.Count - 1) As Decimal

        Dim dataTD(mlstCOPSummary.Count - 1) As Decimal
        Dim data1D(mlstCOPSummary.Count - 1) As Decimal
        Dim data2D(mlstCOPSummary.Count - 1) As Decimal
        Dim data3D(mlstCOPSummary.Count - 1) As Decimal
        Dim data4D(mlstCOPSummary.Count - 1) As Decimal

        'reset
        ctl.Reset()
        ctl.Style.Border.BorderStyle = C1.Win.C1Chart.BorderStyleEnum.Solid
        ctl.Style.BackColor = Color.Transparent

        ctl.Header.Text = utlMsg.GetString(utlMsgBase.Reports.COP_title_graphheader, "", "", "")
        ctl.Header.Style.Font = New Font("Arial", 10.0!, FontStyle.Bold)
        ctl.Header.Visible = False

        'axis
        ctl.ChartArea.AxisX.AnnoMethod = C1.Win.C1Chart.AnnotationMethodEnum.ValueLabels
        ctl.ChartArea.AxisX.AnnotationRotation = 15
        ctl.ChartArea.AxisX.GridMajor.Visible = False
        ctl.ChartArea.AxisY.AnnoMethod = C1.Win.C1Chart.AnnotationMethodEnum.Values

        ctl.ChartArea.AxisY.AnnoFormat = C1.Win.C1Chart.FormatEnum.NumericFixed
        ctl.ChartArea.AxisY.GridMajor.Visible = False

        ctl.ChartGroups.Group0.ChartType = C1.Win.C1Chart.Chart2DTypeEnum.Bar
        ctl.ChartGroups.Group0.ChartData.SeriesList.Clear()

        intC = 0

        ' All five X arrays get the same category positions, 1, 2, 3 and so on, matching the axis
        ' labels.
        For Each objCOPSummary In mlstCOPSummary
            dataT(intC) = New Decimal(intC + 1)
            data1(intC) = New Decimal(intC + 1)
            data2(intC) = New Decimal(intC + 1)
            data3(intC) = New Decimal(intC + 1)
            data4(intC) = New Decimal(intC + 1)
            data4D(intC) = objCOPSummary.ExpenseMinus4
            data3D(intC) = objCOPSummary.ExpenseMinus3
            data2D(intC) = objCOPSummary.ExpenseMinus2
            data1D(intC) = objCOPSummary.ExpenseMinus1
            dataTD(intC) = objCOPSummary.Expense
            ctl.ChartArea.AxisX.ValueLabels.Add(intC + 1, objCOPSummary.Category)
            intC = intC + 1
        Next

        ' Uses consecutive palette entries 3 to 7, not the every-other spacing of the other bar
        ' charts.
        csT.Color = Color.FromArgb(intColors(3))
        cs1.Color = Color.FromArgb(intColors(4))
        cs2.Color = Color.FromArgb(intColors(5))
        cs3.Color = Color.FromArgb(intColors(6))
        cs4.Color = Color.FromArgb(intColors(7))

        sdT.LineStyle = csT
        sd1.LineStyle = cs1
        sd2.LineStyle = cs2
        sd3.LineStyle = cs3
        sd4.LineStyle = cs4

        With ctl.ChartGroups.Group0.ChartData
            .SeriesList.Add(sdT)
            .SeriesList.Add(sd1)
            .SeriesList.Add(sd2)
            .SeriesList.Add(sd3)
            .SeriesList.Add(sd4)
            ' Series 0 gets the oldest values (ExpenseMinus4) and series 4 gets the current
            ' Expense, so the bars read from oldest to newest.
            .SeriesList(0).X.CopyDataIn(data4)
            .SeriesList(0).Y.CopyDataIn(data4D)
            .SeriesList(1).X.CopyDataIn(data3)
            .SeriesList(1).Y.CopyDataIn(data3D)
            .SeriesList(2).X.CopyDataIn(data2)
            .SeriesList(2).Y.CopyDataIn(data2D)
            .SeriesList(3).X.CopyDataIn(data1)
            .SeriesList(3).Y.CopyDataIn(data1D)
            .SeriesList(4).X.CopyDataIn(dataT)
            .SeriesList(4).Y.CopyDataIn(dataTD)
        End With
    End Sub

#End Region

#Region "Local Functions"

    ''' <summary>
    ''' Get total Income for specific balance categories
    ''' </summary>
    ''' <param name="dicBalances">The dictionary containing the balances to use</param>
    ''' <param name="lstEnterprises">The Enterprises from which to calculate the values based on their split shares for each income account. If no enterprises, distribute based on total income only.</param>
    ''' <param name="blnUseCash">If True, use Cash balances. If False, use Accrual balances</param>
    ''' <returns>Decimal = Total of Income</returns>
    ''' <remarks></remarks>
    Private Function GetIncomeTotal(ByRef dicBalances As Dictionary(Of String, clsGXAccountBalance), lstEnterprises As List(Of clsGXEnterprises), blnUseCash As Boolean, Optional blnNoEntIsFullBalance As Boolean = False) As Decimal
        ' Sums the income balances weighted by the split shares of the given enterprises. The
        ' blnNoEntIsFullBalance argument is not read here.
        Dim decIncome As Decimal = 0
        'Get a dictionary summary of accounts and their split percentages
        Dim lstEnterpriseIDs As New List(Of String)
        ' With no enterprises, an empty ID list is passed, and the share dictionary built from it
        ' decides which accounts count.
        If lstEnterprises.Count > 0 Then
            lstEnterpriseIDs = (From x In lstEnterprises Select x.EnterpriseID).ToList
        End If

        ' Maps an account ID to a share percent. An account that is missing from the map adds
        ' nothing to the total.
        Dim dicAccountSplitShares = prvGXEnterpriseSplits.GetAccountsSplitsSummaryDictionary(lstEnterpriseIDs)

        'For Each Income Account in the BalancesDictionary
        For Each objBal As clsGXAccountBalance In dicBalances.Values
            Dim objID As String = objBal.AccountID
            'If this account is defined as Income, then process the balance
            If marlIncome.Exists(Function(x) x.AccountID = objID) Then
                ' A balance counts only if its account is in marlIncome, is postable and has a
                ' share. For example, a balance of 8000 with a 25 share adds 2000, rounded to 2
                ' decimals.
                If objBal.IsPostable AndAlso dicAccountSplitShares.ContainsKey(objID) Then
                    'Add this balance amount multiplied by the share percentage of the selected enterprises.
                    decIncome += utlCmn.Round(objBal.GetBalance(blnUseCash) * (dicAccountSplitShares(objID) / 100), 2)
                End If
            End If
        Next

        Return decIncome
    End Function


    ''' <summary>
    ''' Sums every postable income balance in full, with no split weighting and no rounding.
    ''' GenFinancialRatios uses it for the capital turnover numerator.
    ''' </summary>
    Private Function GetIncomeTotal(ByRef dicBalances As Dictionary(Of String, clsGXAccountBalance), blnUseCash As Boolean) As Decimal
        Dim decIncome As Decimal = 0

        'For Each Income Account in the BalancesDictionary
        For Each objBal As clsGXAccountBalance In dicBalances.Values
            Dim objID As String = objBal.AccountID
            'If this account is defined as Income, then process the balance
            If marlIncome.Exists(Function(x) x.AccountID = objID) Then
                If objBal.IsPostable Then
                    ' Membership in marlIncome is checked first, so InitIncomeAccounts must have
                    ' run, or the lookup has no list to search.
                    decIncome += objBal.GetBalance(blnUseCash)
                End If
            End If
        Next

        Return decIncome
    End Function

    ''' <summary>
    ''' Builds a palette that runs from a dark blue-grey at index 0 to white at the last index, with
    ''' even steps in between. Colours are returned as ARGB integers.
    ''' </summary>
    Public Shared Function GetColours(Optional intSteps As Integer = 14) As Integer()

        Dim intResults(intSteps - 1) As Integer
        ' The step sizes are integer-divided by the step count. With the default 14 steps, they
        ' are 15 for red, 13 for green and 10 for blue.
        Dim intDR As Integer = 215 \ intSteps
        Dim intDG As Integer = 190 \ intSteps
        Dim intDB As Integer = 140 \ intSteps
        Dim intR, intG, intB As Integer

        For intC = 0 To intSteps - 1
            intR = 40
            intG = 65
            intB = 115

            ' Select Case takes the first match. With intSteps = 1, index 0 matches Case 0 and
            ' keeps the default colour, so white never appears.
            Select Case intC
                Case 0
                    'keep default color
                Case intSteps - 1
                    ' The last entry is always white whatever the step count, which is at least 2
                    ' for this case to be reached.
                    intR = 255
                    intG = 255
                    intB = 255

                Case Else
                    'shade color from total income to total expense
                    intR += intC * intDR
                    intG += intC * intDG
                    intB += intC * intDB

            End Select

            ' Alpha 255 makes each entry opaque. Callers turn the integer back into a colour with
            ' Color.FromArgb.
            intResults(intC) = Color.FromArgb(255, intR, intG, intB).ToArgb
        Next

        Return intResults

    End Function

    ''' <summary>
    ''' Returns the localized cash or accrual caption used on the production unit costing reports.
    ''' </summary>
    Public Function GetAccountingMethod(blnIsCash As Boolean) As String
        If blnIsCash Then
            Return utlMsg.GetString(utlMsgBase.Reports.RptAcctMethodCash, "", "", "")
        Else
            Return utlMsg.GetString(utlMsgBase.Reports.RptAcctMethodAccrual, "", "", "")
        End If
    End Function

#End Region

#End Region

End Class
