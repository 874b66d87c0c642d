' Reads charge transactions for receivables or payables from the database, each with the total of
' payments applied to it. The results come back as lists, as a single object or as a dictionary
' keyed by transaction ID. Each of these readers builds its SQL through GetSql, GetSqlFiscal or
' GetSqlAsAt, opens a reader on the shared connection, turns each row into an object with
' MapToObject and then closes the reader. The three SQL builders share one column layout, which
' MapToObject reads by position, and MapToObject turns the charge amount into the remaining
' balance by subtracting payments. Which builder is used and which arguments are passed decide the
' filters by contact, date, excluded payment, charge ID and reversals.
Imports AEDB.utlCmn, AEDB.utlData, AEDB.glbDatabase, System.Text
Imports AEDB.mgrGXStatic
Imports AEDB.glbConstants

Namespace AEDB
Friend Class prvGXChargesAndPayments


#Region "Gets"


    ''' <summary>
    ''' Returns charges of the given type, optionally for one contact; an empty contact ID returns
    ''' charges for every contact.
    ''' </summary>
    Public Shared Function GetChargesAndPayments(ByVal strTransactionType As String, ByVal strContactID As String, ByVal blnRemoveZeroBalance As Boolean, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
        Dim glst As New List(Of clsGXChargesAndPayments)
        Dim mobj As clsGXChargesAndPayments
        Dim mrdr As clsDbReader

        ' Nothing is passed as the as-at date; GetSql adds date filters only when the date differs
        ' from cndtEmptyDate.
        mrdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, strContactID, Nothing, , , blnIncludeReversals))
        Do While mrdr.Read
            ' By this point Balance is already the remaining amount, so with blnRemoveZeroBalance
            ' a fully paid charge is left out, e.g. one with 150 charged and 150 paid.
            mobj = MapToObject(mrdr)
            'Don't add the object to the list if the balance is zero
            'and zero balance is to be removed
            If blnRemoveZeroBalance And mobj.Balance = decZero Then
                'Do not add to list
            Else
                glst.Add(mobj)
            End If
        Loop
        mrdr.Close()

        Return glst
    End Function 'GetChargesAndPayments


    ''' <summary>
    ''' Same as GetChargesAndPayments, but it returns only charges dated on or before dtmAsAtDate
    ''' and counts only payments dated on or before it.
    ''' </summary>
    Public Shared Function GetChargesAndPaymentsByAsAtDate(ByVal strTransactionType As String, ByVal strContactID As String, ByVal dtmAsAtDate As Date, ByVal blnRemoveZeroBalance As Boolean, Optional ByVal blnIncludeReversals As Boolean = False) As List(Of clsGXChargesAndPayments)
        Dim glst As New List(Of clsGXChargesAndPayments)
        Dim mobj As clsGXChargesAndPayments
        Dim mrdr As clsDbReader

        mrdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, strContactID, dtmAsAtDate, , , blnIncludeReversals))
        Do While mrdr.Read
            mobj = MapToObject(mrdr)
            'Don't add the object to the list if the balance is zero
            'and zero balance is to be removed
            If blnRemoveZeroBalance And mobj.Balance = decZero Then
                'Do not add to list
            Else
                glst.Add(mobj)
            End If
        Loop
        mrdr.Close()

        Return glst
    End Function

    ''' <summary>
    ''' Reports each charge as if the transaction strTransactionIDToExclude did not exist. The
    ''' charge rows still come back, but that transaction's detail rows are not summed. Reversal
    ''' charges are always left out because the reversal flag is not passed.
    ''' </summary>
    Public Shared Function GetChargesAndPaymentsExcludeTransactionID(ByVal strTransactionType As String, ByVal strContactID As String, ByVal strTransactionIDToExclude As String, ByVal blnRemoveZeroBalance As Boolean) As List(Of clsGXChargesAndPayments)
        Dim glst As New List(Of clsGXChargesAndPayments)
        Dim mobj As clsGXChargesAndPayments
        Dim mrdr As clsDbReader

        mrdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, strContactID, Nothing, strTransactionIDToExclude))
        Do While mrdr.Read
            mobj = MapToObject(mrdr)
            'Don't add the object to the list if the balance is zero
            'and zero balance is to be removed
            If blnRemoveZeroBalance And mobj.Balance = decZero Then
                'Do not add to list
            Else
                glst.Add(mobj)
            End If
        Loop
        mrdr.Close()

        Return glst
    End Function

    Public Shared Function GetChargesAndPaymentsByTransactionID(ByVal strTransactionType As String, ByVal strTransactionID As String) As clsGXChargesAndPayments
        Dim glst As New List(Of clsGXChargesAndPayments)
        Dim mobj As clsGXChargesAndPayments = Nothing
        Dim mrdr As clsDbReader

        ' Filters on the charge's own TransactionID. The loop keeps the last row read, so the
        ' result is Nothing when the ID matches no non-reversal charge of this type.
        mrdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, , , , strTransactionID))
        Do While mrdr.Read
            mobj = MapToObject(mrdr)
        Loop
        mrdr.Close()

        Return mobj
    End Function


    ''' <summary>
    ''' Same lookup without the reversal filter, so a charge transaction that reverses another is
    ''' also found.
    ''' </summary>
    Public Shared Function GetChargesAndPaymentsByTransactionIDIncludeReversals(ByVal strTransactionType As String, ByVal strTransactionID As String) As clsGXChargesAndPayments
        Dim glst As New List(Of clsGXChargesAndPayments)
        Dim mobj As clsGXChargesAndPayments = Nothing
        Dim mrdr As clsDbReader

        mrdr = glbConnections.Connection.GetDataReader(GetSql(strTransactionType, , , , strTransactionID, True))
        Do While mrdr.Read
            mobj = MapToObject(mrdr)
        Loop
        mrdr.Close()

        Return mobj
    End Function

#End Region



#Region "Private Procedures"
    ''' <summary>
    ''' Columns are read by position and must match the SELECT order of GetSql, GetSqlFiscal and
    ''' GetSqlAsAt: ID, date, audit number, reference, description, signed charge amount and signed
    ''' payment total.
    ''' </summary>
    Private Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXChargesAndPayments
        Dim mobjGXChargesAndPayments As New clsGXChargesAndPayments
        Dim decZero As Decimal = 0

        rdr.MapValue(mobjGXChargesAndPayments.TransactionID, 0) 'column 0
        rdr.MapValue(mobjGXChargesAndPayments.TransactionDate, 1) 'column 1
        rdr.MapValue(mobjGXChargesAndPayments.AuditNumber, 2) 'column 2
        rdr.MapValue(mobjGXChargesAndPayments.Reference, 3) 'column 3
        rdr.MapValue(mobjGXChargesAndPayments.Description, 4) 'column 4
        rdr.MapValue(mobjGXChargesAndPayments.Balance, 5) 'column 5
        rdr.MapValue(mobjGXChargesAndPayments.Payments, 6) 'column 6
        ' Balance leaves as charge minus payments, e.g. a 500 charge with 200 paid maps to Balance
        ' 300, while Payments keeps the 200.
        mobjGXChargesAndPayments.Balance -= mobjGXChargesAndPayments.Payments

        Return mobjGXChargesAndPayments
    End Function

    Private Shared Function GetSql(ByVal strTransactionType As String, _
                                   Optional ByVal strContactID As String = gstrEMPTY_STRING, _
                                   Optional ByVal dtmAsAtDate As Date = Nothing, _
                                   Optional ByVal strTransactionIDToExclude As String = gstrEMPTY_STRING, _
                                   Optional ByVal strChargeTransactionID As String = gstrEMPTY_STRING, _
                                   Optional ByVal blnIncludeReversals As Boolean = False) As String
        Dim strChargesTransactionDetailType As String
        Dim strPaymentsTransactionDetailType As String
        Dim strSql As String

        ' Any type other than R is treated as payables. Detail types G and H pair charges with
        ' payments for R, and X and Y do so for all other types.
        If strTransactionType = "R" Then 'receivables
            strChargesTransactionDetailType = "G"
            strPaymentsTransactionDetailType = "H"
        Else 'payables
            strChargesTransactionDetailType = "X"
            strPaymentsTransactionDetailType = "Y"
        End If

        strSql = "SELECT "
        strSql += "    [Transactions].[TransactionID], "
        strSql += "    [Transactions].[TransactionDate], "
        strSql += "    [Transactions].[AuditNumber], "
        strSql += "    MAX([Transactions].[Reference]), "
        strSql += "    MAX([Transactions].[Description]), "
        ' Each amount is signed by comparing its Column with its detail type's default column: a
        ' match counts as +Amount and anything else as -Amount. MAX is used instead of SUM because
        ' the charge row repeats once per joined payment row. With several charge rows in one
        ' transaction, only the largest signed value is kept.
        strSql += "    MAX(CASE WHEN Charge.[Column] = " & DbString(StTransactionDetailType(strChargesTransactionDetailType).DefaultColumn) & " THEN 1 ELSE -1 END * Charge.[Amount]) AS ChargeAmount, "
        ' Payments are summed with the same sign rule. When there are no payment rows, the LEFT
        ' JOIN leaves this SUM as NULL.
        strSql += "    SUM(CASE WHEN [Payments].[Column] = " & DbString(StTransactionDetailType(strPaymentsTransactionDetailType).DefaultColumn) & " THEN 1 ELSE -1 END * [Payments].[Amount]) AS PaymentsAmount "
        strSql += "FROM "
        strSql += "    [Contacts] "
        ' Only charge rows whose ContactID matches a contact are returned.
        strSql += "    JOIN [TransactionDetails] AS Charge ON Charge.[ContactID] = [Contacts].[ContactID] "
        strSql += "    JOIN [Transactions] ON Charge.[TransactionID] = [Transactions].[TransactionID] "
        ' Any detail row whose TransactionIDBeingPaidOff points at the charge transaction counts
        ' as a payment here, whatever its detail type.
        strSql += "    LEFT JOIN [TransactionDetails] AS Payments ON Payments.[TransactionIDBeingPaidOff] = [Transactions].[TransactionID] "
        ' This condition and the next are added to the LEFT JOIN's ON clause, not to the WHERE. An
        ' excluded or later-dated payment therefore drops out of the sum, while the charge row
        ' itself is still returned.
        If strTransactionIDToExclude <> String.Empty Then
            strSql += " AND Payments.[TransactionID] <> " & DbString(strTransactionIDToExclude) & " "
        End If
        If dtmAsAtDate <> cndtEmptyDate Then
            ' Counts only payments whose own transaction is dated on or before the as-at date.
            strSql += " AND EXISTS (SELECT NULL FROM [Transactions] WHERE [TransactionDate] <= " & DbString(dtmAsAtDate) & " AND [TransactionID] = Payments.[TransactionID]) "
        End If
        ' Each optional filter ends with AND, and the detail-type condition below closes the
        ' chain, so that condition must stay last.
        strSql += "WHERE "
        ' In Visual Basic a Nothing contact ID compares equal to String.Empty, so Nothing also
        ' means all contacts.
        If strContactID <> String.Empty Then 'Get by ContactID.
            strSql += "    Charge.[ContactID] = " & DbString(strContactID) & " AND "
        End If
        If strChargeTransactionID <> String.Empty Then 'Get by charge TransactionID.
            strSql += "    [Transactions].[TransactionID] = " & DbString(strChargeTransactionID) & " AND "
        End If
        ' Unless reversals are requested, charge transactions that carry a
        ' TransactionIDBeingReversed are left out.
        If Not blnIncludeReversals Then 'Should reversals be included.
            strSql += "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        End If
        If dtmAsAtDate <> cndtEmptyDate Then
            ' Charges dated after the as-at date are dropped, with no exception for opening
            ' balances, unlike GetSqlFiscal and GetSqlAsAt.
            strSql += "    [Transactions].[TransactionDate] <= " & DbString(dtmAsAtDate) & " AND "
        End If
        strSql += "    Charge.[TransactionDetailType] = " & DbString(strChargesTransactionDetailType) & " "
        ' Grouping by the charge transaction gives one row per charge, ordered by date and then by
        ' audit number.
        strSql += "GROUP BY "
        strSql += "    [Transactions].[TransactionID], "
        strSql += "    [Transactions].[TransactionDate], "
        strSql += "    [Transactions].[AuditNumber] "
        strSql += "ORDER BY "
        strSql += "    [Transactions].[TransactionDate], "
        strSql += "    [Transactions].[AuditNumber] "

        Return strSql
    End Function

#End Region

    ''' <summary>
    ''' Returns every charge of the type as it stood at the fiscal year's end, across all contacts
    ''' and without removing zero balances.
    ''' </summary>
    Public Shared Function GetChargesAndPaymentsByFiscalYear(ByVal strTransactionType As String, ByVal strFiscalYearID As String) As List(Of clsGXChargesAndPayments)
        Dim glst As New List(Of clsGXChargesAndPayments)
        Dim mobj As clsGXChargesAndPayments
        Dim mrdr As clsDbReader

        mrdr = glbConnections.Connection.GetDataReader(GetSqlFiscal(strTransactionType, strFiscalYearID))
        Do While mrdr.Read
            mobj = MapToObject(mrdr)
            glst.Add(mobj)
        Loop
        mrdr.Close()

        Return glst
    End Function

    Private Shared Function GetSqlFiscal(ByVal strTransactionType As String, ByVal strFiscalYearID As String) As String
        ' The fiscal year is loaded by ID, and only its FiscalYearEnd is used.
        Dim mobjFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        Dim strChargesTransactionDetailType As String
        Dim strPaymentsTransactionDetailType As String

        If strTransactionType = "R" Then 'receivables
            strChargesTransactionDetailType = "G"
            strPaymentsTransactionDetailType = "H"
        Else 'payables
            strChargesTransactionDetailType = "X"
            strPaymentsTransactionDetailType = "Y"
        End If

        Dim strSql As String
        strSql = "SELECT "
        strSql += "    [Transactions].[TransactionID], "
        strSql += "    [Transactions].[TransactionDate], "
        strSql += "    [Transactions].[AuditNumber], "
        strSql += "    MAX([Transactions].[Reference]), "
        strSql += "    MAX([Transactions].[Description]), "
        strSql += "    MAX(CASE WHEN Charge.[Column] = " & DbString(StTransactionDetailType(strChargesTransactionDetailType).DefaultColumn) & " THEN 1 ELSE -1 END * Charge.[Amount]) AS ChargeAmount, "
        strSql += "    SUM(CASE WHEN [Payments].[Column] = " & DbString(StTransactionDetailType(strPaymentsTransactionDetailType).DefaultColumn) & " THEN 1 ELSE -1 END * [Payments].[Amount]) AS PaymentsAmount "
        strSql += "FROM "
        strSql += "    [Contacts] "
        strSql += "    JOIN [TransactionDetails] AS Charge ON Charge.[ContactID] = [Contacts].[ContactID] "
        strSql += "    JOIN [Transactions] ON Charge.[TransactionID] = [Transactions].[TransactionID] "
        strSql += "    LEFT JOIN [TransactionDetails] AS Payments ON (Payments.[TransactionIDBeingPaidOff] = [Transactions].[TransactionID]) "
        ' Payments count only if their own transaction is dated on or before the year end.
        strSql += "    AND EXISTS (SELECT NULL FROM [Transactions] WHERE [TransactionID] = Payments.[TransactionID] AND [TransactionDate] <= " & DbString(mobjFiscalYear.FiscalYearEnd) & ") "
        strSql += "WHERE "
        strSql += "    Charge.[TransactionDetailType] = " & DbString(strChargesTransactionDetailType) & " AND "
        strSql += "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        ' Keeps charges dated on or before the year end, plus opening-balance charges dated after
        ' it. Reversing transactions are always left out.
        strSql += "    ([Transactions].[TransactionDate] <= " & DbString(mobjFiscalYear.FiscalYearEnd) & " OR "
        strSql += "    ([Transactions].[IsOpeningBalance] = " & DbString(True) & " AND [Transactions].[TransactionDate] > " & DbString(mobjFiscalYear.FiscalYearEnd) & ")) "
        strSql += "GROUP BY "
        strSql += "    [Transactions].[TransactionID], "
        strSql += "    [Transactions].[TransactionDate], "
        strSql += "    [Transactions].[AuditNumber] "
        strSql += "ORDER BY "
        strSql += "    [Transactions].[TransactionDate], "
        strSql += "    [Transactions].[AuditNumber] "

        Return strSql

    End Function

    ''' <summary>
    ''' Builds a lookup from each charge's TransactionID to its charge-and-payments object as at
    ''' dtmAsAtDate, across all contacts.
    ''' </summary>
    Public Shared Function GetChargesAndPaymentsDictionaryByAsAtDate(ByVal strTransactionType As String, _
                                                                    ByVal dtmAsAtDate As Date) _
                                    As Dictionary(Of String, clsGXChargesAndPayments)
        Dim gdic As New Dictionary(Of String, clsGXChargesAndPayments)
        Dim mobj As clsGXChargesAndPayments
        Dim mrdr As clsDbReader


        mrdr = glbConnections.Connection.GetDataReader(GetSqlAsAt(strTransactionType, dtmAsAtDate))
        Do While mrdr.Read
            mobj = MapToObject(mrdr)
            ' Dictionary.Add throws ArgumentException if the same TransactionID comes back in two
            ' rows.
            gdic.Add(mobj.TransactionID, mobj)
        Loop
        mrdr.Close()

        Return gdic
    End Function

    ''' <summary>
    ''' Same shape as GetSqlFiscal, with dtmAsAtDate in place of the year end; payments are limited
    ''' through an IN subquery instead of EXISTS.
    ''' </summary>
    Private Shared Function GetSqlAsAt(ByVal strTransactionType As String, _
                                      ByVal dtmAsAtDate As Date) _
                                                                As String


        Dim strChargesTransactionDetailType As String
        Dim strPaymentsTransactionDetailType As String

        If strTransactionType = "R" Then 'receivables
            strChargesTransactionDetailType = "G"
            strPaymentsTransactionDetailType = "H"
        Else 'payables
            strChargesTransactionDetailType = "X"
            strPaymentsTransactionDetailType = "Y"
        End If

        Dim strSql As String
        strSql = "SELECT "
        strSql += "    [Transactions].[TransactionID], "
        strSql += "    [Transactions].[TransactionDate], "
        strSql += "    [Transactions].[AuditNumber], "
        strSql += "    MAX([Transactions].[Reference]), "
        strSql += "    MAX([Transactions].[Description]), "
        strSql += "    MAX(CASE WHEN Charge.[Column] = " & DbString(StTransactionDetailType(strChargesTransactionDetailType).DefaultColumn) & " THEN 1 ELSE -1 END * Charge.[Amount]) AS ChargeAmount, "
        strSql += "    SUM(CASE WHEN [Payments].[Column] = " & DbString(StTransactionDetailType(strPaymentsTransactionDetailType).DefaultColumn) & " THEN 1 ELSE -1 END * [Payments].[Amount]) AS PaymentsAmount "
        strSql += "FROM "
        strSql += "    [Contacts] "
        strSql += "    JOIN [TransactionDetails] AS Charge ON Charge.[ContactID] = [Contacts].[ContactID] "
        strSql += "    JOIN [Transactions] ON Charge.[TransactionID] = [Transactions].[TransactionID] "
        strSql += "    LEFT JOIN [TransactionDetails] AS Payments ON (Payments.[TransactionIDBeingPaidOff] = [Transactions].[TransactionID] "
        strSql += "  And Payments.TransactionID in (select TransactionID From Transactions Where TransactionDate <= " & DbString(dtmAsAtDate) & ")) "
        strSql += "WHERE "
        strSql += "    Charge.[TransactionDetailType] = " & DbString(strChargesTransactionDetailType) & " AND "
        strSql += "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        strSql += "    ([Transactions].[TransactionDate] <= " & DbString(dtmAsAtDate) & " OR "
        ' Opening-balance charges dated after dtmAsAtDate are kept, so they appear even in an
        ' as-at view taken before their date.
        strSql += "    ([Transactions].[IsOpeningBalance] = " & DbString(True) & " AND [Transactions].[TransactionDate] > " & DbString(dtmAsAtDate) & ")) "
        strSql += "GROUP BY "
        strSql += "    [Transactions].[TransactionID], "
        strSql += "    [Transactions].[TransactionDate], "
        strSql += "    [Transactions].[AuditNumber] "
        strSql += "ORDER BY "
        strSql += "    [Transactions].[TransactionDate], "
        strSql += "    [Transactions].[AuditNumber] "

        Return strSql
    End Function

    ''' <summary>
    ''' Returns the latest transaction date among detail rows that pay off strTransactionID, with no
    ''' type, reversal or date filter. When nothing pays it off, MAX gives NULL, and the result then
    ''' comes from how GetItemDateTime treats NULL.
    ''' </summary>
    Public Shared Function GetLastPaymentDate(ByVal strTransactionID As String) As Date
        Dim mstrSQL As String
        mstrSQL = "SELECT "
        mstrSQL += "    MAX([Transactions].[TransactionDate]) "
        mstrSQL += "FROM "
        mstrSQL += "    [Transactions], "
        mstrSQL += "    [TransactionDetails] "
        mstrSQL += "WHERE "
        mstrSQL += "    [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND "
        mstrSQL += "    [TransactionDetails].[TransactionIDBeingPaidOff] = " & DbString(strTransactionID)

        Return glbConnections.Connection.GetItemDateTime(mstrSQL)
    End Function


End Class
End Namespace
