' Builds the account balances, contact balances and cash-flow figures that reports show, all from
' the Accounts, Transactions and TransactionDetails tables. Each public entry point runs one or
' more SQL strings through glbConnections.Connection and maps the reader rows into objects keyed
' by account, contact or period. It then merges those results in a set order. For accounts, the
' account list supplies the rows and the period or cumulative sums fill Balance; earnings are then
' closed into the equity accounts, AR and AP are overwritten, and UpdateTotals recomputes parent
' and subtotal rows last. The other public helpers reshape a balance dictionary in place and,
' except RemoveZeros, finish by calling UpdateTotals again.
Namespace AEDB
''' <summary>
''' Every member is Shared, so nothing is kept between calls except the four quoted literals below.
''' The balance queries sign amounts by account number. Accounts numbered 200000 to 499999 count
''' credits as positive and every other account counts debits as positive. For example, account
''' 300100 with a credit of 500 and a debit of 200 sums to 300, and account 100500 with a debit of
''' 500 and a credit of 200 also sums to 300.
''' </summary>
Friend Class prvGXBalances
	''' <summary>
	''' Chooses the receivable or payable variant in GetARAPSql, GetARAPBalance and
	''' GetContactLastPaymentSql.
	''' </summary>
	Private Enum menmARAP
		Receivables
		Payables
	End Enum

	''' <summary>
	''' Holds one row of the shape GetFMVCapitalAssetSql selects: book-value account, capital asset,
	''' year, month and total value.
	''' </summary>
	Private Class clsFMVCapitalAssets
		Public BookValueAccountId As String
		Public CapitalAssetID As String
		Public Year As Integer
		Public Month As Integer
		Public TotalValue As Decimal
	End Class

	''' <summary>
	''' These are quoted SQL literals for detail types G, H, X and Y, built once and spliced into
	''' the payment and contact queries. In those queries G and X rows are matched as charges and H
	''' and Y rows as payments.
	''' </summary>
	Private Shared mstrG As String = utlData.DbString("G")
	Private Shared mstrH As String = utlData.DbString("H")
	Private Shared mstrX As String = utlData.DbString("X")
	Private Shared mstrY As String = utlData.DbString("Y")

	''' <summary>
	''' Returns one account's Balance and Quantity from the start of the least recent fiscal year
	''' through dtmAsAt. It can leave out one transaction so that transaction's own effect is not
	''' counted. The account's descriptive fields come from Accounts. If the account has no matching
	''' transaction details, Balance and Quantity keep the values a new clsGXAccountBalance starts
	''' with.
	''' </summary>
	Public Shared Function GetTransactionTotal(dtmAsAt As DateTime, strAccountID As String, Optional strTransactionIDToExclude As String = "") As clsGXAccountBalance
		Dim dicAccountsBalances As Dictionary(Of String, clsGXAccountBalance)
		Dim objAccountBalance As clsGXAccountBalance = Nothing

		' The least recent fiscal year's begin date is the lower bound, so the total is cumulative
		' across all recorded years rather than limited to the year containing dtmAsAt.
		Dim objFiscalYearCurrent As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear

		' Item throws KeyNotFoundException when strAccountID is not a row of Accounts.
		objAccountBalance = prvGXBalances.GetAccountsDictionary(strAccountID).Item(strAccountID)
		' The query groups by account and keeps this one with HAVING, so the result holds at most
		' this one key.
		dicAccountsBalances = prvGXBalances.GetAccountBalancesDictionary(objFiscalYearCurrent.FiscalYearBegin, dtmAsAt, strAccountID, strTransactionIDToExclude)

		If dicAccountsBalances.ContainsKey(strAccountID) Then
			objAccountBalance.Balance = dicAccountsBalances.Item(strAccountID).Balance
			objAccountBalance.Quantity = dicAccountsBalances.Item(strAccountID).Quantity
		End If

		Return objAccountBalance
	End Function

	''' <summary>
	''' Builds balance-sheet and income-statement figures for every account as at dtmMaxDate.
	''' Income-statement accounts take the dtmMinDate to dtmMaxDate period sum, while balance-sheet
	''' accounts take the cumulative sum from the least recent fiscal year. On top of these it
	''' layers, in order: fair market values, capital asset values, optional cash-basis figures,
	''' retained earnings, current earnings, historical opening balances and the AR and AP figures.
	''' UpdateTotals then fills parent and subtotal rows. Every account row is in the result,
	''' including those with no activity.
	''' </summary>
	Public Shared Function GetAccountBalances(dtmMinDate As DateTime, dtmMaxDate As DateTime, Optional blnIncludeCash As Boolean = False) As Dictionary(Of String, clsGXAccountBalance)
		Dim dicAccountsBalances As New Dictionary(Of String, clsGXAccountBalance)
		Dim dicChargesDictionary As Dictionary(Of String, Decimal) = Nothing
		Dim dicPaymentsDictionary As Dictionary(Of String, Decimal) = Nothing
		Dim objAccountBalance As clsGXAccountBalance = Nothing
		' Only TypeOfBusiness "C" keeps accounts of TypeCode P and D on the balance sheet. For any
		' other value they are handled like income accounts, here and in the retained earnings
		' loop.
		Dim blnBusinessCorpNonPro As Boolean = mgrGXBusinessInformation.Settings.TypeOfBusiness = "C"

		' The begin date of the fiscal year containing dtmMaxDate is where earnings stop counting
		' as prior years and start counting as the current year.
		Dim objFiscalYearAtMaxDate As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmMaxDate)
		Dim objFiscalYearLeastRecent As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear
		dicAccountsBalances = prvGXBalances.GetAccountsDictionary
		' This is the cumulative sum from the least recent fiscal year's begin through dtmMaxDate,
		' used for balance-sheet accounts.
		Dim dicAccountsBalancesCurrent As Dictionary(Of String, clsGXAccountBalance) = prvGXBalances.GetAccountBalancesDictionary(objFiscalYearLeastRecent.FiscalYearBegin, dtmMaxDate)
		' This is the period sum between the two arguments, used for income-statement accounts and
		' for current earnings.
		Dim dicAccountsBalancesPeriod As Dictionary(Of String, clsGXAccountBalance) = prvGXBalances.GetAccountBalancesDictionary(dtmMinDate, dtmMaxDate)
		' The prior-years sum runs from the least recent fiscal year's begin to the day before the
		' as-at year begins. It covers only years already closed relative to dtmMaxDate.
		Dim dicAccountsBalancesPrevious As Dictionary(Of String, clsGXAccountBalance) = prvGXBalances.GetAccountBalancesDictionary(objFiscalYearLeastRecent.FiscalYearBegin, DateAdd(DateInterval.Day, -1, objFiscalYearAtMaxDate.FiscalYearBegin))
		' These are historical opening balances of the least recent fiscal year, which the regular
		' queries exclude. Below they only adjust retained earnings.
		Dim dicOpeningBalancesHistorical As Dictionary(Of String, clsGXAccountBalance) = prvGXBalances.GetHistoricalBalancesDictionary
		Dim objAccountBalancePrevious As clsGXAccountBalance
		Dim objAccountBalancePeriod As clsGXAccountBalance
		Dim objAccountBalanceHistorical As clsGXAccountBalance
		Dim objBalanceEquity As clsGXAccountBalance

		' Charges and payments stay Nothing when cash figures are not requested. The cash block in
		' the loop is guarded by the same flag, so they are never read in that case.
		If blnIncludeCash Then
			dicChargesDictionary = prvGXBalances.GetChargesDictionary(dtmMinDate, dtmMaxDate)
			dicPaymentsDictionary = prvGXBalances.GetPaymentsDictionary(dtmMinDate, dtmMaxDate)
		End If

		' Stored fair market values are keyed by account. Capital asset values are also keyed by
		' account but apply only to TypeCode C accounts.
		Dim dicFairMarketValues As Dictionary(Of String, Decimal) = prvGXBalances.GetFMVAssetsDictionary(dtmMaxDate)
		Dim dicCapitalAssets As Dictionary(Of String, Decimal) = prvGXCapitalAssets.GetFairMarketValues(dtmMaxDate)

		' objAccountBalance and dicAccountsBalances.Item(objAccountBalance.AccountID) are the same
		' object, so each write below changes the returned entry.
		For Each objAccountBalance In dicAccountsBalances.Values
			' VB's And binds tighter than Or, so this reads as: income, or expense, or (P and not
			' a C business), or (D and not a C business).
			If objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Income Or
				objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Expense Or
				objAccountBalance.TypeCode = "P" And blnBusinessCorpNonPro = False Or
				objAccountBalance.TypeCode = "D" And blnBusinessCorpNonPro = False Then
				' Income-statement accounts show only the period activity. Those with no rows in
				' the period keep the default amounts set by GetAccountsDictionary.
				If dicAccountsBalancesPeriod.ContainsKey(objAccountBalance.AccountID) Then
					dicAccountsBalances.Item(objAccountBalance.AccountID).Balance = dicAccountsBalancesPeriod.Item(objAccountBalance.AccountID).Balance
					dicAccountsBalances.Item(objAccountBalance.AccountID).Quantity = dicAccountsBalancesPeriod.Item(objAccountBalance.AccountID).Quantity
				End If
			Else
				' Balance-sheet accounts carry the cumulative amount. NetWorthBalance starts equal
				' to Balance and is replaced below when a market value exists.
				If dicAccountsBalancesCurrent.ContainsKey(objAccountBalance.AccountID) Then
					dicAccountsBalances.Item(objAccountBalance.AccountID).Balance = dicAccountsBalancesCurrent.Item(objAccountBalance.AccountID).Balance
					dicAccountsBalances.Item(objAccountBalance.AccountID).NetWorthBalance = dicAccountsBalancesCurrent.Item(objAccountBalance.AccountID).Balance
					dicAccountsBalances.Item(objAccountBalance.AccountID).Quantity = dicAccountsBalancesCurrent.Item(objAccountBalance.AccountID).Quantity
				End If
			End If

			' A stored fair market value replaces NetWorthBalance but leaves Balance at the book
			' amount.
			If dicFairMarketValues.ContainsKey(objAccountBalance.AccountID) Then
				dicAccountsBalances.Item(objAccountBalance.AccountID).FairMarketValue = dicFairMarketValues.Item(objAccountBalance.AccountID)
				dicAccountsBalances.Item(objAccountBalance.AccountID).NetWorthBalance = dicFairMarketValues.Item(objAccountBalance.AccountID)
			End If

			' For TypeCode C, a capital asset value overrides any stored FMV applied just above.
			' Without one, FairMarketValue and NetWorthBalance are forced to zero.
			If objAccountBalance.TypeCode = "C" Then
				If dicCapitalAssets.ContainsKey(objAccountBalance.AccountID) Then
					dicAccountsBalances.Item(objAccountBalance.AccountID).FairMarketValue = dicCapitalAssets.Item(objAccountBalance.AccountID)
					dicAccountsBalances.Item(objAccountBalance.AccountID).NetWorthBalance = dicCapitalAssets.Item(objAccountBalance.AccountID)
				Else
					dicAccountsBalances.Item(objAccountBalance.AccountID).FairMarketValue = 0.0
					dicAccountsBalances.Item(objAccountBalance.AccountID).NetWorthBalance = 0.0
				End If
			End If
			If blnIncludeCash And (objAccountBalance.TypeCode = "P" Or
				objAccountBalance.TypeCode = "D" Or
				objAccountBalance.TypeCode = "I" Or
				objAccountBalance.TypeCode = "E") Then
				' An account missing from either dictionary keeps its default Charges or Payments,
				' and that default feeds the CashBalance line.
				If dicChargesDictionary.ContainsKey(objAccountBalance.AccountID) Then
					dicAccountsBalances.Item(objAccountBalance.AccountID).Charges = dicChargesDictionary.Item(objAccountBalance.AccountID)
				End If
				If dicPaymentsDictionary.ContainsKey(objAccountBalance.AccountID) Then
					dicAccountsBalances.Item(objAccountBalance.AccountID).Payments = dicPaymentsDictionary.Item(objAccountBalance.AccountID)
				End If
				' The cash balance removes charges and adds payments. For example, Balance 1000,
				' Charges 300 and Payments 120 give 820.
				dicAccountsBalances.Item(objAccountBalance.AccountID).CashBalance = dicAccountsBalances.Item(objAccountBalance.AccountID).Balance - dicAccountsBalances.Item(objAccountBalance.AccountID).Charges + dicAccountsBalances.Item(objAccountBalance.AccountID).Payments
			End If
		Next

		' Calculate Retained Earnings Account Balance
		For Each objAccountBalancePrevious In dicAccountsBalancesPrevious.Values
			' Earnings from years before the as-at year close into retained earnings. Income, plus
			' P and D accounts for non-C businesses, adds its prior balance, and expense subtracts
			' it. For example, prior income 5000 and prior expense 3200 raise retained earnings by
			' 1800.
			If dicAccountsBalances.Item(objAccountBalancePrevious.AccountID).AccountCategory = mgrGXStatic.genmAccountCategory.Income Or
				dicAccountsBalances.Item(objAccountBalancePrevious.AccountID).TypeCode = "P" And blnBusinessCorpNonPro = False Or
				dicAccountsBalances.Item(objAccountBalancePrevious.AccountID).TypeCode = "D" And blnBusinessCorpNonPro = False Then
				' Item throws if the RetainedEarningsAccountID in settings is not among the loaded
				' accounts.
				objBalanceEquity = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID)
				objBalanceEquity.Balance += objAccountBalancePrevious.Balance
			End If
			If dicAccountsBalances.Item(objAccountBalancePrevious.AccountID).AccountCategory = mgrGXStatic.genmAccountCategory.Expense Then
				objBalanceEquity = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID)
				objBalanceEquity.Balance -= objAccountBalancePrevious.Balance
			End If
		Next

		' Calculate Current Earnings Account Balance
		For Each objAccountBalancePeriod In dicAccountsBalancesPeriod.Values
			' Current earnings uses only the income and expense period sums, so P and D accounts
			' do not enter here. For example, period income 800 and expense 300 add 500 to the
			' current earnings account.
			If dicAccountsBalances.Item(objAccountBalancePeriod.AccountID).AccountCategory = mgrGXStatic.genmAccountCategory.Income Then
				objBalanceEquity = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID)
				objBalanceEquity.Balance += objAccountBalancePeriod.Balance
			End If
			If dicAccountsBalances.Item(objAccountBalancePeriod.AccountID).AccountCategory = mgrGXStatic.genmAccountCategory.Expense Then
				objBalanceEquity = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID)
				objBalanceEquity.Balance -= objAccountBalancePeriod.Balance
			End If
		Next

		For Each objAccountBalanceHistorical In dicOpeningBalancesHistorical.Values
			' AR and AP are skipped because their balances are replaced outright by GetARAPBalance
			' after this loop.
			If objAccountBalanceHistorical.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID Or
				objAccountBalanceHistorical.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID Then
				' DO NOTHING
			Else
				' An account whose DefaultColumn matches the retained earnings account adds its
				' historical balance, and any other subtracts it. For example, a historical
				' balance of 400 on an account with a different DefaultColumn lowers retained
				' earnings by 400.
				If dicAccountsBalances.Item(objAccountBalanceHistorical.AccountID).DefaultColumn = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).DefaultColumn Then
					objBalanceEquity = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID)
					objBalanceEquity.Balance += objAccountBalanceHistorical.Balance
				Else
					objBalanceEquity = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID)
					objBalanceEquity.Balance -= objAccountBalanceHistorical.Balance
				End If
			End If
		Next

		'ARAP
		dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID).Balance = prvGXBalances.GetARAPBalance(objFiscalYearLeastRecent.FiscalYearBegin, dtmMaxDate, menmARAP.Receivables)
		' The AR figure from the cumulative query is discarded. Balance and NetWorthBalance each
		' get the result of a separate GetARAPBalance call over the same range.
		dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID).NetWorthBalance = prvGXBalances.GetARAPBalance(objFiscalYearLeastRecent.FiscalYearBegin, dtmMaxDate, menmARAP.Receivables)

		' GetARAPBalance signs payables credit-positive and receivables debit-positive regardless
		' of account number. Its own filter decides which historical opening rows count.
		dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID).Balance = prvGXBalances.GetARAPBalance(objFiscalYearLeastRecent.FiscalYearBegin, dtmMaxDate, menmARAP.Payables)
		dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID).NetWorthBalance = prvGXBalances.GetARAPBalance(objFiscalYearLeastRecent.FiscalYearBegin, dtmMaxDate, menmARAP.Payables)
		' This must run last. It zeroes P rows and rebuilds P and T rows from the amounts set
		' above.
		prvGXBalances.UpdateTotals(dicAccountsBalances)
		Return dicAccountsBalances
	End Function

	''' <summary>
	''' Returns every account with its default amounts, except retained earnings, which receives the
	''' historical opening balances offset the same way as in GetAccountBalances. AR and AP are
	''' again left out of the offset. UpdateTotals is not called, so P and T rows keep the values
	''' they were loaded with.
	''' </summary>
	Public Shared Function GetAccountBalancesHistoricalsOnly(dtmMinDate As DateTime, dtmMaxDate As DateTime) As Dictionary(Of String, clsGXAccountBalance)
		Dim dicAccountsBalances As New Dictionary(Of String, clsGXAccountBalance)
		Dim dicOpeningBalancesHistorical As Dictionary(Of String, clsGXAccountBalance)
		Dim objAccountBalanceHistorical As clsGXAccountBalance
		Dim objBalanceEquity As clsGXAccountBalance
		Dim objFiscalYearLeastRecent As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear
		dicAccountsBalances = prvGXBalances.GetAccountsDictionary

		dicOpeningBalancesHistorical = prvGXBalances.GetHistoricalBalancesDictionary
		'ARAP ACCOUNTS IN OPENING BALANCES ARE ITEMS (NOT HAVING YET BEEN PAID OFF) AND SHOULD BE OVERWRITTEN
		'AND NOT PLAYING PART IN THE GAIN OR LOSS TO EQUITY TO BALANCE SHEET
		For Each objAccountBalanceHistorical In dicOpeningBalancesHistorical.Values
			If objAccountBalanceHistorical.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID Or
				objAccountBalanceHistorical.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID Then
				' DO NOTHING
			Else
				' This is the same rule as in GetAccountBalances: an account sharing retained
				' earnings' DefaultColumn adds, and any other subtracts.
				If dicAccountsBalances.Item(objAccountBalanceHistorical.AccountID).DefaultColumn = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).DefaultColumn Then
					objBalanceEquity = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID)
					objBalanceEquity.Balance += objAccountBalanceHistorical.Balance
				Else
					objBalanceEquity = dicAccountsBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID)
					objBalanceEquity.Balance -= objAccountBalanceHistorical.Balance
				End If
			End If
		Next
		Return dicAccountsBalances
	End Function

	''' <summary>
	''' Recomputes rolled-up rows in one pass over the accounts in their sorted order. An H row
	''' opens a section and resets the running sums, D and S rows add to them, and a T row receives
	''' them. A P row becomes the current parent, is zeroed, and then collects every following row
	''' whose ParentAccountID equals its AccountID. P rows themselves never add to the running sums;
	''' only their D and S children do.
	''' </summary>
	Public Shared Sub UpdateTotals(dicBalances As Dictionary(Of String, clsGXAccountBalance), Optional lstAccountIDsToExcludeFromTotals As List(Of String) = Nothing)
		Dim decBalance As Decimal
		Dim decNetWorthBalance As Decimal
		Dim decFairMarketValue As Decimal
		Dim decCharges As Decimal
		Dim decPayments As Decimal
		Dim decCashBalance As Decimal

		Dim objTotal As New clsGXAccountBalance
		Dim lstBalances As New List(Of clsGXAccountBalance)

		lstBalances.AddRange(dicBalances.Values)
		' Sorts with clsGXAccountBalance's own comparison. Children must sort after their P parent
		' and inside their H to T section, or their amounts land in the wrong totals.
		lstBalances.Sort()

		For Each objBalance As clsGXAccountBalance In lstBalances
			' Excluded accounts are skipped entirely. They neither add to a parent or section nor,
			' if they are H, T or P rows, reset, receive or start totals.
			If lstAccountIDsToExcludeFromTotals IsNot Nothing AndAlso lstAccountIDsToExcludeFromTotals.Contains(objBalance.AccountID) Then
				Continue For
			End If

			' This test runs before the Select, so a P row is compared with the parent set
			' earlier, not with itself.
			If objBalance.ParentAccountID <> String.Empty And objBalance.ParentAccountID = objTotal.AccountID Then
				objTotal.Balance += objBalance.Balance
				objTotal.NetWorthBalance += objBalance.NetWorthBalance
				objTotal.FairMarketValue += objBalance.FairMarketValue
				objTotal.Charges += objBalance.Charges
				objTotal.Payments += objBalance.Payments
				objTotal.CashBalance += objBalance.CashBalance
			End If

			' Example: rows H, D 100, P, S 40 child of P, S 60 child of P, T. P ends at 100 (40 +
			' 60) and T at 200 (100 + 40 + 60); the P row's own earlier balance never reaches T.
			Select Case objBalance.ClassCode
				Case "H"
					' Sums are reset only here. Any D or S row that sorts after a T and before the
					' next H carries into the next T.
					decBalance = 0.0
					decNetWorthBalance = 0.0
					decFairMarketValue = 0.0
					decCharges = 0.0
					decPayments = 0.0
					decCashBalance = 0.0
				Case "T"
					objBalance.Balance = decBalance
					objBalance.NetWorthBalance = decNetWorthBalance
					objBalance.FairMarketValue = decFairMarketValue
					objBalance.Charges = decCharges
					objBalance.Payments = decPayments
					objBalance.CashBalance = decCashBalance
				Case "P"
					' objTotal now refers to the dictionary entry itself, so the child additions
					' in later iterations land on this row, which is zeroed first.
					objTotal = objBalance
					objBalance.Balance = 0.0
					objBalance.NetWorthBalance = 0.0
					objBalance.FairMarketValue = 0.0
					objBalance.Charges = 0.0
					objBalance.Payments = 0.0
					objBalance.CashBalance = 0.0
				Case "D", "S"
					decBalance += objBalance.Balance
					decNetWorthBalance += objBalance.NetWorthBalance
					decFairMarketValue += objBalance.FairMarketValue
					decCharges += objBalance.Charges
					decPayments += objBalance.Payments
					decCashBalance += objBalance.CashBalance
				Case Else
			End Select
		Next
	End Sub

	''' <summary>
	''' Narrows a balance set to income and expense accounts and scales each by the percentage
	''' allocated to the given enterprises, then recomputes totals. For example, a split of 25 turns
	''' a balance of 1234.56 into 308.64. An account with no split entry is zeroed rather than
	''' removed.
	''' </summary>
	Public Shared Sub UpdateIncomeExpenseBalancesByEnterprise(ByRef dicBalances As Dictionary(Of String, clsGXAccountBalance), lstAccountIDsToExcludeFromTotals As List(Of String), lstEnterpriseIDs As List(Of String))
		Dim dicAccountsSplitSummary As Dictionary(Of String, Decimal) = prvGXEnterpriseSplits.GetAccountsSplitsSummaryDictionary(lstEnterpriseIDs)
		Dim lstBalances As New List(Of clsGXAccountBalance)

		' A copy of the values is iterated because removing from the dictionary while enumerating
		' its Values would throw InvalidOperationException.
		lstBalances.AddRange(dicBalances.Values)

		For Each objBalance As clsGXAccountBalance In lstBalances
			If Not (objBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Income Or
				objBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Expense) Then
				dicBalances.Remove(objBalance.AccountID)
			ElseIf dicAccountsSplitSummary.ContainsKey(objBalance.AccountID) = True Then
				' The summary value is a percentage, hence the division by 100. Each field is
				' rounded to two places on its own, so the rounded parts of a split need not add
				' back to the rounded whole.
				objBalance.Balance = utlCmn.Round(objBalance.Balance * (dicAccountsSplitSummary.Item(objBalance.AccountID) / 100), 2)
				objBalance.NetWorthBalance = utlCmn.Round(objBalance.NetWorthBalance * (dicAccountsSplitSummary.Item(objBalance.AccountID) / 100), 2)
				objBalance.Charges = utlCmn.Round(objBalance.Charges * (dicAccountsSplitSummary.Item(objBalance.AccountID) / 100), 2)
				objBalance.Payments = utlCmn.Round(objBalance.Payments * (dicAccountsSplitSummary.Item(objBalance.AccountID) / 100), 2)
				objBalance.CashBalance = utlCmn.Round(objBalance.CashBalance * (dicAccountsSplitSummary.Item(objBalance.AccountID) / 100), 2)
				objBalance.FairMarketValue = utlCmn.Round(objBalance.FairMarketValue * (dicAccountsSplitSummary.Item(objBalance.AccountID) / 100), 2)
			Else
				objBalance.Balance = 0.0
				objBalance.NetWorthBalance = 0.0
				objBalance.Charges = 0.0
				objBalance.Payments = 0.0
				objBalance.CashBalance = 0.0
				objBalance.FairMarketValue = 0.0
			End If
		Next

		UpdateTotals(dicBalances, lstAccountIDsToExcludeFromTotals)
	End Sub

	''' <summary>
	''' Applies the same filtering as the enterprise version but keeps amounts unchanged. It only
	''' drops accounts that are neither income nor expense, then recomputes totals.
	''' </summary>
	Public Shared Sub UpdateIncomeExpenseBalances(ByRef dicBalances As Dictionary(Of String, clsGXAccountBalance), lstAccountIDsToExcludeFromTotals As List(Of String))
		Dim lstBalances As New List(Of clsGXAccountBalance)

		lstBalances.AddRange(dicBalances.Values)

		For Each objBalance As clsGXAccountBalance In lstBalances
			If Not (objBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Income Or
				objBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Expense) Then
				' The copy in lstBalances lets entries be removed during the loop without
				' disturbing the enumeration.
				dicBalances.Remove(objBalance.AccountID)
			Else
			End If
		Next

		UpdateTotals(dicBalances, lstAccountIDsToExcludeFromTotals)
	End Sub

	''' <summary>
	''' Drops P, D and S rows whose amount is zero, judged by CashBalance when blnCash is set and by
	''' Balance otherwise. It then removes any H row that, after sorting, is directly followed by a
	''' T row, together with that T. H and T rows are never removed just for being zero.
	''' </summary>
	Public Shared Sub RemoveZeros(ByRef dicBalances As Dictionary(Of String, clsGXAccountBalance), blnCash As Boolean)
		Dim lstBalances As New List(Of clsGXAccountBalance)
		Dim objAccountBalance As clsGXAccountBalance

		lstBalances.AddRange(dicBalances.Values)

		' A snapshot is iterated so that removing from dicBalances is allowed during the loop.
		For Each objAccountBalance In lstBalances
			Select Case objAccountBalance.ClassCode
				Case "P", "D", "S"
					If blnCash Then
						If objAccountBalance.CashBalance = 0.0 Then
							dicBalances.Remove(objAccountBalance.AccountID)
						End If
					Else
						If objAccountBalance.Balance = 0.0 Then
							dicBalances.Remove(objAccountBalance.AccountID)
						End If
					End If
			End Select
		Next

		' The list is rebuilt from the dictionary and resorted so adjacency reflects only the rows
		' that survived. For example, H, D 0, T becomes H, T, and both are removed. Removals in
		' the next loop touch only the dictionary, so list indexes stay valid.
		lstBalances.Clear()
		lstBalances.AddRange(dicBalances.Values)
		lstBalances.Sort()

		For Each objAccountBalance In lstBalances
			If objAccountBalance.ClassCode = "H" Then
				' An H row in last position has no follower, so the loop ends there.
				If lstBalances.IndexOf(objAccountBalance) = lstBalances.Count - 1 Then
					Exit For
				End If
				' Only the immediate follower is checked. An H followed by another H or by a
				' surviving posting row stays.
				If lstBalances.Item(lstBalances.IndexOf(objAccountBalance) + 1).ClassCode = "T" Then
					dicBalances.Remove(objAccountBalance.AccountID)
					dicBalances.Remove(lstBalances.Item(lstBalances.IndexOf(objAccountBalance) + 1).AccountID)
				End If
			End If
		Next
	End Sub

	''' <summary>
	''' Loads account rows, ordered by AccountNumber, into a dictionary keyed by AccountID. An empty
	''' strAccountID loads every account. Amount fields are left at the new objects' defaults and
	''' are filled in by the callers.
	''' </summary>
	Private Shared Function GetAccountsDictionary(Optional ByVal strAccountID As String = "") As Dictionary(Of String, clsGXAccountBalance)
		Dim dicAccountsBalances As New Dictionary(Of String, clsGXAccountBalance)

		Dim rdr As clsDbReader = glbConnections.Connection.GetDataReader(prvGXBalances.GetAccountsSql(strAccountID))
		Dim objAccountBalance As clsGXAccountBalance

		Do While rdr.Read
			objAccountBalance = prvGXBalances.MapToObjectAccounts(rdr)
			' Dictionary.Add throws ArgumentException if an AccountID repeats.
			dicAccountsBalances.Add(objAccountBalance.AccountID, objAccountBalance)
		Loop

		rdr.Close()

		Return dicAccountsBalances
	End Function

	''' <summary>
	''' Runs the signed per-account sum over the date range. The result holds only accounts with at
	''' least one matching detail, and callers treat a missing key as no activity.
	''' </summary>
	Private Shared Function GetAccountBalancesDictionary(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, Optional strAccountID As String = "", Optional strTransactionIDToExclude As String = "") As Dictionary(Of String, clsGXAccountBalance)
		Dim dicBalances As New Dictionary(Of String, clsGXAccountBalance)

		Dim rdr As clsDbReader = glbConnections.Connection.GetDataReader(prvGXBalances.GetAccountsBalancesSql(dtmMinDate, dtmMaxDate, strAccountID, strTransactionIDToExclude))
		Dim objBalance As clsGXAccountBalance

		Do While rdr.Read
			objBalance = prvGXBalances.MapToObjectAccountsBalances(rdr)
			dicBalances.Add(objBalance.AccountID, objBalance)
		Loop

		rdr.Close()

		Return dicBalances
	End Function

	''' <summary>
	''' Works like GetAccountBalancesDictionary but is limited to transactions that are type O and
	''' flagged as opening balances. ApplyOpening uses it.
	''' </summary>
	Private Shared Function GetOpeningBalancesDictionary(dtmMinDate As DateTime, dtmMaxDate As DateTime, Optional strAccountID As String = "") As Dictionary(Of String, clsGXAccountBalance)
		Dim dicBalances As New Dictionary(Of String, clsGXAccountBalance)

		Dim rdr As clsDbReader = glbConnections.Connection.GetDataReader(prvGXBalances.GetOpeningBalancesSql(dtmMinDate, dtmMaxDate, strAccountID))
		Dim objBalance As clsGXAccountBalance

		Do While rdr.Read
			objBalance = prvGXBalances.MapToObjectAccountsBalances(rdr)
			dicBalances.Add(objBalance.AccountID, objBalance)
		Loop

		rdr.Close()

		Return dicBalances
	End Function

	''' <summary>
	''' Reads the historical opening balances dated within the least recent fiscal year and reuses
	''' the three-column mapping.
	''' </summary>
	Private Shared Function GetHistoricalBalancesDictionary() As Dictionary(Of String, clsGXAccountBalance)
		Dim dicBalances As New Dictionary(Of String, clsGXAccountBalance)

		'Get Least recent fiscal year closeout
		'This is the fiscal year associated with historical balances
		Dim objFiscalYearLeastRecent As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear

		' The dates bracket only the least recent fiscal year, so historical rows dated outside it
		' are not read.
		Dim rdr As clsDbReader = glbConnections.Connection.GetDataReader(prvGXBalances.GetHistoricalBalancesSql(objFiscalYearLeastRecent.FiscalYearBegin, objFiscalYearLeastRecent.FiscalYearEnd))
		Dim objBalance As clsGXAccountBalance
		Do While rdr.Read
			objBalance = prvGXBalances.MapToObjectAccountsBalances(rdr)
			dicBalances.Add(objBalance.AccountID, objBalance)
		Loop
		rdr.Close()
		Return dicBalances
	End Function

	''' <summary>
	''' The column order must match the SELECT of the balance queries: AccountID, then SumAmount
	''' into Balance, then SumQuantity into Quantity.
	''' </summary>
	Private Shared Function MapToObjectAccountsBalances(ByRef rdr As clsDbReader) As clsGXAccountBalance
		Dim obj As New clsGXAccountBalance

		With obj
			rdr.MapValue(.AccountID, 0)
			rdr.MapValue(.Balance, 1)
			rdr.MapValue(.Quantity, 2)
		End With

		Return obj
	End Function

	''' <summary>
	''' Maps the seven Accounts columns in GetAccountsSql order. ClassCode and TypeCode drive all
	''' later branching in this class.
	''' </summary>
	Private Shared Function MapToObjectAccounts(ByRef rdr As clsDbReader) As clsGXAccountBalance
		Dim obj As New clsGXAccountBalance

		With obj
			rdr.MapValue(.AccountID, 0)
			rdr.MapValue(.ParentAccountID, 1)
			rdr.MapValue(.AccountNumber, 2)
			rdr.MapValue(.Description, 3)
			rdr.MapValue(.ClassCode, 4)
			rdr.MapValue(.TypeCode, 5)
			rdr.MapValue(.QuantityLabel, 6)
		End With

		Return obj
	End Function

	''' <summary>
	''' Returns the single summed amount for the AR or AP account chosen by intARAP.
	''' </summary>
	Private Shared Function GetARAPBalance(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, intARAP As menmARAP) As Decimal
		Return glbConnections.Connection.GetItemDecimal(prvGXBalances.GetARAPSql(dtmMinDate, dtmMaxDate, intARAP))
	End Function

	''' <summary>
	''' For each account, keeps the first FMV entry whose year and month are not after dtmMaxDate,
	''' so it relies on the list arriving newest first. For example, with dtmMaxDate in month 3 of a
	''' year, an entry for month 4 of that year is passed over and one for month 3 is taken. An
	''' entry with UnitValue 12.5 and Quantity 8 is stored as 100 after rounding.
	''' </summary>
	Private Shared Function GetFMVAssetsDictionary(dtmMaxDate As DateTime) As Dictionary(Of String, Decimal)
		Dim dicCapitalAssetFMV As New Dictionary(Of String, Decimal)

		'Load FMV Dictionary
		For Each objCapitalAssetFMV As clsGXAccountFairMarketValues In prvGXAccountFairMarketValues.GetListAllSortMostRecent
			If Not dicCapitalAssetFMV.ContainsKey(objCapitalAssetFMV.AccountID) Then
				' Compares by year, then month; the day of dtmMaxDate plays no part.
				If objCapitalAssetFMV.Year < dtmMaxDate.Year Or (objCapitalAssetFMV.Year = dtmMaxDate.Year And objCapitalAssetFMV.Month <= dtmMaxDate.Month) Then
					dicCapitalAssetFMV.Add(objCapitalAssetFMV.AccountID, utlCmn.Round(objCapitalAssetFMV.UnitValue * objCapitalAssetFMV.Quantity))
				End If
			End If
		Next

		Return dicCapitalAssetFMV
	End Function

	''' <summary>
	''' Sums, per account, details of type I, E, S or D in transactions of type P or R within the
	''' range, signed like the other balance queries. The query groups by account, so each key
	''' arrives once.
	''' </summary>
	Private Shared Function GetChargesDictionary(dtmMinDate As DateTime, dtmMaxDate As DateTime) As Dictionary(Of String, Decimal)
		Dim dicCharges As New Dictionary(Of String, Decimal)
		Dim rdr As clsDbReader
		Dim strAccountID As String = String.Empty
		Dim dcmAmount As Decimal

		' The empty account ID adds no HAVING filter, so every account with matching charges is
		' returned.
		rdr = glbConnections.Connection.GetDataReader(prvGXBalances.GetChargesSql(dtmMinDate, dtmMaxDate, ""))
		Do While rdr.Read
			rdr.MapValue(strAccountID, 0)
			rdr.MapValue(dcmAmount, 1)
			dicCharges.Add(strAccountID, dcmAmount)
		Loop
		rdr.Close()

		Return dicCharges
	End Function

	''' <summary>
	''' Returns the prorated cash paid per account over the range, one entry per account, as
	''' computed by GetPaymentsSql.
	''' </summary>
	Private Shared Function GetPaymentsDictionary(dtmMinDate As DateTime, dtmMaxDate As DateTime) As Dictionary(Of String, Decimal)
		Dim dicPayments As New Dictionary(Of String, Decimal)
		Dim rdr As clsDbReader
		Dim strAccountID As String = String.Empty
		Dim dcmAmount As Decimal

		rdr = glbConnections.Connection.GetDataReader(prvGXBalances.GetPaymentsSql(dtmMinDate, dtmMaxDate, ""))
		Do While rdr.Read
			rdr.MapValue(strAccountID, 0)
			rdr.MapValue(dcmAmount, 1)
			dicPayments.Add(strAccountID, dcmAmount)
		Loop
		rdr.Close()

		Return dicPayments
	End Function

	''' <summary>
	''' With an ID, the query filters to that one account. ORDER BY AccountNumber sets the
	''' dictionary's insertion order.
	''' </summary>
	Private Shared Function GetAccountsSql(ByVal strAccountID As String) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [Accounts].[AccountID], "
		strSql &= "    [Accounts].[ParentAccountID], "
		strSql &= "    [Accounts].[AccountNumber], "
		strSql &= "    [Accounts].[Description], "
		strSql &= "    [Accounts].[ClassCode], "
		strSql &= "    [Accounts].[TypeCode], "
		strSql &= "    [Accounts].[QuantityLabel] "
		strSql &= "FROM "
		strSql &= "    [Accounts] "
		If strAccountID <> String.Empty Then
			strSql &= "WHERE [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
		End If
		strSql &= "ORDER BY "
		strSql &= "    [Accounts].[AccountNumber] "

		Return strSql
	End Function

	''' <summary>
	''' Sums signed amounts and quantities per account over an inclusive date range. The NOT clause
	''' drops opening-balance transactions unless their type is O, so historical openings never
	''' enter these sums. The account filter is a HAVING applied after grouping. A single
	''' transaction can be excluded by ID.
	''' </summary>
	Private Shared Function GetAccountsBalancesSql(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, Optional ByVal strAccountID As String = "", Optional strTransactionIDToExclude As String = "") As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [Accounts].[AccountID], "
		strSql &= "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Amount]) AS SumAmount, "
		' Quantity is signed with the same account-number rule as the amount.
		strSql &= "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Quantity]) AS SumQuantity "
		strSql &= "FROM "
		strSql &= "    [Accounts], "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] "
		strSql &= "WHERE "
		strSql &= "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
		strSql &= "    NOT ([Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
		strSql &= "         [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & ") AND "
		strSql &= "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "
		If strTransactionIDToExclude <> String.Empty Then
			strSql &= " AND [Transactions].[TransactionID] <> " & utlData.DbString(strTransactionIDToExclude) & " "
		End If
		strSql &= "GROUP BY "
		strSql &= "    [Accounts].[AccountID] "
		If strAccountID <> String.Empty Then
			strSql &= "HAVING [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
		End If

		Return strSql
	End Function

	''' <summary>
	''' Uses the same signed sums as the regular balance query, restricted to transactions that are
	''' both type O and flagged as opening balances.
	''' </summary>
	Private Shared Function GetOpeningBalancesSql(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, Optional ByVal strAccountID As String = "") As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [Accounts].[AccountID], "
		strSql &= "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Amount]) AS SumAmount, "
		strSql &= "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Quantity]) AS SumQuantity "
		strSql &= "FROM "
		strSql &= "    [Accounts], "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] "
		strSql &= "WHERE "
		strSql &= "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
		strSql &= "    [Transactions].[TransactionType] = " & utlData.DbString("O") & " AND "
		strSql &= "    [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & " AND "
		strSql &= "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "
		strSql &= "GROUP BY "
		strSql &= "    [Accounts].[AccountID] "
		If strAccountID <> String.Empty Then
			strSql &= "HAVING [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
		End If

		Return strSql
	End Function

	''' <summary>
	''' Selects the other half of the opening-flagged transactions: flagged as opening balance but
	''' of any type other than O. These are exactly the rows the regular balance query leaves out.
	''' </summary>
	Private Shared Function GetHistoricalBalancesSql(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [Accounts].[AccountID], "
		strSql &= "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Amount]) AS SumAmount, "
		strSql &= "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Quantity]) AS SumQuantity "
		strSql &= "FROM "
		strSql &= "    [Accounts], "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] "
		strSql &= "WHERE "
		strSql &= "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
		strSql &= "    [Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
		strSql &= "    [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & " AND "
		strSql &= "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "
		strSql &= "GROUP BY "
		strSql &= "    [Accounts].[AccountID] "

		Return strSql
	End Function

	''' <summary>
	''' Receivables count debits as positive and payables count credits, regardless of account
	''' number. Historical opening rows are excluded only when dated on or after the first valid
	''' fiscal year's begin, so earlier ones still count. The AR or AP account is picked by a
	''' subquery on MandatoryAccountSettings.
	''' </summary>
	Private Shared Function GetARAPSql(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, intARAP As menmARAP) As String
		Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFirstValidFiscalYear
		Dim dtmPreviousYearMinDate As DateTime = objFiscalYear.FiscalYearBegin
		Dim strSql As String

		strSql = "SELECT  "
		If intARAP = menmARAP.Receivables Then
			strSql &= "    SUM((CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END) * [TransactionDetails].[Amount]) AS SumAmount "
		Else
			strSql &= "    SUM((CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END) * [TransactionDetails].[Amount]) AS SumAmount "
		End If

		strSql &= "FROM "
		strSql &= "    [Accounts], "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] "
		strSql &= "WHERE "
		strSql &= "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
		strSql &= "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " AND "
		strSql &= "    NOT ([Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
		strSql &= "         [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & " AND "
		' This date bound narrows the exclusion: a historical opening row dated before
		' dtmPreviousYearMinDate passes the NOT and is included.
		strSql &= "         [Transactions].[TransactionDate] >= " & utlData.DbString(dtmPreviousYearMinDate) & ") AND "
		If intARAP = menmARAP.Receivables Then
			strSql &= "    [Accounts].[AccountID] IN (SELECT [AccountsReceivableAccountID] FROM [MandatoryAccountSettings]) "
		Else
			strSql &= "    [Accounts].[AccountID] IN (SELECT [AccountsPayableAccountID] FROM [MandatoryAccountSettings]) "
		End If
		strSql &= " GROUP BY "
		strSql &= "    [Accounts].[AccountID] "

		Return strSql
	End Function

	''' <summary>
	''' Joins schedule, asset and asset FMV rows and orders each asset's values newest first by year
	''' and month. Assets referenced by a detail of type F in a transaction dated on or before
	''' dtmMaxDate, under the TransactionIDBeingReversed condition, are left out.
	''' </summary>
	Private Shared Function GetFMVCapitalAssetSql(ByVal dtmMaxDate As DateTime) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [BookValueAccountID], "
		strSql &= "    [CapitalAssets].[CapitalAssetID], "
		strSql &= "    [Year], "
		strSql &= "    [Month], "
		strSql &= "    [TotalValue] "
		strSql &= "FROM "
		strSql &= "    [CCASchedule], "
		strSql &= "    [CapitalAssets], "
		strSql &= "    [CapitalAssetFairMarketValues] "
		strSql &= "WHERE "
		strSql &= "    [CCASchedule].[CCAScheduleID] = [CapitalAssets].[CCAScheduleID] AND "
		strSql &= "    [CapitalAssets].[CapitalAssetID] = [CapitalAssetFairMarketValues].[CapitalAssetID] AND "
		strSql &= "    [CapitalAssets].[CapitalAssetID] NOT IN "
		strSql &= "        (SELECT [CapitalAssetID] FROM [Transactions], [TransactionDetails] WHERE "
		strSql &= "             [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "             [TransactionDetails].[TransactionDetailType] = " & utlData.DbString("F") & " AND "
		strSql &= "             [Transactions].[TransactionIDBeingReversed] = " & utlData.DbStringFK(String.Empty) & " AND "
		strSql &= "             [Transactions].[TransactionDate] <= " & utlData.DbString(dtmMaxDate) & ") "
		strSql &= "ORDER BY "
		strSql &= "    [CapitalAssetID], "
		strSql &= "    [Year] DESC, "
		strSql &= "    [Month] DESC "

		Return strSql
	End Function

	Private Shared Function GetChargesSql(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, strAccountID As String) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [Accounts].[AccountID], "
		strSql &= "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
		strSql &= "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Amount]) AS SumAmount "
		strSql &= "FROM "
		strSql &= "    [Accounts], "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] "
		strSql &= "WHERE "
		strSql &= "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
		strSql &= "    NOT ([Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
		strSql &= "         [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & ") AND "
		' Only transactions of type P or R contribute, and within them only detail types I, E, S
		' and D.
		strSql &= "    [Transactions].[TransactionType]             IN (" & utlData.DbString("P") & "," & utlData.DbString("R") & ") AND "
		strSql &= "    [TransactionDetails].[TransactionDetailType] IN (" & utlData.DbString("I") & "," & utlData.DbString("E") & "," & utlData.DbString("S") & "," & utlData.DbString("D") & ") AND "
		strSql &= "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "
		strSql &= "GROUP BY "
		strSql &= "    [Accounts].[AccountID] "
		If strAccountID <> String.Empty Then
			strSql &= "HAVING [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
		End If

		Return strSql
	End Function

	''' <summary>
	''' Spreads each payment over the lines of the transaction it pays off. For a payment detail of
	''' type H or Y, TCharges is the paid transaction's G or X line and TProrate each of its other
	''' lines. Each TProrate line gets payment divided by charge times its own amount. For example,
	''' a charge of 1000 over lines of 600 and 400, paid 250, yields 150 and 100.
	''' </summary>
	Private Shared Function GetPaymentsSql(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, strAccountID As String) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [AProrate].[AccountID], "
		' The FLOAT conversions keep the payment-to-charge ratio fractional before the sum is cast
		' back to MONEY.
		strSql &= "    Convert(Money, SUM( "
		' Both signs in the ratio use the payment account's number range but opposite columns. A
		' payment posted on the side opposite its charge therefore gives a positive ratio.
		strSql &= "        (Convert(FLOAT, (CASE WHEN [APayments].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "            CASE WHEN [TPayments].[Column] = 'D' THEN 1 ELSE -1 END ELSE "
		strSql &= "            CASE WHEN [TPayments].[Column] = 'C' THEN 1 ELSE -1 END END) * [TPayments].[Amount]) / "
		strSql &= "        Convert(FLOAT, (CASE WHEN [APayments].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "            CASE WHEN [TCharges].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
		strSql &= "            CASE WHEN [TCharges].[Column] = 'D' THEN 1 ELSE -1 END END) * [TCharges].[Amount])) * "
		' The prorated line keeps the usual sign rule of its own account.
		strSql &= "        Convert(FLOAT, (CASE WHEN [AProrate].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
		strSql &= "            CASE WHEN [TProrate].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
		strSql &= "            CASE WHEN [TProrate].[Column] = 'D' THEN 1 ELSE -1 END END) * [TProrate].[Amount]) "
		strSql &= "     )) As CashAmount "
		strSql &= "FROM "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] AS [TPayments], "
		strSql &= "    [Accounts] AS [APayments], "
		strSql &= "    [TransactionDetails] AS [TCharges], "
		strSql &= "    [TransactionDetails] AS [TProrate], "
		strSql &= "    [Accounts] AS [AProrate] "
		strSql &= "WHERE "
		strSql &= "    [TPayments].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "    [TCharges].[TransactionID]  = [TPayments].[TransactionIDBeingPaidOff] AND "
		strSql &= "    [TProrate].[TransactionID]  = [TPayments].[TransactionIDBeingPaidOff] AND "
		strSql &= "    [TPayments].[AccountID]     = [APayments].[AccountID] AND "
		strSql &= "    [TProrate].[AccountID]      = [AProrate].[AccountID] AND "
		strSql &= "    NOT ([Transactions].[TransactionType] <> 'O' AND "
		strSql &= "         [Transactions].[IsOpeningBalance] = 1) AND "
		' Payment details of type H or Y are matched against the G or X line of the transaction
		' named by TransactionIDBeingPaidOff.
		strSql &= "    [TPayments].[TransactionDetailType] IN (" & mstrH & "," & mstrY & ") AND "
		strSql &= "    [TCharges].[TransactionDetailType]  IN (" & mstrG & "," & mstrX & ") AND "
		strSql &= "    [TProrate].[TransactionDetailType]  NOT IN (" & mstrG & "," & mstrX & ") AND "
		strSql &= "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "
		strSql &= "GROUP BY "
		strSql &= "    [AProrate].[AccountID], "
		strSql &= "    [AProrate].[AccountNumber] "
		If strAccountID <> String.Empty Then
			strSql &= "HAVING [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
		End If

		Return strSql
	End Function

	''' <summary>
	''' Returns every contact, or only strContactID, with receivable and payable charge and payment
	''' sums for the range. A contact with no matching details keeps the values a new
	''' clsGXContactBalance starts with.
	''' </summary>
	Public Shared Function GetContactBalances(dtmMinDate As DateTime, dtmMaxDate As DateTime, Optional strContactID As String = "") As Dictionary(Of String, clsGXContactBalance)
		Dim dicContactBalances As New Dictionary(Of String, clsGXContactBalance)
		Dim dicBalancesTemp As Dictionary(Of String, clsGXContactBalance)
		Dim objContactBalance As clsGXContactBalance

		objContactBalance = Nothing

		dicContactBalances = prvGXBalances.GetContactsDictionary(strContactID)
		' The sums are fetched for all contacts, and only those also in dicContactBalances are
		' copied across.
		dicBalancesTemp = prvGXBalances.GetContactsBalancesDictionary(dtmMinDate, dtmMaxDate)

		For Each objContactBalance In dicContactBalances.Values
			If dicBalancesTemp.ContainsKey(objContactBalance.ContactID) Then
				dicContactBalances.Item(objContactBalance.ContactID).ReceivableCharges = dicBalancesTemp.Item(objContactBalance.ContactID).ReceivableCharges
				dicContactBalances.Item(objContactBalance.ContactID).ReceivablePayments = dicBalancesTemp.Item(objContactBalance.ContactID).ReceivablePayments
				dicContactBalances.Item(objContactBalance.ContactID).PayableCharges = dicBalancesTemp.Item(objContactBalance.ContactID).PayableCharges
				dicContactBalances.Item(objContactBalance.ContactID).PayablePayments = dicBalancesTemp.Item(objContactBalance.ContactID).PayablePayments
			End If
		Next

		Return dicContactBalances
	End Function

	''' <summary>
	''' Builds one entry per contact, ordered by display name and keyed by ContactID, holding only
	''' the ID and display name.
	''' </summary>
	Private Shared Function GetContactsDictionary(Optional strContactID As String = "") As Dictionary(Of String, clsGXContactBalance)
		Dim dicContactBalances As New Dictionary(Of String, clsGXContactBalance)
		Dim rdr As clsDbReader
		Dim objBalance As clsGXContactBalance

		rdr = glbConnections.Connection.GetDataReader(prvGXBalances.GetContactsSql(strContactID))

		Do While rdr.Read
			objBalance = New clsGXContactBalance

			With objBalance
				rdr.MapValue(.ContactID, 0)
				rdr.MapValue(.GeneralDisplayName, 1)
			End With

			dicContactBalances.Add(objBalance.ContactID, objBalance)
		Loop
		rdr.Close()

		Return dicContactBalances
	End Function

	''' <summary>
	''' Sets the latest receivable (type H) and payable (type Y) payment date and amount for one
	''' contact. Each query returns at most one row. When none exists, the fields are left as they
	''' were.
	''' </summary>
	Public Shared Sub UpdateContactLastPayments(obj As clsGXContactBalance)
		Dim rdr As clsDbReader

		'Get Last Receivable Payment
		rdr = glbConnections.Connection.GetDataReader(prvGXBalances.GetContactLastPaymentSql(obj.ContactID, menmARAP.Receivables))
		Do While rdr.Read
			With obj
				rdr.MapValue(.LastReceivablePaymentDate, 0)
				rdr.MapValue(.LastReceivablePaymentAmount, 1)
			End With
		Loop
		rdr.Close()

		'Get Last Payable Payment
		rdr = glbConnections.Connection.GetDataReader(prvGXBalances.GetContactLastPaymentSql(obj.ContactID, menmARAP.Payables))
		Do While rdr.Read
			With obj
				rdr.MapValue(.LastPayablePaymentDate, 0)
				rdr.MapValue(.LastPayablePaymentAmount, 1)
			End With
		Loop
		rdr.Close()

	End Sub

	''' <summary>
	''' Each ContactID appears once because the query groups by it.
	''' </summary>
	Private Shared Function GetContactsBalancesDictionary(dtmMinDate As DateTime, dtmMaxDate As DateTime, Optional strContactID As String = "") As Dictionary(Of String, clsGXContactBalance)
		Dim dicContactBalances As New Dictionary(Of String, clsGXContactBalance)
		Dim objContactBalance As clsGXContactBalance

		Dim rdr As clsDbReader = glbConnections.Connection.GetDataReader(prvGXBalances.GetContactsBalancesSql(dtmMinDate, dtmMaxDate, strContactID))

		Do While rdr.Read
			objContactBalance = prvGXBalances.MapToObjectContactsBalances(rdr)
			dicContactBalances.Add(objContactBalance.ContactID, objContactBalance)
		Loop
		rdr.Close()

		Return dicContactBalances
	End Function

	''' <summary>
	''' The column order matches GetContactsBalancesSql: receivable charges, receivable payments,
	''' payable charges, payable payments.
	''' </summary>
	Private Shared Function MapToObjectContactsBalances(ByRef rdr As clsDbReader) As clsGXContactBalance
		Dim obj As New clsGXContactBalance

		With obj
			rdr.MapValue(.ContactID, 0)
			rdr.MapValue(.ReceivableCharges, 1)
			rdr.MapValue(.ReceivablePayments, 2)
			rdr.MapValue(.PayableCharges, 3)
			rdr.MapValue(.PayablePayments, 4)
		End With

		Return obj
	End Function

	Private Shared Function GetContactsSql(ByVal strContactID As String) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [Contacts].[ContactID], "
		strSql &= "    [Contacts].[GeneralDisplayName] "
		strSql &= "FROM "
		strSql &= "    [Contacts] "
		If strContactID <> String.Empty Then
			strSql &= "WHERE [Contacts].[ContactID] = " & utlData.DbString(strContactID) & " "
		End If
		strSql &= "ORDER BY "
		strSql &= "    [Contacts].[GeneralDisplayName] "

		Return strSql
	End Function

	''' <summary>
	''' Computes all four sums in one pass with conditional terms. G counts debits as positive
	''' receivable charges and H counts credits as receivable payments. X counts credits as payable
	''' charges and Y counts debits as payable payments. For example, a G debit of 500 and an H
	''' credit of 200 give receivable charges 500 and receivable payments 200.
	''' </summary>
	Private Shared Function GetContactsBalancesSql(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, ByVal strContactID As String) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [TransactionDetails].[ContactID], "
		strSql &= "    SUM((CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END) * "
		strSql &= "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrG & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumReceivableCharges, "
		strSql &= "    SUM((CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END) * "
		strSql &= "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrH & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumReceivablePayments, "
		strSql &= "    SUM((CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END) * "
		strSql &= "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrX & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumPayableCharges, "
		strSql &= "    SUM((CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END) * "
		strSql &= "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrY & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumPayablePayments "
		strSql &= "FROM "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] "
		strSql &= "WHERE "
		strSql &= "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " AND "
		strSql &= "    [TransactionDetails].[TransactionDetailType] IN (" & mstrG & ", " & mstrH & ", " & mstrX & ", " & mstrY & ") "
		strSql &= "GROUP BY "
		strSql &= "    [TransactionDetails].[ContactID] "
		If strContactID <> String.Empty Then
			strSql &= " AND [TransactionDetails].[ContactID] = " & utlData.DbString(strContactID) & " "
		End If

		Return strSql
	End Function

	''' <summary>
	''' Takes the newest payment with Top(1) on descending date. Rows on the same date come back in
	''' no defined order among themselves.
	''' </summary>
	Private Shared Function GetContactLastPaymentSql(ByVal strContactID As String, intARAP As menmARAP) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    Top(1) "
		strSql &= "    [Transactions].[TransactionDate], "
		strSql &= "    [TransactionDetails].[Amount] "
		strSql &= "FROM "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] "
		strSql &= "WHERE "
		strSql &= "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
		If intARAP = menmARAP.Receivables Then
			strSql &= "    [TransactionDetails].[TransactionDetailType] = " & mstrH & " AND "
		Else
			strSql &= "    [TransactionDetails].[TransactionDetailType] = " & mstrY & " AND "
		End If
		strSql &= "    [TransactionDetails].[ContactID] = " & utlData.DbString(strContactID) & " "
		strSql &= "ORDER BY "
		strSql &= "    [Transactions].[TransactionDate] DESC "

		Return strSql
	End Function

	''' <summary>
	''' Adds the fiscal year's type O opening balances into each posting account. It then closes
	''' income and expense, plus P and D accounts for non-C businesses, into retained earnings and
	''' zeroes them. Finally it clears current earnings and recomputes totals. For example, income
	''' 500 and expense 200 raise retained earnings by 300 and leave both accounts at 0.
	''' </summary>
	Public Shared Sub ApplyOpening(dicBalances As Dictionary(Of String, clsGXAccountBalance), objFiscalYear As clsGXFiscalYears, Optional strAccountID As String = "")
		Dim dicOpeningBalances As Dictionary(Of String, clsGXAccountBalance)
		Dim objAccountBalance As clsGXAccountBalance
		Dim objBalanceEquity As clsGXAccountBalance
		Dim strRetainedEarningAccountID As String = mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID
		Dim strCurrentEarningAccountID As String = mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID
		Dim blnBusinessCorpNonPro As Boolean = mgrGXBusinessInformation.Settings.TypeOfBusiness = "C"

		dicOpeningBalances = prvGXBalances.GetOpeningBalancesDictionary(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd, strAccountID)

		For Each objAccountBalance In dicBalances.Values
			' Header, total and parent rows are skipped because UpdateTotals rebuilds them at the
			' end.
			If objAccountBalance.ClassCode = "P" Or objAccountBalance.ClassCode = "H" Or objAccountBalance.ClassCode = "T" Then
				Continue For
			End If

			' Opening amounts are added before closing, so the closed figure includes them.
			If dicOpeningBalances.ContainsKey(objAccountBalance.AccountID) Then
				objAccountBalance.Quantity += dicOpeningBalances.Item(objAccountBalance.AccountID).Quantity
				objAccountBalance.Balance += dicOpeningBalances.Item(objAccountBalance.AccountID).Balance
			End If

			' And binds tighter than Or: income, or (P and not a C business), or (D and not a C
			' business).
			If objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Income Or
				objAccountBalance.TypeCode = "P" And blnBusinessCorpNonPro = False Or
				objAccountBalance.TypeCode = "D" And blnBusinessCorpNonPro = False Then
				objBalanceEquity = dicBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID)
				objBalanceEquity.Balance += objAccountBalance.Balance
				objAccountBalance.Balance = 0.0
				objAccountBalance.Quantity = 0.0
			End If

			If objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Expense Then
				objBalanceEquity = dicBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID)
				objBalanceEquity.Balance -= objAccountBalance.Balance
				objAccountBalance.Balance = 0.0
				objAccountBalance.Quantity = 0.0
			End If
		Next
		' Current earnings is set to zero after the closing, so it starts empty. Like the retained
		' earnings lookups, this Item call requires that account to be in dicBalances.
		dicBalances.Item(strCurrentEarningAccountID).Balance = 0.0
		UpdateTotals(dicBalances)
	End Sub

	''' <summary>
	''' Builds cash-flow entries for one fiscal year, per month or for the whole year. Activity
	''' other than P and R transactions comes from GetAccountBalancesDictionaryCashFlow, and
	''' prorated payments come from GetPaymentsDictionaryCashFlow. Each activity entry gets the
	''' matching payment in Payments, payment-only entries are added as they are, and CashBalance is
	''' Balance plus Payments on both sets.
	''' </summary>
	Public Shared Function GetAccountBalancesCashFlow(strFiscalYearId As String, blnByMonth As Boolean) As Dictionary(Of String, clsGXAccountBalanceCashFlow)
		Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(strFiscalYearId)
		Dim dtmStartDate As DateTime = objFiscalYear.FiscalYearBegin
		Dim dtmEndDate As DateTime = objFiscalYear.FiscalYearEnd

		'Get Accounts Balances Excluding Cash
		Dim dicAccountBalancesCashFlow As Dictionary(Of String, clsGXAccountBalanceCashFlow) = prvGXBalances.GetAccountBalancesDictionaryCashFlow(dtmStartDate, dtmEndDate, blnByMonth)

		'Get Cash Payments
		Dim dicPayments As Dictionary(Of String, clsGXAccountBalanceCashFlow) = prvGXBalances.GetPaymentsDictionaryCashFlow(dtmStartDate, dtmEndDate, blnByMonth)

		For Each objAccountBalanceCashFlow As clsGXAccountBalanceCashFlow In dicAccountBalancesCashFlow.Values
			If blnByMonth Then
				' Month mode matches on GetKey and year mode on GetYearKey, the same keys used
				' when both dictionaries were built.
				If dicPayments.ContainsKey(objAccountBalanceCashFlow.GetKey) Then
					objAccountBalanceCashFlow.Payments = dicPayments.Item(objAccountBalanceCashFlow.GetKey).Balance
				End If
			Else
				If dicPayments.ContainsKey(objAccountBalanceCashFlow.GetYearKey) Then
					objAccountBalanceCashFlow.Payments = dicPayments.Item(objAccountBalanceCashFlow.GetYearKey).Balance
				End If
			End If
			' For example, an activity Balance of 400 with a matched payment of 150 gives a
			' CashBalance of 550.
			objAccountBalanceCashFlow.CashBalance = objAccountBalanceCashFlow.Balance + objAccountBalanceCashFlow.Payments
		Next

		' A payment entry whose key already exists is not added again. Its own CashBalance is
		' still set, but that object stays outside the result.
		For Each objBalanceCashFlowPayment As clsGXAccountBalanceCashFlow In dicPayments.Values
			If blnByMonth Then
				If Not dicAccountBalancesCashFlow.ContainsKey(objBalanceCashFlowPayment.GetKey) Then
					dicAccountBalancesCashFlow.Add(objBalanceCashFlowPayment.GetKey, objBalanceCashFlowPayment)
				End If
			Else
				If Not dicAccountBalancesCashFlow.ContainsKey(objBalanceCashFlowPayment.GetYearKey) Then
					dicAccountBalancesCashFlow.Add(objBalanceCashFlowPayment.GetYearKey, objBalanceCashFlowPayment)
				End If
			End If
			' For an added payment entry, Balance holds the prorated payment, and Payments is not
			' assigned in this method.
			objBalanceCashFlowPayment.CashBalance = objBalanceCashFlowPayment.Balance + objBalanceCashFlowPayment.Payments
		Next

		Return dicAccountBalancesCashFlow
	End Function

	''' <summary>
	''' Folds query rows into one entry per key. The first row for a key is kept, and later rows
	''' with the same key add their already signed Balance and Quantity to it. For example, a first
	''' row of 500 and a second of -200 give 300.
	''' </summary>
	Private Shared Function GetAccountBalancesDictionaryCashFlow(dtmMinDate As DateTime, dtmMaxDate As DateTime, blnByMonth As Boolean) As Dictionary(Of String, clsGXAccountBalanceCashFlow)
		Dim dicBalances As New Dictionary(Of String, clsGXAccountBalanceCashFlow)

		'Get Account Balances
		Dim rdr As clsDbReader = glbConnections.Connection.GetDataReader(prvGXBalances.GetAccountsBalancesSqlCashFlow(dtmMinDate, dtmMaxDate, blnByMonth))
		Dim objBalanceCashFlow As clsGXAccountBalanceCashFlow

		Do While rdr.Read
			objBalanceCashFlow = prvGXBalances.MapToObjectAccountsBalancesCashFlow(rdr)
			If blnByMonth Then
				If dicBalances.ContainsKey(objBalanceCashFlow.GetKey) Then
					dicBalances.Item(objBalanceCashFlow.GetKey).Balance += objBalanceCashFlow.Balance
					dicBalances.Item(objBalanceCashFlow.GetKey).Quantity += objBalanceCashFlow.Quantity
				Else
					dicBalances.Add(objBalanceCashFlow.GetKey, objBalanceCashFlow)
				End If
			Else
				If dicBalances.ContainsKey(objBalanceCashFlow.GetYearKey) Then
					dicBalances.Item(objBalanceCashFlow.GetYearKey).Balance += objBalanceCashFlow.Balance
					dicBalances.Item(objBalanceCashFlow.GetYearKey).Quantity += objBalanceCashFlow.Quantity
				Else
					dicBalances.Add(objBalanceCashFlow.GetYearKey, objBalanceCashFlow)
				End If
			End If
		Loop
		rdr.Close()

		Return dicBalances
	End Function

	''' <summary>
	''' Applies the same folding as the activity version to the prorated payment rows.
	''' </summary>
	Private Shared Function GetPaymentsDictionaryCashFlow(ByVal dtmMinDate As DateTime, dtmMaxDate As DateTime, blnByMonth As Boolean) As Dictionary(Of String, clsGXAccountBalanceCashFlow)
		Dim dicBalances As New Dictionary(Of String, clsGXAccountBalanceCashFlow)

		'Get Payments
		Dim rdr As clsDbReader = glbConnections.Connection.GetDataReader(prvGXBalances.GetPaymentsSqlCashFlow(dtmMinDate, dtmMaxDate, blnByMonth))
		Dim objBalanceCashFlow As clsGXAccountBalanceCashFlow

		Do While rdr.Read
			objBalanceCashFlow = prvGXBalances.MapToObjectAccountsBalancesCashFlow(rdr)
			If blnByMonth Then
				If dicBalances.ContainsKey(objBalanceCashFlow.GetKey) Then
					dicBalances.Item(objBalanceCashFlow.GetKey).Balance += objBalanceCashFlow.Balance
					dicBalances.Item(objBalanceCashFlow.GetKey).Quantity += objBalanceCashFlow.Quantity
				Else
					dicBalances.Add(objBalanceCashFlow.GetKey, objBalanceCashFlow)
				End If
			Else
				If dicBalances.ContainsKey(objBalanceCashFlow.GetYearKey) Then
					dicBalances.Item(objBalanceCashFlow.GetYearKey).Balance += objBalanceCashFlow.Balance
					dicBalances.Item(objBalanceCashFlow.GetYearKey).Quantity += objBalanceCashFlow.Quantity
				Else
					dicBalances.Add(objBalanceCashFlow.GetYearKey, objBalanceCashFlow)
				End If
			End If
		Loop
		rdr.Close()

		Return dicBalances
	End Function

	''' <summary>
	''' Leaves out transactions of type P or R, details of type O, transactions with a
	''' TransactionIDBeingReversed, and accounts with no cash-flow sections. Amounts are summed per
	''' column without sign, and the sign is applied in MapToObjectAccountsBalancesCashFlow. In year
	''' mode a constant 0 fills the month column so column positions stay the same.
	''' </summary>
	Private Shared Function GetAccountsBalancesSqlCashFlow(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, blnByMonth As Boolean) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [Accounts].[AccountID], "
		strSql &= "    [Accounts].[AccountNumber], "
		strSql &= "    [Accounts].[CashFlowSections], "
		If blnByMonth Then
			' DATEPART(m) yields only the month number, which the mapper reads as column 3.
			strSql &= "    DATEPART(m, [Transactions].[TransactionDate]), "
		Else
			strSql &= "    Convert(INT, 0) As Month, "
		End If
		strSql &= "    [TransactionDetails].[Column], "
		strSql &= "    SUM([TransactionDetails].[Amount]) AS SumAmount, "
		strSql &= "    SUM([TransactionDetails].[Quantity]) AS SumQuantity "
		strSql &= "FROM "
		strSql &= "    [Accounts], "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] "
		strSql &= "WHERE "
		strSql &= "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
		strSql &= "    [Transactions].[TransactionType] <> " & utlData.DbString("P") & " AND "
		strSql &= "    [Transactions].[TransactionType] <> " & utlData.DbString("R") & " AND "
		strSql &= "    [TransactionDetails].[TransactionDetailType] <> " & utlData.DbString("O") & " AND "
		strSql &= "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " AND "
		strSql &= "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
		strSql &= "    [Accounts].[CashFlowSections] <> '' "
		strSql &= "GROUP BY "
		strSql &= "    [Accounts].[AccountID], "
		strSql &= "    [Accounts].[AccountNumber], "
		strSql &= "    [Accounts].[CashFlowSections], "
		If blnByMonth Then
			strSql &= "    DATEPART(m, [Transactions].[TransactionDate]), "
		End If
		strSql &= "    [TransactionDetails].[Column] "

		Return strSql
	End Function

	''' <summary>
	''' Uses the same proration as GetPaymentsSql but without signs. It groups by the prorated
	''' line's column so the mapper can sign each row, and a constant 0 quantity fills column 6.
	''' </summary>
	Private Shared Function GetPaymentsSqlCashFlow(ByVal dtmMinDate As DateTime, ByVal dtmMaxDate As DateTime, blnByMonth As Boolean) As String
		Dim strSql As String = String.Empty

		strSql &= "SELECT "
		strSql &= "    [AProrate].[AccountID], "
		strSql &= "    [AProrate].[AccountNumber], "
		strSql &= "    [AProrate].[CashFlowSections], "
		If blnByMonth Then
			strSql &= "    DATEPART(m, [Transactions].[TransactionDate]), "
		Else
			strSql &= "    Convert(INT, 0) As Month, "
		End If
		strSql &= "    [TProrate].[Column], "
		' For example, a payment of 250 against a charge of 1000 assigns 0.25 of each prorated
		' line's amount.
		strSql &= "    Convert(MONEY, SUM([TPayments].[Amount] / [TCharges].[Amount] * [TProrate].[Amount])) As CashAmount, "
		strSql &= "    Convert(NUMERIC(12,3), 0) As CashQuantity "
		strSql &= "FROM "
		strSql &= "    [Transactions], "
		strSql &= "    [TransactionDetails] AS [TPayments], "
		strSql &= "    [Accounts] AS [APayments], "
		strSql &= "    [TransactionDetails] AS [TCharges], "
		strSql &= "    [TransactionDetails] AS [TProrate], "
		strSql &= "    [Accounts] AS [AProrate] "
		strSql &= "WHERE "
		strSql &= "    [TPayments].[TransactionID] = [Transactions].[TransactionID] AND "
		strSql &= "    [TCharges].[TransactionID]  = [TPayments].[TransactionIDBeingPaidOff] AND "
		strSql &= "    [TProrate].[TransactionID]  = [TPayments].[TransactionIDBeingPaidOff] AND "
		strSql &= "    [TPayments].[AccountID]     = [APayments].[AccountID] AND "
		strSql &= "    [TProrate].[AccountID]      = [AProrate].[AccountID] AND "
		strSql &= "    NOT ([Transactions].[TransactionType] <> 'O' AND "
		strSql &= "         [Transactions].[IsOpeningBalance] = 1) AND "
		strSql &= "    [TPayments].[TransactionDetailType] IN (" & mstrH & "," & mstrY & ") AND "
		strSql &= "    [TCharges].[TransactionDetailType]  IN (" & mstrG & "," & mstrX & ") AND "
		strSql &= "    [TProrate].[TransactionDetailType]  NOT IN (" & mstrG & "," & mstrX & ") AND "
		strSql &= "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " AND "
		strSql &= "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
		strSql &= "    [AProrate].[CashFlowSections] <> '' "
		strSql &= "GROUP BY "
		strSql &= "    [AProrate].[AccountID], "
		strSql &= "    [AProrate].[AccountNumber], "
		strSql &= "    [AProrate].[CashFlowSections], "
		If blnByMonth Then
			strSql &= "    DATEPART(m, [Transactions].[TransactionDate]), "
		End If
		strSql &= "    [TProrate].[Column] "

		Return strSql
	End Function

	''' <summary>
	''' Maps one cash-flow row and resolves its section. When the account lists more than one
	''' section letter, a C-column row takes the first of D, E, F, G, H it contains, and any other
	''' row takes the first of N, O, P, Q, R. If none is present, the string is kept. For example,
	''' sections "DN" on a C row become "D".
	''' </summary>
	Private Shared Function MapToObjectAccountsBalancesCashFlow(ByRef rdr As clsDbReader) As clsGXAccountBalanceCashFlow
		Dim obj As New clsGXAccountBalanceCashFlow
		Dim strCashFlowSections As String = String.Empty
		Dim strTransactionDetailColumn As String = String.Empty
		Dim objCashFlowSection As clsGXCashflowSection
		Dim blnDebitSide As Boolean
		Dim blnCreditSide As Boolean

		With obj
			rdr.MapValue(.AccountID, 0)
			rdr.MapValue(.AccountNumber, 1)
			rdr.MapValue(strCashFlowSections, 2)
			rdr.MapValue(.Month, 3)
			rdr.MapValue(strTransactionDetailColumn, 4)
			rdr.MapValue(.Balance, 5)
			rdr.MapValue(.Quantity, 6)
		End With

		' A single-letter section is used as is.
		If strCashFlowSections.Length <> 1 Then
			If strTransactionDetailColumn = "C" Then
				blnDebitSide = True
				' blnDebitSide is True here, so each comparison simply tests whether that letter
				' is present.
				If blnDebitSide = strCashFlowSections.Contains("D") Then
					strCashFlowSections = "D"
				ElseIf blnDebitSide = strCashFlowSections.Contains("E") Then
					strCashFlowSections = "E"
				ElseIf blnDebitSide = strCashFlowSections.Contains("F") Then
					strCashFlowSections = "F"
				ElseIf blnDebitSide = strCashFlowSections.Contains("G") Then
					strCashFlowSections = "G"
				ElseIf blnDebitSide = strCashFlowSections.Contains("H") Then
					strCashFlowSections = "H"
				End If
			Else
				blnCreditSide = True
				' blnCreditSide is True here, so each comparison is true exactly when the letter
				' appears in the list.
				If blnCreditSide = strCashFlowSections.Contains("N") Then
					strCashFlowSections = "N"
				ElseIf blnCreditSide = strCashFlowSections.Contains("O") Then
					strCashFlowSections = "O"
				ElseIf blnCreditSide = strCashFlowSections.Contains("P") Then
					strCashFlowSections = "P"
				ElseIf blnCreditSide = strCashFlowSections.Contains("Q") Then
					strCashFlowSections = "Q"
				ElseIf blnCreditSide = strCashFlowSections.Contains("R") Then
					strCashFlowSections = "R"
				End If
			End If
		End If

		' The section's DbCr decides which column turns negative. "C-D" flips D rows, "D-C" flips
		' C rows, and any other value leaves the row as is. For example, a C row of 200 in a "D-C"
		' section becomes -200.
		objCashFlowSection = mgrGXStatic.StCashflowSection(strCashFlowSections)
		Select Case objCashFlowSection.DbCr
			Case "C-D"
				If strTransactionDetailColumn = "D" Then
					obj.Balance *= -1
					obj.Quantity *= -1
				End If
			Case "D-C"
				If strTransactionDetailColumn = "C" Then
					obj.Balance *= -1
					obj.Quantity *= -1
				End If
		End Select
		obj.CashFlowSection = strCashFlowSections

		Return obj
	End Function

End Class
End Namespace
