''' <summary>
''' Reads receivable or payable charges from the database together with the payments applied against
''' them, and wraps each charge as an object exposing what is still open. mgrGXChargesAndPayments is
''' the public entry point: each method picks "R" or "P" plus its filters and forwards to
''' prvGXChargesAndPayments. That class builds SQL text, runs it through glbConnections.Connection
''' and turns each row into an object with MapToObject. MapToObject subtracts summed payments from
''' the charge amount, and the pro-rated factors then split the charge into paid and unpaid shares
''' from those two numbers. Transaction details and the transaction header are fetched lazily per
''' object on first use and then cached.
''' </summary>
Friend Class clsGXChargesAndPayments


	''' <summary>
	''' String fields start as String.Empty, and their setters turn Nothing into String.Empty and
	''' trim everything else, so these are never Nothing.
	''' </summary>
	Protected mstrTransactionID As String = String.Empty
	Protected mdtmTransactionDate As Date = Nothing
	Protected mintAuditNumber As Integer
	Protected mstrReference As String = String.Empty
	Protected mstrDescription As String = String.Empty
	''' <summary>
	''' After MapToObject this holds what is still owed: the charge amount minus all payments
	''' counted by the query.
	''' </summary>
	Protected mdecBalance As Decimal
	Protected mdecPayments As Decimal
	''' <summary>
	''' None of the queries here fill this field. HasNewPayments scans it to tell whether any entry
	''' in a list carries a pending amount.
	''' </summary>
	Protected mdecNewPaymentAmount As Decimal

	''' <summary>
	''' Both caches start as Nothing and are filled on first use by GetTransaction and GetDetails,
	''' keyed on TransactionID at that moment.
	''' </summary>
	Protected mobjTransaction As clsGXTransactions
	Protected mlstDetails As List(Of clsGXTransactionDetails)


	Public Property TransactionID() As String
		Get
			Return mstrTransactionID
		End Get
		Set(ByVal value As String)
			' Nothing becomes String.Empty and other values are trimmed, so the key used for lazy
			' loads and payment lookups has no surrounding spaces.
			If value Is Nothing Then
				mstrTransactionID = String.Empty
			Else
				mstrTransactionID = value.Trim
			End If
		End Set
	End Property

	Public Property AuditNumber As Integer
		Get
			Return mintAuditNumber
		End Get
		Set(value As Integer)
			mintAuditNumber = value
		End Set
	End Property

	Public Property TransactionDate() As Date
		Get
			Return mdtmTransactionDate
		End Get
		Set(ByVal value As Date)
			mdtmTransactionDate = value
		End Set
	End Property

	Public Property Reference() As String
		Get
			Return mstrReference
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrReference = String.Empty
			Else
				mstrReference = value.Trim
			End If
		End Set
	End Property

	Public Property Description() As String
		Get
			Return mstrDescription
		End Get
		Set(ByVal value As String)
			If value Is Nothing Then
				mstrDescription = String.Empty
			Else
				mstrDescription = value.Trim
			End If
		End Set
	End Property

	Public Property Balance() As Decimal
		Get
			Return mdecBalance
		End Get
		Set(ByVal value As Decimal)
			' Every assignment is rounded to four decimal places, including the subtraction in
			' MapToObject; with the default round-half-to-even rule, 10.12345 becomes 10.1234.
			mdecBalance = Math.Round(value, 4)
		End Set
	End Property

	Public Property Payments() As Decimal
		Get
			Return mdecPayments
		End Get
		Set(ByVal value As Decimal)
			mdecPayments = value
		End Set
	End Property

	Public Property NewPaymentAmount() As Decimal
		Get
			Return mdecNewPaymentAmount
		End Get
		Set(ByVal value As Decimal)
			mdecNewPaymentAmount = value
		End Set
	End Property

	''' <summary>
	''' Share of the original charge still unpaid, taking Balance + Payments as that charge: Balance
	''' 60 and Payments 40 give 0.6. A zero total returns 0 instead of dividing by zero.
	''' </summary>
	Public ReadOnly Property ProRatedFactorAmountLeft() As Decimal
		Get
			If (Balance + Payments) = 0 Then
				Return 0
			Else
				Return Balance / (Balance + Payments)
			End If
		End Get
	End Property

	''' <summary>
	''' Complement of ProRatedFactorAmountLeft: Balance 60 and Payments 40 give 0.4. A zero total
	''' returns 1, so an entry with nothing charged counts as fully paid rather than fully open.
	''' </summary>
	Public ReadOnly Property ProRatedFactorAmountPaid() As Decimal
		Get
			If (Balance + Payments) = 0 Then
				Return 1
			Else
				Return 1 - (Balance / (Balance + Payments))
			End If
		End Get
	End Property

	''' <summary>
	''' Loads details if needed and returns the contact of the first detail that is type "G", or
	''' type "X" with a non-empty ContactID. These are the charge types GetSql uses for receivables
	''' and payables. Returns Nothing when no detail matches.
	''' </summary>
	Public Function GetContact() As clsGXContacts
		'---------------------------------------------------------------------------------------------------------------
		GetDetails()

		For Each de In mlstDetails
			If de.TransactionDetailType = "G" Or (de.TransactionDetailType = "X" And de.ContactID <> String.Empty) Then
				Return de.GetContact
			End If
		Next

		Return Nothing
	End Function

	''' <summary>
	''' Filters the cached details on type "I" into a new list on each call, empty when none match,
	''' so adding or removing entries does not change the cache.
	''' </summary>
	Public Function GetIncomeDetails() As List(Of clsGXTransactionDetails)
		'---------------------------------------------------------------------------------------------------------------
		GetDetails()

		Dim lstItems As New List(Of clsGXTransactionDetails)

		For Each de In mlstDetails
			If de.TransactionDetailType = "I" Then
				lstItems.Add(de)
			End If
		Next

		Return lstItems
	End Function

	''' <summary>
	''' Same filtering as GetIncomeDetails, for type "E".
	''' </summary>
	Public Function GetExpenseDetails() As List(Of clsGXTransactionDetails)
		'---------------------------------------------------------------------------------------------------------------
		GetDetails()

		Dim lstItems As New List(Of clsGXTransactionDetails)

		For Each de In mlstDetails
			If de.TransactionDetailType = "E" Then
				lstItems.Add(de)
			End If
		Next

		Return lstItems
	End Function

	''' <summary>
	''' Keeps type "V" details only when AgriStabilityCommodityID is non-empty; AndAlso skips the
	''' commodity test for every other type.
	''' </summary>
	Public Function GetAgristabilitySaleDetails() As List(Of clsGXTransactionDetails)
		'---------------------------------------------------------------------------------------------------------------
		GetDetails()

		Dim lstItems As New List(Of clsGXTransactionDetails)

		For Each de In mlstDetails
			If de.TransactionDetailType = "V" AndAlso de.AgriStabilityCommodityID <> "" Then
				lstItems.Add(de)
			End If
		Next

		Return lstItems
	End Function

	''' <summary>
	''' Delegates to a query on details whose TransactionIDBeingPaidOff equals this TransactionID.
	''' </summary>
	Public Function GetLastPaymentDate() As Date
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetLastPaymentDate(TransactionID)
	End Function

	'Transaction Details
	'---------------------------------------------------------------------------------------------------------------
	Private Sub GetDetails()
		' Fetched once per object. Later database changes, or a later change to TransactionID, are
		' not reflected until a new object is built.
		If mlstDetails Is Nothing Then
			mlstDetails = mgrGXTransactions.GetDetailsListForTransactionID(TransactionID)
		End If
	End Sub


	'Transaction Object
	'---------------------------------------------------------------------------------------------------------------
	Private Sub GetTransaction()
		' Same load-once pattern as GetDetails, applied to the transaction header.
		If mobjTransaction Is Nothing Then
			mobjTransaction = mgrGXTransactions.GetByKey(TransactionID)
		End If
	End Sub

	''' <summary>
	''' MemberwiseClone is a shallow copy: value fields and strings are copied, but the cached
	''' detail list and transaction object are shared with the original.
	''' </summary>
	Public Function Clone() As clsGXChargesAndPayments
		Return DirectCast(Me.MemberwiseClone(), clsGXChargesAndPayments)
	End Function
End Class

'====================================================================================================================================================
Friend Class mgrGXChargesAndPayments


	''' <summary>
	''' "Open" variants ask for zero-balance entries to be dropped, and the plain variants keep
	''' them. "R" selects receivables (charge type G, payment type H) and "P" payables (X, Y).
	''' Reversing transactions are left out unless blnIncludeReversals is True.
	''' </summary>
	Public Shared Function GetOpenReceivablesForContactID(ByVal strContactID As String, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPayments("R", strContactID, True, blnIncludeReversals)
	End Function

	Public Shared Function GetOpenPayablesForContactID(ByVal strContactID As String, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPayments("P", strContactID, True, blnIncludeReversals)
	End Function

	Public Shared Function GetReceivablesForContactID(ByVal strContactID As String, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPayments("R", strContactID, False, blnIncludeReversals)
	End Function

	Public Shared Function GetPayablesForContactID(ByVal strContactID As String, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPayments("P", strContactID, False, blnIncludeReversals)
	End Function

	''' <summary>
	''' AsAtDate variants count only charges dated on or before the date, and only payments whose
	''' own transaction is dated on or before it. A charge paid later therefore shows the balance it
	''' had on that date.
	''' </summary>
	Public Shared Function GetOpenReceivablesForContactIDAsAtDate(ByVal strContactID As String, ByVal dtmAsAtDate As Date, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByAsAtDate("R", strContactID, dtmAsAtDate, True, blnIncludeReversals)
	End Function

	Public Shared Function GetOpenPayablesForContactIDAsAtDate(ByVal strContactID As String, ByVal dtmAsAtDate As Date, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByAsAtDate("P", strContactID, dtmAsAtDate, True, blnIncludeReversals)
	End Function

	Public Shared Function GetReceivablesForContactIDAsAtDate(ByVal strContactID As String, ByVal dtmAsAtDate As Date, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByAsAtDate("R", strContactID, dtmAsAtDate, False, blnIncludeReversals)
	End Function

	Public Shared Function GetPayablesForContactIDAsAtDate(ByVal strContactID As String, ByVal dtmAsAtDate As Date, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByAsAtDate("P", strContactID, dtmAsAtDate, False, blnIncludeReversals)
	End Function

	''' <summary>
	''' Ignores payments that belong to strTransactionID when summing, so that transaction does not
	''' count against the balances it pays. Reversals are always excluded and zero balances dropped.
	''' </summary>
	Public Shared Function GetOpenReceivablesForContactIDExcludeTransactionID(ByVal strContactID As String, ByVal strTransactionID As String) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsExcludeTransactionID("R", strContactID, strTransactionID, True)
	End Function

	Public Shared Function GetOpenPayablesForContactIDExcludeTransactionID(ByVal strContactID As String, ByVal strTransactionID As String) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsExcludeTransactionID("P", strContactID, strTransactionID, True)
	End Function

	''' <summary>
	''' Returns Nothing when no charge of that type has the ID. Reversing transactions are excluded,
	''' so one is not found here.
	''' </summary>
	Public Shared Function GetReceivableByTransactionID(ByVal strTransactionID As String) As clsGXChargesAndPayments
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByTransactionID("R", strTransactionID)
	End Function

	Public Shared Function GetPayableByTransactionID(ByVal strTransactionID As String) As clsGXChargesAndPayments
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByTransactionID("P", strTransactionID)
	End Function

	''' <summary>
	''' Same lookup, but transactions that are themselves reversals can also be found.
	''' </summary>
	Public Shared Function GetReceivableByTransactionIDIncludeReversals(ByVal strTransactionID As String) As clsGXChargesAndPayments
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByTransactionIDIncludeReversals("R", strTransactionID)
	End Function

	Public Shared Function GetPayableByTransactionIDIncludeReversals(ByVal strTransactionID As String) As clsGXChargesAndPayments
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByTransactionIDIncludeReversals("P", strTransactionID)
	End Function


	''' <summary>
	''' Zero balances are kept. Payments dated after the fiscal year end are ignored, and
	''' opening-balance charges are included even when dated after it.
	''' </summary>
	Public Shared Function GetReceivablesForFiscalYear(strFiscalYearID As String) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByFiscalYear("R", strFiscalYearID)
	End Function

	Public Shared Function GetPayablesForFiscalYear(strFiscalYearID As String) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsByFiscalYear("P", strFiscalYearID)
	End Function

	''' <summary>
	''' Keyed by TransactionID. Uses the same cutoff rules for charges and payments as the
	''' fiscal-year query, with the given date as the cutoff.
	''' </summary>
	Public Shared Function GetReceivablesDictionaryByAsAtDate(ByVal dtmAsAtDate As Date) As Dictionary(Of String, clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsDictionaryByAsAtDate("R", dtmAsAtDate)
	End Function

	Public Shared Function GetPayablesDictionaryByAsAtDate(ByVal dtmAsAtDate As Date) As Dictionary(Of String, clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Return prvGXChargesAndPayments.GetChargesAndPaymentsDictionaryByAsAtDate("P", dtmAsAtDate)
	End Function

	''' <summary>
	''' True as soon as any entry has a non-zero NewPaymentAmount, positive or negative; Nothing or
	''' an empty list gives False.
	''' </summary>
	Public Shared Function HasNewPayments(lst As List(Of clsGXChargesAndPayments)) As Boolean
		If lst Is Nothing Then Return False

		For Each rec In lst
			If rec.NewPaymentAmount <> 0 Then Return True
		Next

		Return False
	End Function
End Class

'====================================================================================================================================================
Friend Class prvGXChargesAndPayments


	''' <summary>
	''' Runs GetSql with the contact and reversal filters and maps each row. When
	''' blnRemoveZeroBalance is set it skips rows whose balance after payments is exactly 0. Rows
	''' arrive ordered by date then audit number, and the list keeps that order.
	''' </summary>
	Public Shared Function GetChargesAndPayments(strTransactionType As String, ByVal strContactID As String, ByVal blnRemoveZeroBalance As Boolean, ByVal Optional blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Dim lst As New List(Of clsGXChargesAndPayments)
		Dim rec As clsGXChargesAndPayments

		Dim rdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, strContactID, , , , blnIncludeReversals))

		While rdr.Read
			rec = MapToObject(rdr)
			' Payments were already subtracted in MapToObject. A charge of 100 with payments of
			' 100 is therefore skipped, while 100 with payments of 120 (balance -20) is kept.
			If blnRemoveZeroBalance And rec.Balance = 0 Then Continue While
			lst.Add(rec)
		End While
		rdr.Close()
		Return lst
	End Function

	''' <summary>
	''' Same loop as GetChargesAndPayments, with dtmAsAtDate passed through to GetSql.
	''' </summary>
	Public Shared Function GetChargesAndPaymentsByAsAtDate(strTransactionType As String, ByVal strContactID As String, ByVal dtmAsAtDate As Date, ByVal blnRemoveZeroBalance As Boolean, ByVal Optional blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Dim lst As New List(Of clsGXChargesAndPayments)
		Dim rec As clsGXChargesAndPayments

		Dim rdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, strContactID, dtmAsAtDate, , , blnIncludeReversals))

		While rdr.Read
			rec = MapToObject(rdr)
			If blnRemoveZeroBalance And rec.Balance = 0 Then Continue While
			lst.Add(rec)
		End While
		rdr.Close()
		Return lst
	End Function

	''' <summary>
	''' Passes the ID to exclude as GetSql's fourth argument. No reversal flag is given, so
	''' reversals are always left out.
	''' </summary>
	Public Shared Function GetChargesAndPaymentsExcludeTransactionID(strTransactionType As String, ByVal strContactID As String, ByVal strTransactionIDToExclude As String, ByVal blnRemoveZeroBalance As Boolean) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Dim lst As New List(Of clsGXChargesAndPayments)
		Dim rec As clsGXChargesAndPayments

		Dim rdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, strContactID, , strTransactionIDToExclude))

		While rdr.Read
			rec = MapToObject(rdr)
			If blnRemoveZeroBalance And rec.Balance = 0 Then Continue While
			lst.Add(rec)
		End While
		rdr.Close()
		Return lst
	End Function

	''' <summary>
	''' The ID becomes GetSql's charge filter. The loop keeps the last row read, and the result
	''' stays Nothing when there are no rows.
	''' </summary>
	Public Shared Function GetChargesAndPaymentsByTransactionID(strTransactionType As String, ByVal strTransactionID As String) As clsGXChargesAndPayments
		'---------------------------------------------------------------------------------------------------------------
		Dim lst As New List(Of clsGXChargesAndPayments)
		Dim rec As clsGXChargesAndPayments = Nothing

		Dim rdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, , , , strTransactionID))

		While rdr.Read
			rec = MapToObject(rdr)
		End While
		rdr.Close()
		Return rec
	End Function

	Public Shared Function GetChargesAndPaymentsByTransactionIDIncludeReversals(strTransactionType As String, ByVal strTransactionID As String) As clsGXChargesAndPayments
		'---------------------------------------------------------------------------------------------------------------
		Dim lst As New List(Of clsGXChargesAndPayments)
		Dim rec As clsGXChargesAndPayments = Nothing

		' True as the sixth argument lifts the reversal filter.
		Dim rdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, , , , strTransactionID, True))

		While rdr.Read
			rec = MapToObject(rdr)
		End While
		rdr.Close()
		Return rec
	End Function

	''' <summary>
	''' Reads the seven columns by position, so the SELECT lists in GetSql, GetSqlFiscal and
	''' GetSqlAsAt must keep this order. Column 5 is the signed charge amount and column 6 the
	''' summed payments.
	''' </summary>
	Private Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXChargesAndPayments
		'---------------------------------------------------------------------------------------------------------------
		Dim rec As New clsGXChargesAndPayments
		With rec
			rdr.MapValue(.TransactionID, 0)
			rdr.MapValue(.TransactionDate, 1)
			rdr.MapValue(.AuditNumber, 2)
			rdr.MapValue(.Reference, 3)
			rdr.MapValue(.Description, 4)
			rdr.MapValue(.Balance, 5)
			rdr.MapValue(.Payments, 6)
			' Goes through the Balance setter, so the open amount is rounded to four places:
			' charge 250 and payments 100 leave 150.
			rec.Balance -= rec.Payments
		End With
		Return rec
	End Function

	''' <summary>
	''' Builds the shared query. A charge is a detail of the charge type attached to a contact. Its
	''' payments are details whose TransactionIDBeingPaidOff points at the charge's transaction. An
	''' empty string, or a date equal to cndtEmptyDate, means that filter is not applied.
	''' </summary>
	Private Shared Function GetSql(strTransactionType As String, Optional ByVal strContactID As String = "", Optional ByVal dtmAsAtDate As Date = Nothing, Optional ByVal strTransactionIDToExclude As String = "", Optional ByVal strChargeTransactionID As String = "", Optional ByVal blnIncludeReversals As Boolean = False) As String
		'---------------------------------------------------------------------------------------------------------------
		Dim struChargeTDType As String
		Dim struPaymentTDType As String

		' Any type other than "R" is treated as payable.
		If strTransactionType = "R" Then
			struChargeTDType = "G"
			struPaymentTDType = "H"
		Else
			struChargeTDType = "X"
			struPaymentTDType = "Y"
		End If

		Dim s As String = "SELECT "
		s &= "    [Transactions].[TransactionID], "
		s &= "    [Transactions].[TransactionDate], "
		s &= "    [Transactions].[AuditNumber], "
		' These columns are not grouped, so they need an aggregate. Grouping on TransactionID
		' leaves one transaction row per group, so MAX just picks its value.
		s &= "    MAX([Transactions].[Reference]), "
		s &= "    MAX([Transactions].[Description]), "
		' Each amount is signed +1 when posted to the DefaultColumn of its detail type and -1
		' otherwise, so a charge of 100 in the other column reads as -100. MAX takes one charge
		' value per transaction, while SUM adds all payments.
		s &= "    MAX(CASE WHEN Charge.[Column] = " & DbString(mgrGXStatic.StTransactionDetailType(struChargeTDType).DefaultColumn) & " THEN 1 ELSE -1 END * Charge.[Amount]) AS ChargeAmount, "
		s &= "    SUM(CASE WHEN [Payments].[Column] = " & DbString(mgrGXStatic.StTransactionDetailType(struPaymentTDType).DefaultColumn) & " THEN 1 ELSE -1 END * [Payments].[Amount]) AS PaymentsAmount "
		s &= "FROM "
		s &= "    [Contacts] "
		s &= "    JOIN [TransactionDetails] AS Charge ON Charge.[ContactID] = [Contacts].[ContactID] "
		s &= "    JOIN [Transactions] ON Charge.[TransactionID] = [Transactions].[TransactionID] "
		' The LEFT JOIN keeps charges that have no payments. Payment filters go into this ON
		' clause rather than WHERE, so they only drop payments and never drop the charge itself.
		s &= "    LEFT JOIN [TransactionDetails] AS Payments ON Payments.[TransactionIDBeingPaidOff] = [Transactions].[TransactionID] "
		If strTransactionIDToExclude <> String.Empty Then
			s &= " AND Payments.[TransactionID] <> " & DbString(strTransactionIDToExclude) & " "
		End If
		' A payment counts only if its own transaction is dated on or before the as-at date.
		If dtmAsAtDate <> cndtEmptyDate Then
			s &= " AND EXISTS (SELECT NULL FROM [Transactions] WHERE [TransactionDate] <= " & DbString(dtmAsAtDate) & " AND [TransactionID] = Payments.[TransactionID]) "
		End If
		' Each optional condition ends with " AND ", and the charge-type condition is always
		' appended last, so the WHERE clause is well formed whichever options are set.
		s &= "WHERE "
		'------------------------------------------------------------------------------------------------------
		If strContactID <> String.Empty Then
			s &= "    Charge.[ContactID] = " & DbString(strContactID) & " AND "
		End If
		If strChargeTransactionID <> String.Empty Then
			s &= "    [Transactions].[TransactionID] = " & DbString(strChargeTransactionID) & " AND "
		End If
		'------------------------------------------------------------------------------------------------------
		If Not blnIncludeReversals Then
			' Leaves out transactions that reverse another one.
			s &= "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
		End If
		'------------------------------------------------------------------------------------------------------
		If dtmAsAtDate <> cndtEmptyDate Then
			' Filters the charges themselves, unlike the date test in the join, which filters only
			' payments.
			s &= "    [Transactions].[TransactionDate] <= " & DbString(dtmAsAtDate) & " AND "
		End If
		'------------------------------------------------------------------------------------------------------
		s &= "    Charge.[TransactionDetailType] = " & DbString(struChargeTDType) & " "
		s &= "GROUP BY "
		s &= "    [Transactions].[TransactionID], "
		s &= "    [Transactions].[TransactionDate], "
		s &= "    [Transactions].[AuditNumber] "
		' Chronological order, with audit number breaking ties within a day.
		' GetChargesAndPaymentsByTransactionID keeps whichever row is read last.
		s &= "ORDER BY "
		s &= "    [Transactions].[TransactionDate], "
		s &= "    [Transactions].[AuditNumber] "
		Return s
	End Function


	''' <summary>
	''' Unlike the contact queries, there is no zero-balance filtering: every charge in scope is
	''' returned.
	''' </summary>
	Public Shared Function GetChargesAndPaymentsByFiscalYear(strTransactionType As String, ByVal strFiscalYearID As String) As List(Of clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Dim lst As New List(Of clsGXChargesAndPayments)
		Dim rec As clsGXChargesAndPayments

		Dim rdr = glbConnections.Connection.GetDataReader(GetSqlFiscal(strTransactionType, strFiscalYearID))

		While rdr.Read
			rec = MapToObject(rdr)
			lst.Add(rec)
		End While
		rdr.Close()
		Return lst
	End Function


	''' <summary>
	''' Uses the fiscal year's FiscalYearEnd as a single cutoff for both charges and payments. There
	''' is no contact filter, and reversals are always excluded.
	''' </summary>
	Private Shared Function GetSqlFiscal(strTransactionType As String, ByVal strFiscalYearID As String) As String
		'---------------------------------------------------------------------------------------------------------------
		Dim fy = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
		Dim struChargeTDType As String
		Dim struPaymentTDType As String

		If strTransactionType = "R" Then
			struChargeTDType = "G"
			struPaymentTDType = "H"
		Else
			struChargeTDType = "X"
			struPaymentTDType = "Y"
		End If

		Dim s As String = "SELECT "
		s &= "    [Transactions].[TransactionID], "
		s &= "    [Transactions].[TransactionDate], "
		s &= "    [Transactions].[AuditNumber], "
		s &= "    MAX([Transactions].[Reference]), "
		s &= "    MAX([Transactions].[Description]), "
		s &= "    MAX(CASE WHEN Charge.[Column] = " & DbString(mgrGXStatic.StTransactionDetailType(struChargeTDType).DefaultColumn) & " THEN 1 ELSE -1 END * Charge.[Amount]) AS ChargeAmount, "
		s &= "    SUM(CASE WHEN [Payments].[Column] = " & DbString(mgrGXStatic.StTransactionDetailType(struPaymentTDType).DefaultColumn) & " THEN 1 ELSE -1 END * [Payments].[Amount]) AS PaymentsAmount "
		s &= "FROM "
		s &= "    [Contacts] "
		s &= "    JOIN [TransactionDetails] AS Charge ON Charge.[ContactID] = [Contacts].[ContactID] "
		s &= "    JOIN [Transactions] ON Charge.[TransactionID] = [Transactions].[TransactionID] "
		s &= "    LEFT JOIN [TransactionDetails] AS Payments ON (Payments.[TransactionIDBeingPaidOff] = [Transactions].[TransactionID]) "
		' A payment counts only if its transaction is dated on or before the fiscal year end.
		s &= "    AND EXISTS (SELECT NULL FROM [Transactions] WHERE [TransactionID] = Payments.[TransactionID] AND [TransactionDate] <= " & DbString(fy.FiscalYearEnd) & ") "
		s &= "WHERE "
		'------------------------------------------------------------------------------------------------------
		s &= "    Charge.[TransactionDetailType] = " & DbString(struChargeTDType) & " AND "
		'------------------------------------------------------------------------------------------------------
		s &= "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
		'------------------------------------------------------------------------------------------------------
		s &= "    ([Transactions].[TransactionDate] <= " & DbString(fy.FiscalYearEnd) & " OR "
		' Opening-balance transactions are kept even when dated after the cutoff. Every other
		' charge must be dated on or before it.
		s &= "    ([Transactions].[IsOpeningBalance] = " & DbString(True) & " AND [Transactions].[TransactionDate] > " & DbString(fy.FiscalYearEnd) & ")) "
		'------------------------------------------------------------------------------------------------------
		s &= "GROUP BY "
		s &= "    [Transactions].[TransactionID], "
		s &= "    [Transactions].[TransactionDate], "
		s &= "    [Transactions].[AuditNumber] "
		s &= "ORDER BY "
		s &= "    [Transactions].[TransactionDate], "
		s &= "    [Transactions].[AuditNumber] "
		Return s
	End Function


	''' <summary>
	''' Dictionary.Add throws on a repeated key. The query groups by TransactionID, so each ID
	''' normally arrives once. Zero balances are kept.
	''' </summary>
	Public Shared Function GetChargesAndPaymentsDictionaryByAsAtDate(strTransactionType As String, ByVal dtmAsAtDate As Date) As Dictionary(Of String, clsGXChargesAndPayments)
		'---------------------------------------------------------------------------------------------------------------
		Dim dic As New Dictionary(Of String, clsGXChargesAndPayments)
		Dim rec As clsGXChargesAndPayments

		Dim rdr = glbConnections.Connection.GetDataReader(GetSqlAsAt(strTransactionType, dtmAsAtDate))

		While rdr.Read
			rec = MapToObject(rdr)
			dic.Add(rec.TransactionID, rec)
		End While
		rdr.Close()
		Return dic
	End Function

	''' <summary>
	''' Same shape as GetSqlFiscal, with dtmAsAtDate as the cutoff and payments limited through IN
	''' rather than EXISTS.
	''' </summary>
	Private Shared Function GetSqlAsAt(strTransactionType As String, ByVal dtmAsAtDate As Date) As String
		'---------------------------------------------------------------------------------------------------------------
		Dim struChargeTDType As String
		Dim struPaymentTDType As String

		If strTransactionType = "R" Then
			struChargeTDType = "G"
			struPaymentTDType = "H"
		Else
			struChargeTDType = "X"
			struPaymentTDType = "Y"
		End If

		Dim s As String = "SELECT "
		s &= "    [Transactions].[TransactionID], "
		s &= "    [Transactions].[TransactionDate], "
		s &= "    [Transactions].[AuditNumber], "
		s &= "    MAX([Transactions].[Reference]), "
		s &= "    MAX([Transactions].[Description]), "
		s &= "    MAX(CASE WHEN Charge.[Column] = " & DbString(mgrGXStatic.StTransactionDetailType(struChargeTDType).DefaultColumn) & " THEN 1 ELSE -1 END * Charge.[Amount]) AS ChargeAmount, "
		s &= "    SUM(CASE WHEN [Payments].[Column] = " & DbString(mgrGXStatic.StTransactionDetailType(struPaymentTDType).DefaultColumn) & " THEN 1 ELSE -1 END * [Payments].[Amount]) AS PaymentsAmount "
		s &= "FROM "
		s &= "    [Contacts] "
		s &= "    JOIN [TransactionDetails] AS Charge ON Charge.[ContactID] = [Contacts].[ContactID] "
		s &= "    JOIN [Transactions] ON Charge.[TransactionID] = [Transactions].[TransactionID] "
		s &= "    LEFT JOIN [TransactionDetails] AS Payments ON (Payments.[TransactionIDBeingPaidOff] = [Transactions].[TransactionID] "
		' Inside the ON clause, so payments after the date drop out of the sum while their charge
		' stays.
		s &= "  And Payments.TransactionID in (select TransactionID From Transactions Where TransactionDate <= " & DbString(dtmAsAtDate) & ")) "
		s &= "WHERE "
		'------------------------------------------------------------------------------------------------------
		s &= "    Charge.[TransactionDetailType] = " & DbString(struChargeTDType) & " AND "
		'------------------------------------------------------------------------------------------------------
		s &= "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
		'------------------------------------------------------------------------------------------------------
		s &= "    ([Transactions].[TransactionDate] <= " & DbString(dtmAsAtDate) & " OR "
		' Same opening-balance exception as the fiscal-year query.
		s &= "    ([Transactions].[IsOpeningBalance] = " & DbString(True) & " AND [Transactions].[TransactionDate] > " & DbString(dtmAsAtDate) & ")) "
		'------------------------------------------------------------------------------------------------------
		s &= "GROUP BY "
		s &= "    [Transactions].[TransactionID], "
		s &= "    [Transactions].[TransactionDate], "
		s &= "    [Transactions].[AuditNumber] "
		s &= "ORDER BY "
		s &= "    [Transactions].[TransactionDate], "
		s &= "    [Transactions].[AuditNumber] "
		Return s
	End Function


	''' <summary>
	''' Latest date among transactions that hold a detail paying off strTransactionID. When there is
	''' no payment, the result comes from how GetItemDateTime handles a NULL maximum.
	''' </summary>
	Public Shared Function GetLastPaymentDate(strTransactionID As String) As Date
		'---------------------------------------------------------------------------------------------------------------
		Dim s As String = "SELECT "
		s &= "    MAX([Transactions].[TransactionDate]) "
		s &= "FROM "
		s &= "    [Transactions], "
		s &= "    [TransactionDetails] "
		s &= "WHERE "
		s &= "    [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND "
		' Only TransactionIDBeingPaidOff is tested, so a detail of any type pointing at the charge
		' counts, not just H or Y.
		s &= "    [TransactionDetails].[TransactionIDBeingPaidOff] = " & DbString(strTransactionID)

		Return glbConnections.Connection.GetItemDateTime(s)
	End Function
End Class
